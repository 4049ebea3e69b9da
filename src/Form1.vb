''' <summary>
''' Drives a date calculator form that counts days between two dates, or finds a start or finish
''' date from a day count. It can skip chosen weekdays and the CheckBox8 flag case, and it prices
''' the result at a per-day rate. Radio buttons pick one of three modes, and each calc_op routine
''' lays out the controls, blanks the inputs and reloads the checkbox choices from My.Settings. A
''' run goes through calculate: reset_values clears the shared fields, kick_off validates the dates
''' and sets prog_mode, the ticked weekday boxes become a DayOfWeek list, and DateCalculator does
''' the arithmetic before result_string and cost_string fill Label7 and Label12. Typed dates are
''' read back through read_date and pushed into the DateTimePickers, whose ValueChanged handlers
''' rewrite the text boxes in str_date_format. The format choice, the mode and the checkbox states
''' persist in My.Settings.
''' </summary>
Public Class Form1


    ''' <summary>
    ''' Shared by every drag handler below: a left press sets it, the matching release clears it,
    ''' and a MouseMove handler moves the window only while it is True.
    ''' </summary>
    Private IsFormBeingDragged As Boolean = False 'MOVE FORM BY MOUSE
    ''' <summary>
    ''' Cursor offset inside the pressed control at the moment of the press; MouseMove shifts the
    ''' window by the cursor's distance from this point, so the grabbed spot stays under the cursor.
    ''' </summary>
    Private MouseDownX As Integer 'MOVE FORM BY MOUSE
    Private MouseDownY As Integer 'MOVE FORM BY MOUSE
    ''' <summary>
    ''' One ToolTip instance reused by the key shortcut handler, so repeated presses re-show the
    ''' same tip rather than creating new ones.
    ''' </summary>
    Private ttip As New ToolTip() 'TOOLTIP 2


    ''' <summary>
    ''' prog_mode is 0 until validation passes, then 1 (count days between dates), 2 (start date
    ''' from finish and duration) or 3 (finish date from start and duration); result_int holds the
    ''' mode-1 day count that result_string and cost_string both read.
    ''' </summary>
    Dim prog_mode, result_int, ignore_dur As Integer
    ''' <summary>
    ''' Unit suffix built by result_string and appended to the mode-1 day count in Label7.
    ''' </summary>
    Dim result_add As String
    Dim start_date, finish_date As Date
    ''' <summary>
    ''' Pattern currently chosen in cmbpicker; both date text boxes and the mode 2 and 3 date
    ''' results are written with it, and read_date compares against it.
    ''' </summary>
    Dim str_date_format As String
    Dim nonNumberEntered As Boolean = False

#Region "MOVE CONTROL FUNCTION"


#Region " MOVE CONTROL ACROSS SCREEN ENTIRE FORM MINUS ONE PART "


    ''' <summary>
    ''' Starts a drag from the form's own surface; e.X and e.Y are relative to the form's client
    ''' area.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Only the left button starts a drag; other buttons leave the flag as it was.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag only for the left button, matching the button that started it.
    ''' </summary>
    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            IsFormBeingDragged = False
        End If
    End Sub

    ''' <summary>
    ''' Moves the window while the flag is set; no capture or bounds check is made here, so the
    ''' window can be dragged partly off screen.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If IsFormBeingDragged Then
            Dim p As New Point

            ' Because the form moves under the cursor, the next event's e.X is back near
            ' MouseDownX, so the window follows without drifting. Example: pressed at (10, 5), a
            ' move reported at (14, 3) shifts the window 4 pixels right and 2 up.
            p.X = Me.Location.X + (e.X - MouseDownX)
            p.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = p
        End If
    End Sub
#End Region

#Region "MOVE PARENT FORM BY DRAGGING CHILD CONTROLS"

#Region "MOVE PARENT FORM BY MOVING PANEL"


    ''' <summary>
    ''' Same drag scheme as the form handlers, but coordinates are relative to Panel1; since the
    ''' panel moves with the form, the difference from the press point is still the cursor's real
    ''' movement.
    ''' </summary>
    Private Sub panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    ''' <summary>
    ''' Clears the shared flag, so a drag begun on the panel ends on the panel's button release.
    ''' </summary>
    Private Sub panel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            IsFormBeingDragged = False
        End If
    End Sub

    ''' <summary>
    ''' Identical arithmetic to Form1_MouseMove; only the event source differs.
    ''' </summary>
    Private Sub panel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        If IsFormBeingDragged Then
            Dim p As New Point

            p.X = Me.Location.X + (e.X - MouseDownX)
            p.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = p
        End If
    End Sub

#End Region

#Region "MOVE PARENT FORM BY LABEL CONTROL"

    ''' <summary>
    ''' Has no Handles clause, so it takes effect only where AddHandler attaches it to a label; it
    ''' shares the drag fields with the form and panel handlers.
    ''' </summary>
    Private Sub label11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    ''' <summary>
    ''' Release half of the same label drag pattern.
    ''' </summary>
    Private Sub label11_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            IsFormBeingDragged = False
        End If
    End Sub

    ''' <summary>
    ''' Same window-offset arithmetic as the form and panel move handlers.
    ''' </summary>
    Private Sub label11_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If IsFormBeingDragged Then
            Dim p As New Point

            p.X = Me.Location.X + (e.X - MouseDownX)
            p.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = p
        End If
    End Sub

    ''' <summary>
    ''' Same drag pattern for a second label, again with no Handles clause, so it runs only when
    ''' attached with AddHandler.
    ''' </summary>
    Private Sub label18_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub
    ''' <summary>
    ''' Release half of the second label's drag.
    ''' </summary>
    Private Sub label18_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            IsFormBeingDragged = False
        End If
    End Sub

    ''' <summary>
    ''' Same offset arithmetic as the other move handlers.
    ''' </summary>
    Private Sub label18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If IsFormBeingDragged Then
            Dim p As New Point

            p.X = Me.Location.X + (e.X - MouseDownX)
            p.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = p
        End If
    End Sub

#End Region

#End Region

#End Region

#Region "COPYRIGHT SHORTCUT KEY" 'INSERT TOOLTIP

    ''' <summary>
    ''' Runs on the form's KeyDown; KeyData must equal exactly Ctrl+Alt+Shift+F8, so any extra or
    ''' missing modifier fails the comparison.
    ''' </summary>
    Private Sub copyrightinfo(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = (Keys.Control Or Keys.Alt Or Keys.Shift Or Keys.F8) Then ' Message to show
            ' The tip is placed at the cursor, converted from screen to client coordinates, and
            ' hides itself after 1000 milliseconds.
            ttip.Show("Copyright: Sam Example, Example Building Advisors", Me, Me.PointToClient(Cursor.Position), 1000)
        End If
    End Sub


#End Region

#Region "CONSULT ZALDAZO WEBLINK PROPERTIES"

    ''' <summary>
    ''' Opens whatever target Form1_Load stored as the link's LinkData by passing it to
    ''' Process.Start; any failure is shown as the full exception text rather than ending the
    ''' program.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Process.Start(New ProcessStartInfo(e.Link.LinkData.ToString()))
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Same behaviour as LinkLabel1, reading the target that Form1_Load gave the second link.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Try
            Process.Start(New ProcessStartInfo(e.Link.LinkData.ToString()))
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

#End Region

#Region "FORM CLOSE LOGIC"

    ''' <summary>
    ''' Settings are written both while the form is closing and after it has closed; store_settings
    ''' only copies control states and saves, so the second call writes the same values again.
    ''' </summary>
    Private Sub Form1_Closed(sender As Object, e As System.EventArgs) Handles MyBase.Closed
        store_settings()
    End Sub

    ''' <summary>
    ''' Does not set e.Cancel, so saving never stops the form from closing.
    ''' </summary>
    Private Sub Form1_Closing(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        store_settings()
    End Sub

#Region "EXIT LOGIC"

    ''' <summary>
    ''' PictureBox1 acts as a minimize button.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Close raises the Closing and Closed handlers, each saving settings, before Application.Exit
    ''' ends the application's message loop.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        Me.Close()
        Application.Exit()
    End Sub

#End Region

#End Region

#Region "DEFAULT FORM LOADING"

    ''' <summary>
    ''' Order matters: change_date_format sets str_date_format through apply_date_format before
    ''' default_options runs, so default_options' dd-MMM-yy fallback applies only when that first
    ''' step failed and left the field empty.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        change_date_format()
        default_options()

        ' The designer's first link is replaced by one spanning the whole label text, with the
        ' target carried as LinkData, which the LinkClicked handlers read back.
        LinkLabel2.Links.Remove(LinkLabel2.Links(0))
        LinkLabel2.Links.Add(0, LinkLabel2.Text.Length, "http://www.consulting.example")

        ' Same replacement for LinkLabel1, whose target is a mail link.
        LinkLabel1.Links.Remove(LinkLabel1.Links(0))
        LinkLabel1.Links.Add(0, LinkLabel1.Text.Length, "mailto:support@consulting.example")

    End Sub
#Region "RESTORE DATE FORMAT FROM LAST PROGRAM EXECUTON"

    ''' <summary>
    ''' Fills cmbpicker with today's date rendered in each of seven patterns, so the list shows
    ''' samples instead of pattern codes; item index N matches branch N of apply_date_format and the
    ''' value save_date_format stores.
    ''' </summary>
    Private Sub change_date_format()
        Try

            Dim date_tempholder As Date = System.DateTime.Now

            ' Clearing first keeps repeated calls from appending duplicate samples.
            cmbpicker.Items.Clear()

            cmbpicker.Items.Add(date_tempholder.ToString("dd-MMM-yyyy"))

            cmbpicker.Items.Add(date_tempholder.ToString("dd-MMM-yy"))

            cmbpicker.Items.Add(date_tempholder.ToString("ddMMMyyyy"))

            cmbpicker.Items.Add(date_tempholder.ToString("dd/MMM/yyyy"))

            cmbpicker.Items.Add(date_tempholder.ToString("MM-dd-yy"))

            cmbpicker.Items.Add(date_tempholder.ToString("MM/dd/yy"))

            cmbpicker.Items.Add(date_tempholder.ToString("MM.dd.yy"))


            ' Each saved value selects the item with the same index; a value with no branch, such
            ' as a setting that was never saved, falls back to index 1, the dd-MMM-yy sample.
            If My.Settings.date_format = 0 Then
                cmbpicker.SelectedIndex = 0
            ElseIf My.Settings.date_format = 1 Then
                cmbpicker.SelectedIndex = 1
            ElseIf My.Settings.date_format = 2 Then
                cmbpicker.SelectedIndex = 2
            ElseIf My.Settings.date_format = 3 Then
                cmbpicker.SelectedIndex = 3
            ElseIf My.Settings.date_format = 4 Then
                cmbpicker.SelectedIndex = 4
            ElseIf My.Settings.date_format = 5 Then
                cmbpicker.SelectedIndex = 5
            ElseIf My.Settings.date_format = 6 Then
                cmbpicker.SelectedIndex = 6
            ElseIf My.Settings.date_format = 7 Then
                cmbpicker.SelectedIndex = 7
            Else
                cmbpicker.SelectedIndex = 1
            End If
            ' Setting SelectedIndex from code does not raise SelectionChangeCommitted, which fires
            ' only on a user's choice, so the format is applied explicitly here.
            apply_date_format()

        Catch ex As Exception
            ' Any failure leaves str_date_format unset, which default_options then fills with
            ' dd-MMM-yy.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Gives a fallback date pattern, ties the finish picker to the start picker and opens the mode
    ''' saved by the last calculation.
    ''' </summary>
    Private Sub default_options()
        Try
            ' In VB, comparing a String to Nothing is also true for an empty string, so this
            ' catches both an unset and an empty pattern.
            If str_date_format = Nothing Then
                DateTimePicker1.CustomFormat = "dd-MMM-yy"
                str_date_format = "dd-MMM-yy"
            End If
            ' Ties the finish picker's earliest allowed date to the start picker before any mode
            ' layout runs.
            DateTimePicker2.MinDate = DateTimePicker1.Value

            ' calc_op values 1 to 3 open the matching mode; any other value, including an unset 0,
            ' opens mode 1.
            If My.Settings.calc_op = 1 Then
                calc_op_1()
            ElseIf My.Settings.calc_op = 2 Then
                calc_op_2()
            ElseIf My.Settings.calc_op = 3 Then
                calc_op_3()
            Else
                calc_op_1()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

#End Region


#Region "LOGIC DISABLE DATE BUTTONS"

    ''' <summary>
    ''' Runs only when the user picks from the list: the text boxes are reformatted first, then the
    ''' index is saved for the next launch.
    ''' </summary>
    Private Sub cmbpicker_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbpicker.SelectionChangeCommitted
        apply_date_format()
        save_date_format()
    End Sub

    Private Sub save_date_format()
        Try

            ' For indexes 0 to 6 the stored value is the combo index itself, which
            ' change_date_format reads back as SelectedIndex.
            If cmbpicker.SelectedIndex = 0 Then
                My.Settings.date_format = 0
            ElseIf cmbpicker.SelectedIndex = 1 Then
                My.Settings.date_format = 1
            ElseIf cmbpicker.SelectedIndex = 2 Then
                My.Settings.date_format = 2
            ElseIf cmbpicker.SelectedIndex = 3 Then
                My.Settings.date_format = 3
            ElseIf cmbpicker.SelectedIndex = 4 Then
                My.Settings.date_format = 4
            ElseIf cmbpicker.SelectedIndex = 5 Then
                My.Settings.date_format = 5
            ElseIf cmbpicker.SelectedIndex = 6 Then
                My.Settings.date_format = 6
            ElseIf cmbpicker.SelectedIndex = 7 Then
                My.Settings.date_format = 7
            Else
                My.Settings.date_format = 1
            End If

            ' Saving here, not only on close, keeps the choice even if the program ends without
            ' the close handlers running.
            My.Settings.Save()

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the start picker's display and str_date_format together, then rewrites any date
    ''' already shown in the text boxes.
    ''' </summary>
    Private Sub apply_date_format()
        Try
            ' The boxes still show the previous format until they are redrawn below.
            Dim shown_format As String = str_date_format
            ' Each index sets the same pattern on DateTimePicker1 and in str_date_format; only
            ' DateTimePicker1's CustomFormat is changed here.
            If cmbpicker.SelectedIndex = 0 Then
                DateTimePicker1.CustomFormat = "dd-MMM-yyyy"
                str_date_format = "dd-MMM-yyyy"
            ElseIf cmbpicker.SelectedIndex = 1 Then
                DateTimePicker1.CustomFormat = "dd-MMM-yy"
                str_date_format = "dd-MMM-yy"
            ElseIf cmbpicker.SelectedIndex = 2 Then
                DateTimePicker1.CustomFormat = "ddMMMyyyy"
                str_date_format = "ddMMMyyyy"
            ElseIf cmbpicker.SelectedIndex = 3 Then
                DateTimePicker1.CustomFormat = "dd/MMM/yyyy"
                str_date_format = "dd/MMM/yyyy"
            ElseIf cmbpicker.SelectedIndex = 4 Then
                DateTimePicker1.CustomFormat = "MM-dd-yy"
                str_date_format = "MM-dd-yy"
            ElseIf cmbpicker.SelectedIndex = 5 Then
                DateTimePicker1.CustomFormat = "MM/dd/yy"
                str_date_format = "MM/dd/yy"
            ElseIf cmbpicker.SelectedIndex = 6 Then
                DateTimePicker1.CustomFormat = "MM.dd.yy"
                str_date_format = "MM.dd.yy"
            Else
                ' Any other index, including -1 when nothing is selected, falls back to dd-MMM-yy.
                DateTimePicker1.CustomFormat = "dd-MMM-yy"
                str_date_format = "dd-MMM-yy"
            End If

            ' Only boxes holding a parseable date are rewritten; blank or non-date text is left as
            ' typed. read_date gets the old pattern, so a box still showing its picker's value
            ' keeps that exact date, century included, instead of being reparsed from its
            ' two-digit year.
            If IsDate(txtdate1.Text) = True Then
                txtdate1.Text = read_date(txtdate1, DateTimePicker1, shown_format).ToString(str_date_format)
            End If

            If IsDate(txtdate2.Text) = True Then
                txtdate2.Text = read_date(txtdate2, DateTimePicker2, shown_format).ToString(str_date_format)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ' A box that still shows its picker's value in shown_format (by default the current format)
    ' reads as that value. CDate alone reads a two-digit year in a fixed hundred-year window
    ' (1930 to 2029 here), so 05-Jan-2035, once shown as 05-Jan-35, would come back as 1935.
    Private Function read_date(ByVal box As TextBox, ByVal picker As DateTimePicker, Optional ByVal shown_format As String = Nothing) As Date
        ' An omitted or empty shown_format means the current pattern, since Nothing compares equal
        ' to an empty string in VB.
        If shown_format = Nothing Then
            shown_format = str_date_format
        End If
        ' An exact match with the picker's own rendering returns the picker's date with the time
        ' of day dropped, so later comparisons with other midnight dates line up.
        If box.Text = picker.Value.ToString(shown_format) Then
            Return picker.Value.Date
        End If
        ' Otherwise the typed text is parsed in the current culture; CDate throws on text that is
        ' not a date, which is why every caller checks IsDate first.
        Return CDate(box.Text)
    End Function

#End Region

#Region "EXCLUDE OPERATIONS WITH BUTTONS"

#Region "SELECT ALL EXCEPT WEEKEND"

    ''' <summary>
    ''' CheckBox1 to CheckBox7 are the Monday-to-Sunday exclusion boxes that calculate turns into
    ''' excludedDays; this ticks only Saturday and Sunday, so weekdays are counted, and leaves
    ''' CheckBox8 as it was.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = True
        CheckBox7.Checked = True

    End Sub

#End Region

#Region "SELECT ALL EXCEPT WEEKDAY"

    ''' <summary>
    ''' Ticks Monday to Friday for exclusion so only Saturdays and Sundays are counted; CheckBox8 is
    ''' left unchanged.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
        CheckBox4.Checked = True
        CheckBox5.Checked = True
        CheckBox6.Checked = False
        CheckBox7.Checked = False
    End Sub

#End Region

#Region "SELECT NOTHING"

    ''' <summary>
    ''' Clears all seven weekday exclusions and also CheckBox8, the flag calculate passes to
    ''' DateCalculator as its last argument.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        CheckBox8.Checked = False

    End Sub

#End Region

#Region "RESTRICT TEXTBOXES TO NUMERIC VALUES"

    Sub TB_Press(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Swallows any keystroke that is neither a digit nor a control character, keeping the
        ' typed duration in TextBox1 a non-negative whole number for Convert.ToInt32.
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Sub TB_Press_Two(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Later checks override earlier ones: every non-digit starts rejected, then Backspace, a
        ' first decimal point and a leading minus are let back in. Other control keys stay
        ' rejected, unlike in TextBox1.
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ControlChars.Back Then
            e.Handled = False
        End If
        ' '.' typed into "12" is accepted, but a second '.' typed into "12.5" finds IndexOf at 2
        ' and stays rejected.
        If e.KeyChar = "." And TextBox2.Text.IndexOf(".") = -1 Then 'allow single decimal
            e.Handled = False
        End If
        ' SelectionStart 0 means the caret is at the front, so '-' is accepted only where it
        ' becomes the first character.
        If e.KeyChar = "-" And TextBox2.SelectionStart = 0 Then 'allow minus sign, but only in first position.
            e.Handled = False
        End If
        ' A lone '.' cannot be read as a number, so pressing Enter with only that in the box
        ' empties it.
        If e.KeyChar = ControlChars.Cr And TextBox2.Text = "." Then
            TextBox2.Clear()
        End If

    End Sub

#End Region

#Region "UPDATE CALCULATIONS WITH DATE CHANGES"

    ''' <summary>
    ''' Runs on every change of the start picker, from the calendar or from code that assigns Value,
    ''' so the finish picker's lower bound and txtdate1 follow the start picker.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Try
            DateTimePicker2.MinDate = DateTimePicker1.Value
            txtdate1.Text = DateTimePicker1.Value.ToString(str_date_format)

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' txtdate2 mirrors the finish picker in the chosen pattern whenever its value changes,
    ''' including assignments made by the validation code.
    ''' </summary>
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        Try
            txtdate2.Text = DateTimePicker2.Value.ToString(str_date_format)

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub


#End Region

#Region "RESET RESULT TEXT"

    ''' <summary>
    ''' "-" is the empty-result placeholder for both the result label Label7 and the cost label
    ''' Label12.
    ''' </summary>
    Private Sub reset_result_text()
        Label7.Text = "-"
        Label12.Text = "-"
    End Sub

#End Region

#End Region

#Region "ENABLE/DISABLE CONTROLS WITH RADIO BUTTONS"

    ''' <summary>
    ''' CheckedChanged fires for both the button being cleared and the one being set, so only the
    ''' newly checked button applies its layout.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try
            If RadioButton1.Checked = True Then
                calc_op_1()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same guard as RadioButton1: the handler for the button losing its check does nothing.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Try
            If RadioButton2.Checked = True Then
                calc_op_2()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same guard for mode 3.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Try
            If RadioButton3.Checked = True Then
                calc_op_3()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

#Region "STORE/CALL VARIABLE"

#Region "CALCULATION OPTION1"

    ''' <summary>
    ''' Lays out mode 1, counting days between two dates: both date inputs and both include-end
    ''' boxes (CheckBox10 start, CheckBox9 finish) show, and the duration box hides. Setting
    ''' RadioButton1 raises its CheckedChanged when it was not already checked, which calls this sub
    ''' once more before the rest runs; both passes apply the same state.
    ''' </summary>
    Private Sub calc_op_1()
        'Enable/Disable Controls Customized for This operation 
        RadioButton1.Checked = True
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        ' Restores the start-based lower bound on the finish picker that modes 2 and 3 replace
        ' with the platform minimum.
        DateTimePicker2.MinDate = DateTimePicker1.Value()
        Label5.Visible = False
        TextBox1.Visible = False
        Label1.Visible = True
        DateTimePicker1.Visible = True
        Label2.Visible = True
        DateTimePicker2.Visible = True
        CheckBox10.Visible = True
        CheckBox9.Visible = True
        txtdate1.Visible = True
        txtdate2.Visible = True

        'Reposition Controls Customized for This operation
        Label1.Location = New System.Drawing.Point(69, 221)
        ' Fixed pixel positions for mode 1: start box and picker on the left, finish box and
        ' picker to their right, rate box below.
        DateTimePicker1.Location = New System.Drawing.Point(137, 241)
        txtdate1.Location = New System.Drawing.Point(37, 241)

        txtdate2.Location = New System.Drawing.Point(183, 241)
        Label2.Location = New System.Drawing.Point(207, 221)
        DateTimePicker2.Location = New System.Drawing.Point(283, 241)
        Label10.Location = New System.Drawing.Point(94, 273)
        TextBox2.Location = New System.Drawing.Point(112, 293)
        CheckBox10.Location = New System.Drawing.Point(415, 133)
        CheckBox9.Location = New System.Drawing.Point(533, 133)

        'Blank Control Data Customized for This operation
        txtdate1.Text = ""
        ' Both date boxes are emptied although the pickers keep their values, so a calculation
        ' needs a date typed or picked again; IsDate fails on empty text.
        txtdate2.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""

        'Get Control Data Customized for This operation
        If My.Settings.bool_inc_start = False Then
            ' Checkbox states come from My.Settings, which store_settings updates on each
            ' calculation and on close, so a mode switch restores the last saved choices and drops
            ' ticks made since then.
            CheckBox10.Checked = False
        Else : CheckBox10.Checked = True
        End If

        If My.Settings.bool_inc_finish = False Then
            CheckBox9.Checked = False
        Else : CheckBox9.Checked = True
        End If

        If My.Settings.bool_ign_mon = False Then
            CheckBox1.Checked = False
        Else : CheckBox1.Checked = True
        End If

        If My.Settings.bool_ign_tue = False Then
            CheckBox2.Checked = False
        Else : CheckBox2.Checked = True
        End If

        If My.Settings.bool_ign_wed = False Then
            CheckBox3.Checked = False
        Else : CheckBox3.Checked = True
        End If

        If My.Settings.bool_ign_thu = False Then
            CheckBox4.Checked = False
        Else : CheckBox4.Checked = True
        End If

        If My.Settings.bool_ign_fri = False Then
            CheckBox5.Checked = False
        Else : CheckBox5.Checked = True
        End If

        If My.Settings.bool_ign_sat = False Then
            CheckBox6.Checked = False
        Else : CheckBox6.Checked = True
        End If

        If My.Settings.bool_ign_sun = False Then
            CheckBox7.Checked = False
        Else : CheckBox7.Checked = True
        End If

        If My.Settings.bool_ign_fed = False Then
            CheckBox8.Checked = False
        Else : CheckBox8.Checked = True
        End If
        ' Clears the previous result so it is not read against the new mode.
        reset_result_text()

    End Sub

#End Region

#Region "CALCULATION OPTION2"

    ''' <summary>
    ''' Lays out mode 2, finding a start date from a finish date and a duration: the start inputs
    ''' and the include-start box hide, and the duration box TextBox1 shows beside the rate box.
    ''' </summary>
    Private Sub calc_op_2()
        'Enable/Disable Controls Customized for This operation 
        RadioButton1.Checked = False
        RadioButton2.Checked = True
        RadioButton3.Checked = False
        ' MinimumDateTime (1 Jan 1753) is the earliest date a DateTimePicker accepts, so in this
        ' mode the finish picker has no start-based lower bound.
        DateTimePicker2.MinDate = DateTimePicker.MinimumDateTime
        ' Label5 and TextBox1 are the duration caption and input, shown only in modes 2 and 3.
        Label5.Visible = True
        TextBox1.Visible = True
        Label1.Visible = False
        DateTimePicker1.Visible = False
        Label2.Visible = True
        DateTimePicker2.Visible = True
        CheckBox10.Visible = False
        CheckBox9.Visible = True
        txtdate1.Visible = False
        txtdate2.Visible = True

        'Reposition Controls Customized for This operation
        Label2.Location = New System.Drawing.Point(112, 221)
        ' The finish box and picker move left to take the place of the hidden start inputs.
        DateTimePicker2.Location = New System.Drawing.Point(197, 241)
        txtdate2.Location = New System.Drawing.Point(97, 241)
        Label5.Location = New System.Drawing.Point(34, 273)
        TextBox1.Location = New System.Drawing.Point(37, 293)
        Label10.Location = New System.Drawing.Point(158, 273)
        TextBox2.Location = New System.Drawing.Point(183, 293)
        CheckBox9.Location = New System.Drawing.Point(457, 131)

        'Blank Control Data Customized for This operation
        txtdate1.Text = ""
        txtdate2.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""

        'Get Control Data Customized for This operation
        If My.Settings.bool_inc_start = False Then
            CheckBox10.Checked = False
        Else : CheckBox10.Checked = True
        End If

        If My.Settings.bool_inc_finish = False Then
            CheckBox9.Checked = False
        Else : CheckBox9.Checked = True
        End If

        If My.Settings.bool_ign_mon = False Then
            CheckBox1.Checked = False
        Else : CheckBox1.Checked = True
        End If

        If My.Settings.bool_ign_tue = False Then
            CheckBox2.Checked = False
        Else : CheckBox2.Checked = True
        End If

        If My.Settings.bool_ign_wed = False Then
            CheckBox3.Checked = False
        Else : CheckBox3.Checked = True
        End If

        If My.Settings.bool_ign_thu = False Then
            CheckBox4.Checked = False
        Else : CheckBox4.Checked = True
        End If

        If My.Settings.bool_ign_fri = False Then
            CheckBox5.Checked = False
        Else : CheckBox5.Checked = True
        End If

        If My.Settings.bool_ign_sat = False Then
            CheckBox6.Checked = False
        Else : CheckBox6.Checked = True
        End If

        If My.Settings.bool_ign_sun = False Then
            CheckBox7.Checked = False
        Else : CheckBox7.Checked = True
        End If

        If My.Settings.bool_ign_fed = False Then
            CheckBox8.Checked = False
        Else : CheckBox8.Checked = True
        End If
        ' Clears the old result so no mode-1 count stays on screen in this mode.
        reset_result_text()

    End Sub

#End Region

#Region "CALCULATION OPTION3"

    ''' <summary>
    ''' Lays out mode 3, finding a finish date from a start date and a duration: the finish inputs
    ''' and the include-finish box hide.
    ''' </summary>
    Private Sub calc_op_3()
        'Enable/Disable Controls Customized for This operation 
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = True
        ' The bound is lifted as in mode 2, but assigning the start picker later re-ties it
        ' through DateTimePicker1_ValueChanged.
        DateTimePicker2.MinDate = DateTimePicker.MinimumDateTime
        Label5.Visible = True
        TextBox1.Visible = True
        Label1.Visible = True
        DateTimePicker1.Visible = True
        Label2.Visible = False
        DateTimePicker2.Visible = False
        CheckBox10.Visible = True
        CheckBox9.Visible = False
        txtdate1.Visible = True
        txtdate2.Visible = False

        'Reposition Controls Customized for This operation
        Label1.Location = New System.Drawing.Point(112, 221)
        DateTimePicker1.Location = New System.Drawing.Point(197, 241)
        txtdate1.Location = New System.Drawing.Point(97, 241)
        Label5.Location = New System.Drawing.Point(34, 273)
        TextBox1.Location = New System.Drawing.Point(37, 293)
        Label10.Location = New System.Drawing.Point(158, 273)
        TextBox2.Location = New System.Drawing.Point(183, 293)
        CheckBox10.Location = New System.Drawing.Point(457, 131)

        'Blank Control Data Customized for This operation  
        txtdate1.Text = ""
        txtdate2.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""

        'Get Control Data Customized for This operation
        If My.Settings.bool_inc_start = False Then
            CheckBox10.Checked = False
        Else : CheckBox10.Checked = True
        End If

        If My.Settings.bool_inc_finish = False Then
            CheckBox9.Checked = False
        Else : CheckBox9.Checked = True
        End If

        If My.Settings.bool_ign_mon = False Then
            CheckBox1.Checked = False
        Else : CheckBox1.Checked = True
        End If

        If My.Settings.bool_ign_tue = False Then
            CheckBox2.Checked = False
        Else : CheckBox2.Checked = True
        End If

        If My.Settings.bool_ign_wed = False Then
            CheckBox3.Checked = False
        Else : CheckBox3.Checked = True
        End If

        If My.Settings.bool_ign_thu = False Then
            CheckBox4.Checked = False
        Else : CheckBox4.Checked = True
        End If

        If My.Settings.bool_ign_fri = False Then
            CheckBox5.Checked = False
        Else : CheckBox5.Checked = True
        End If

        If My.Settings.bool_ign_sat = False Then
            CheckBox6.Checked = False
        Else : CheckBox6.Checked = True
        End If

        If My.Settings.bool_ign_sun = False Then
            CheckBox7.Checked = False
        Else : CheckBox7.Checked = True
        End If

        If My.Settings.bool_ign_fed = False Then
            CheckBox8.Checked = False
        Else : CheckBox8.Checked = True
        End If
        reset_result_text()

    End Sub

#End Region

#End Region

#End Region

#Region "CALCULATION BUTTON"

    ''' <summary>
    ''' Validates the inputs of the checked mode and sets prog_mode only when they pass; a failure
    ''' shows a message and leaves prog_mode at the 0 that reset_values gave it, so calculate does
    ''' no arithmetic. Valid typed dates are pushed into the pickers because calculate reads the
    ''' pickers, not the text.
    ''' </summary>
    Private Sub kick_off()
        Try
            If (RadioButton1.Checked = True) Then
                ' The outer test catches either date failing; the inner chain then names which
                ' one: both, start or finish.
                If (IsDate(txtdate1.Text) = False Or IsDate(txtdate2.Text) = False) Then
                    If (IsDate(txtdate1.Text) = False And IsDate(txtdate2.Text) = False) Then
                        MessageBox.Show("Ensure you've entered the correct start and finish dates.")
                        Exit Sub
                    ElseIf IsDate(txtdate1.Text) = False Then
                        MessageBox.Show("Ensure you've entered the correct start date.")
                        Exit Sub
                    ElseIf IsDate(txtdate2.Text) = False Then
                        MessageBox.Show("Ensure you've entered the correct finish date.")
                        Exit Sub
                    End If
                Else
                    ' The order check comes first: with start no later than finish, assigning the
                    ' start picker below can raise the finish picker's MinDate no further than the
                    ' finish date, so the finish range check can still pass.
                    If (read_date(txtdate1, DateTimePicker1) > read_date(txtdate2, DateTimePicker2)) Then
                        MessageBox.Show("The start date is greater than the finish date.")
                        Exit Sub
                    End If

                    ' Range check against the picker's own MinDate and MaxDate, because assigning
                    ' a Value outside them throws ArgumentOutOfRangeException.
                    If (read_date(txtdate1, DateTimePicker1) < DateTimePicker1.MinDate Or read_date(txtdate1, DateTimePicker1) > DateTimePicker1.MaxDate) Then
                        MessageBox.Show("Ensure you've entered the correct start date.")
                        Exit Sub
                    Else 'If valid start date set corresponding picker date value and textbox text
                        ' When the value changes, assigning it raises
                        ' DateTimePicker1_ValueChanged, which moves DateTimePicker2.MinDate up to
                        ' this start date before the finish is checked.
                        DateTimePicker1.Value = read_date(txtdate1, DateTimePicker1)
                        txtdate1.Text = DateTimePicker1.Value.ToString(str_date_format)
                    End If

                    If (read_date(txtdate2, DateTimePicker2) < DateTimePicker2.MinDate Or read_date(txtdate2, DateTimePicker2) > DateTimePicker2.MaxDate) Then
                        MessageBox.Show("Ensure you've entered the correct finish date.")
                        Exit Sub
                    Else 'If valid finish date set corresponding picker date value and textbox text
                        DateTimePicker2.Value = read_date(txtdate2, DateTimePicker2)
                        txtdate2.Text = DateTimePicker2.Value.ToString(str_date_format)
                    End If

                End If
                prog_mode = 1 'Start/ finish date is valid proceed to make program calculations


            ElseIf (RadioButton2.Checked = True) Then
                ' Mode 2 needs a parseable finish date and a non-empty duration; the key filter on
                ' TextBox1 already limits the duration to digits.
                If (IsDate(txtdate2.Text) = False Or TextBox1.Text = "") Then
                    MessageBox.Show("Ensure you've entered the correct finish date and typed in the duration.")
                    Exit Sub
                Else 'If invalid finish date are entered relay error message & stop program from executing further
                    ' In this mode the finish picker's MinDate is the platform minimum set by
                    ' calc_op_2, so this mainly keeps the date inside the picker's range.
                    If (read_date(txtdate2, DateTimePicker2) < DateTimePicker2.MinDate Or read_date(txtdate2, DateTimePicker2) > DateTimePicker2.MaxDate) Then
                        MessageBox.Show("Ensure you've entered the correct finish date.")
                        Exit Sub
                    Else 'If valid finish date set corresponding picker date value and textbox text
                        DateTimePicker2.Value = read_date(txtdate2, DateTimePicker2)
                        txtdate2.Text = DateTimePicker2.Value.ToString(str_date_format)
                    End If
                End If

                prog_mode = 2 'Finish date is valid proceed to make program calculations

            ElseIf (RadioButton3.Checked = True) Then
                ' Mode 3 needs a parseable start date and a non-empty duration.
                If (IsDate(txtdate1.Text) = False Or TextBox1.Text = "") Then
                    MessageBox.Show("Ensure you've entered the correct start date and typed in the duration.")
                    Exit Sub
                Else 'If invalid start date are entered relay error message & stop program from executing further
                    ' Assigning the start picker here also re-ties the finish picker's MinDate
                    ' through DateTimePicker1_ValueChanged.
                    If (read_date(txtdate1, DateTimePicker1) < DateTimePicker1.MinDate Or read_date(txtdate1, DateTimePicker1) > DateTimePicker1.MaxDate) Then
                        MessageBox.Show("Ensure you've entered the correct start date.")
                        Exit Sub
                    Else 'If valid start date set corresponding picker date value and textbox text
                        DateTimePicker1.Value = read_date(txtdate1, DateTimePicker1)
                        txtdate1.Text = DateTimePicker1.Value.ToString(str_date_format)
                    End If
                End If
                prog_mode = 3 'Start date is valid proceed to make program calculations
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The button path runs calculate directly, without first clearing the result labels as
        ' enter_calculate does.
        calculate()
    End Sub


    ''' <summary>
    ''' Each run clears the shared fields, validates through kick_off, and then builds the
    ''' excluded-day list from CheckBox1 to CheckBox7 (Monday to Sunday); the list is built and
    ''' settings are saved even when validation failed.
    ''' </summary>
    Private Sub calculate()
        Try
            reset_values()
            kick_off()
            Dim excludedDays As List(Of DayOfWeek) = New List(Of DayOfWeek)()

            If CheckBox1.Checked = True Then 'Ignore Monday
                excludedDays.Add(DayOfWeek.Monday)
            End If

            If CheckBox2.Checked = True Then 'Ignore Tuesday
                excludedDays.Add(DayOfWeek.Tuesday)
            End If

            If CheckBox3.Checked = True Then ' Ignore Wednesday
                excludedDays.Add(DayOfWeek.Wednesday)
            End If

            If CheckBox4.Checked = True Then  ' Ignore Thursday
                excludedDays.Add(DayOfWeek.Thursday)
            End If

            If CheckBox5.Checked = True Then ' Ignores Fridays.
                excludedDays.Add(DayOfWeek.Friday)
            End If

            If CheckBox6.Checked = True Then ' Ignores Saturdays.
                excludedDays.Add(DayOfWeek.Saturday)
            End If

            If CheckBox7.Checked = True Then 'Ignores Sundays.
                excludedDays.Add(DayOfWeek.Sunday)
            End If

            ' Settings are saved before the branch, so the checkbox choices persist even if the
            ' calculation below throws.
            store_settings()

            ' prog_mode is still 0 when kick_off rejected the input, so no branch runs and the
            ' labels keep their earlier text.
            If prog_mode = 1 Then
                ' The mode is saved so that default_options opens it on the next launch.
                My.Settings.calc_op = 1
                My.Settings.Save()
                ' The last three arguments are the include-start (CheckBox10), include-finish
                ' (CheckBox9) and CheckBox8 flags, passed in the same order in all three modes.
                Dim numDays As Integer = DateCalculator.GetNumberOfDays(DateTimePicker1.Value.Date, DateTimePicker2.Value.Date, excludedDays, CheckBox10.Checked, CheckBox9.Checked, CheckBox8.Checked)
                result_int = numDays.ToString("###,##0")
                ' result_string and cost_string read result_int, so they must run after it is set
                ' and before Label7 is composed.
                result_string()
                cost_string()
                ' Example: a count of 10 with only Saturday and Sunday ticked and CheckBox8 ticked
                ' shows "10 Work Days (Excl. Federal Holidays)".
                Label7.Text = result_int & result_add

            ElseIf prog_mode = 3 Then
                My.Settings.calc_op = 3
                My.Settings.Save()
                ' Mode 3 counts the duration forward from the start picker; a duration too large
                ' for Int32 makes Convert.ToInt32 throw into the Catch below.
                Dim finDate As Date = DateCalculator.GetEndDate(DateTimePicker1.Value.Date, Convert.ToInt32(TextBox1.Text), excludedDays, CheckBox10.Checked, CheckBox9.Checked, CheckBox8.Checked)
                Label7.Text = finDate.ToString(str_date_format)
                cost_string()

            ElseIf prog_mode = 2 Then
                My.Settings.calc_op = 2
                My.Settings.Save()
                ' Mode 2 counts the duration back from the finish picker with the same flags.
                Dim startDate As Date = DateCalculator.GetStartDate(DateTimePicker2.Value.Date, Convert.ToInt32(TextBox1.Text), excludedDays, CheckBox10.Checked, CheckBox9.Checked, CheckBox8.Checked)
                Label7.Text = startDate.ToString(str_date_format)
                cost_string()
            End If

            ' Fields are cleared again so nothing from this run is read by the next.
            reset_values()
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Catch ex As Exception
            ' Any failure, such as a DateCalculator or number conversion error, is reported and
            ' both result labels go back to "-".
            MessageBox.Show(ex.ToString)
            reset_result_text()
        End Try
    End Sub

#Region "STORE SETTINGS IN MEMORY"

    'Store Settings in the memory

    Private Sub store_settings()
        'Store Checkbox/Radio Button Choices
        If CheckBox1.Checked = True Then
            ' Copies each checkbox into its own setting (CheckBox1 to CheckBox7 weekdays,
            ' CheckBox8, CheckBox10 start, CheckBox9 finish) and saves once at the end; calculate
            ' and both close handlers call it, and calc_op_1 to calc_op_3 read these settings
            ' back.
            My.Settings.bool_ign_mon = True
        Else : My.Settings.bool_ign_mon = False
        End If

        If CheckBox2.Checked = True Then
            My.Settings.bool_ign_tue = True
        Else : My.Settings.bool_ign_tue = False
        End If

        If CheckBox3.Checked = True Then
            My.Settings.bool_ign_wed = True
        Else : My.Settings.bool_ign_wed = False
        End If

        If CheckBox4.Checked = True Then
            My.Settings.bool_ign_thu = True
        Else : My.Settings.bool_ign_thu = False
        End If

        If CheckBox5.Checked = True Then
            My.Settings.bool_ign_fri = True
        Else : My.Settings.bool_ign_fri = False
        End If

        If CheckBox6.Checked = True Then
            My.Settings.bool_ign_sat = True
        Else : My.Settings.bool_ign_sat = False
        End If

        If CheckBox7.Checked = True Then
            My.Settings.bool_ign_sun = True
        Else : My.Settings.bool_ign_sun = False
        End If

        If CheckBox8.Checked = True Then
            My.Settings.bool_ign_fed = True
        Else : My.Settings.bool_ign_fed = False
        End If

        If CheckBox10.Checked = True Then
            My.Settings.bool_inc_start = True
        Else : My.Settings.bool_inc_start = False
        End If

        If CheckBox9.Checked = True Then
            My.Settings.bool_inc_finish = True
        Else : My.Settings.bool_inc_finish = False
        End If

        'Save Application Settings
        My.Settings.Save()
    End Sub
#End Region

#Region "DYNAMIC OPERATION RESULT STRING"


    ''' <summary>
    ''' Builds the unit suffix for mode 1 only; in other modes result_add stays as reset_values left
    ''' it. All seven boxes ticked or any mixed set gives "Day", none ticked gives "Calendar Day",
    ''' and exactly Saturday plus Sunday gives "Work Day".
    ''' </summary>
    Private Sub result_string()
        Try
            If RadioButton1.Checked = True Then
                If CheckBox1.Checked = True And CheckBox2.Checked = True And CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = True And CheckBox6.Checked = True And CheckBox7.Checked = True Then
                    ' CheckBox8 picks "Excl." or "Incl.", and only a count of exactly 1 is
                    ' singular, so a count of 0 reads "Days".
                    If CheckBox8.Checked = True Then
                        If result_int = 1 Then
                            result_add = " Day (Excl. Federal Holidays)"
                        Else
                            result_add = " Days (Excl. Federal Holidays)"
                        End If
                    Else
                        If result_int = 1 Then
                            result_add = " Day (Incl. Federal Holidays)"
                        Else
                            result_add = " Days (Incl. Federal Holidays)"
                        End If
                    End If


                ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False And CheckBox6.Checked = False And CheckBox7.Checked = False Then 'If no days are excluded
                    If CheckBox8.Checked = True Then
                        If result_int = 1 Then
                            result_add = " Calendar Day (Excl. Federal Holidays)"
                        Else : result_add = " Calendar Days (Excl. Federal Holidays)"
                        End If
                    Else

                        If result_int = 1 Then
                            result_add = " Calendar Day (Incl. Federal Holidays)"
                        Else : result_add = " Calendar Days (Incl. Federal Holidays)"
                        End If
                    End If

                ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False And CheckBox6.Checked = True And CheckBox7.Checked = True Then 'If weekends only are selected
                    If CheckBox8.Checked = True Then
                        If result_int = 1 Then
                            result_add = " Work Day (Excl. Federal Holidays)"
                        Else
                            result_add = " Work Days (Excl. Federal Holidays)"
                        End If
                    Else
                        If result_int = 1 Then
                            result_add = " Work Day (Incl. Federal Holidays)"
                        Else : result_add = " Work Days (Incl. Federal Holidays)"
                        End If
                    End If
                Else
                    If CheckBox8.Checked = True Then
                        If result_int = 1 Then
                            result_add = " Day (Excl. Federal Holidays)"
                        Else
                            result_add = " Days (Excl. Federal Holidays)"
                        End If
                    Else
                        If result_int = 1 Then
                            result_add = " Day (Incl. Federal Holidays)"
                        Else
                            result_add = " Days (Incl. Federal Holidays)"
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            reset_result_text()
        End Try
    End Sub


#End Region


#Region "DYNAMIC OPERATION COST STRING"

    ''' <summary>
    ''' Multiplies the per-day rate in TextBox2 by a day count: result_int in mode 1, the typed
    ''' duration in modes 2 and 3. The product is rounded to two places and shown with a "$ " prefix
    ''' and thousands grouping, e.g. 10 days at 125.5 gives "$ 1,255.00".
    ''' </summary>
    Private Sub cost_string()
        Try

            If RadioButton1.Checked = True Then
                ' Nothing compares equal to an empty string here, so an empty rate box leaves
                ' Label12 at "-".
                If TextBox2.Text <> Nothing Then
                    ' CDec uses the current culture and throws on text such as "-" alone. The
                    ' Catch then resets both labels, which in modes 2 and 3 also clears the date
                    ' calculate has already written to Label7, while mode 1 writes Label7 only
                    ' after this returns.
                    Dim C_Cost As Decimal = CDec(TextBox2.Text)
                    Dim C_str_cost As String = "$ "

                    Dim C_tot_cost As Decimal = result_int * C_Cost
                    ' Math.Round on a Decimal with no mode rounds halves to even, so 2.345 becomes
                    ' 2.34 while 2.355 becomes 2.36.
                    C_tot_cost = Math.Round(C_tot_cost, 2)
                    C_str_cost = C_str_cost & C_tot_cost.ToString("###,##0.00")
                    Label12.Text = C_str_cost
                End If

            ElseIf RadioButton2.Checked = True Then
                ' C_dur stays 0 when TextBox1 is empty, giving a cost of "$ 0.00".
                Dim C_dur As Integer
                If TextBox1.Text <> Nothing Then
                    C_dur = Convert.ToInt32(TextBox1.Text)
                End If

                If TextBox2.Text <> Nothing Then
                    Dim C_Cost As Decimal = CDec(TextBox2.Text)
                    Dim C_str_cost As String = "$ "
                    Dim C_tot_cost As Decimal = C_dur * C_Cost
                    C_tot_cost = Math.Round(C_tot_cost, 2)
                    C_str_cost = C_str_cost & C_tot_cost.ToString("###,##0.00")
                    Label12.Text = C_str_cost
                End If

            ElseIf RadioButton3.Checked = True Then
                ' Same duration-times-rate path as mode 2, since both modes take the day count
                ' from TextBox1.
                Dim C_dur As Integer
                If TextBox1.Text <> Nothing Then
                    C_dur = Convert.ToInt32(TextBox1.Text)
                End If
                If TextBox2.Text <> Nothing Then
                    Dim C_Cost As Decimal = CDec(TextBox2.Text)
                    Dim C_str_cost As String = "$ "
                    Dim C_tot_cost As Decimal = C_dur * C_Cost
                    C_tot_cost = Math.Round(C_tot_cost, 2)
                    C_str_cost = C_str_cost & C_tot_cost.ToString("###,##0.00")
                    Label12.Text = C_str_cost
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            reset_result_text()
        End Try

    End Sub

#End Region

#Region "RESETS VARIABLES FOR REACH RUN"

    Private Sub reset_values()
        ' Nothing sets the Integer fields to 0 and the String to Nothing, so no suffix or mode
        ' carries into the next run: a run whose check fails calculates nothing.
        prog_mode = Nothing
        result_int = Nothing
        result_add = Nothing
        ignore_dur = Nothing
    End Sub


#End Region

#Region "TURNS THE 4TH THURSDAY OF NOV INTO A DATE"

    ' Returns the date of the given day of the week in the given week
    ' of the month specified in dt.
    Private Function GetNthDayOfNthWeek(ByVal dt As Date, _
                  ByVal DayofWeek As Integer, _
                  ByVal WhichWeek As Integer) As Date

        ' DayofWeek = 1-7
        ' WhichWeek = 1-5
        ' (There can never be more than five occurences of any
        ' day within a month.)
        ' Get the 1st day of the month.

        ' Using DateSerial for convenience.
        Dim dt1 As Date = DateSerial(dt.Year, dt.Month, 1)

        ' Add some days to the 1st of the month to get an
        ' occurence of the day of the week we want.

        ' Explanation of formula:
        ' Add (6 - (the 1st day of the month that is one day
        ' before the day we want))
        ' to the 1st of the month. Convert the final value to
        ' its
        ' equivalent day of week.

        Dim d As Date = dt1.AddDays( _
            6 - _
                       CInt(dt1.AddDays( _
                           -(DayofWeek + 1)).DayOfWeek))

        ' Add the appropriate number of weeks.
        d = d.AddDays((WhichWeek - 1) * 7)

        ' Return the result or the result minus one week if
        ' the result's month is different from the argument's
        ' month.
        If d >= dt1.AddMonths(1) Then
            ' Stepping back a week turns a fifth occurrence that spills into the next month into
            ' the month's last one: if the 1st is a Tuesday, the first Monday is the 7th, and five
            ' weeks reach the 35th, past the month's end, so going 7 days back gives the 28th.
            d = d.AddDays(-7)
        End If
        ' The offset formula lands on the first wanted weekday: with the 1st a Wednesday (3) and
        ' Thursday (4) wanted, stepping back 5 days reaches a Friday (5), 6 minus 5 gives the 2nd,
        ' and WhichWeek 4 adds 21 days for the 23rd. Callers pass System.DayOfWeek values, where
        ' Sunday is 0.
        Return d

    End Function

    ' Builds the list of federal holidays for the given year.
    Public Function getHolidayList(ByVal vYear As Integer) As List(Of Date)

        ' Ten dates for vYear: fixed-date entries come from DateSerial and the weekday-based ones
        ' from GetNthDayOfNthWeek, where WhichWeek 5 for May yields the last Monday through its
        ' step-back rule.
        Dim hList As List(Of Date) = New List(Of Date)()
        hList.Add(DateSerial(vYear, 1, 1)) ' New Year's Day (January 1)
        hList.Add(GetNthDayOfNthWeek(DateSerial(vYear, 1, 1), DayOfWeek.Monday, 3)) ' Martin Luther King Jr., Day (Third Monday in January)
        hList.Add(GetNthDayOfNthWeek(DateSerial(vYear, 2, 1), DayOfWeek.Monday, 3)) ' Presidents' Day (Third Monday in February)
        hList.Add(GetNthDayOfNthWeek(DateSerial(vYear, 5, 1), DayOfWeek.Monday, 5)) ' Memorial Day (Last Monday in May)
        hList.Add(DateSerial(vYear, 7, 4)) ' Independence Day (July 4)
        hList.Add(GetNthDayOfNthWeek(DateSerial(vYear, 9, 1), DayOfWeek.Monday, 1)) ' Labor Day (First Monday in September)
        hList.Add(GetNthDayOfNthWeek(DateSerial(vYear, 10, 1), DayOfWeek.Monday, 2)) ' Columbus Day (Second Monday in October)
        hList.Add(DateSerial(vYear, 11, 11)) 'Veteran's Day (November 11)
        hList.Add(GetNthDayOfNthWeek(DateSerial(vYear, 11, 1), DayOfWeek.Thursday, 4)) ' Thanksgiving Day (fourth Thursday in November)
        hList.Add(DateSerial(vYear, 12, 25)) ' Christmas Day (December 25)

        Dim i As Integer
        Dim o As Date
        ' A date on a Saturday moves to the Friday before and one on a Sunday to the Monday after.
        ' Both tests read the original date o, so no date is moved twice, and a January 1 that
        ' falls on a Saturday becomes December 31 of the previous year.
        For i = 0 To hList.Count - 1
            o = hList(i)
            If (o.DayOfWeek = DayOfWeek.Saturday) Then
                hList(i) = o.AddDays(-1)
            End If
            If (o.DayOfWeek = DayOfWeek.Sunday) Then
                hList(i) = o.AddDays(1)
            End If
        Next

        Return hList

    End Function

    ' ADAPTED FOR INCLUSIVE COUNT INSTEAD OF ORIGINAL EXCLUSIVE COUNT
    Protected Function find_Day(ByVal startDate As Date, ByVal endDate As Date, ByVal DayOfWeek As FirstDayOfWeek) As Integer
        ' Counts one weekday, given as a FirstDayOfWeek value, from startDate to endDate with both
        ' ends included.
        Dim day_result As Integer
        ' DateDiff with "ww" counts how many times that weekday falls after startDate, up to and
        ' including endDate; the start day itself is not counted, so it is added below when it
        ' matches.
        day_result = DateDiff("ww", startDate, endDate, DayOfWeek, FirstWeekOfYear.Jan1)
        ' Weekday with FirstDayOfWeek.Sunday numbers Sunday 1 to Saturday 7, the same numbering as
        ' the FirstDayOfWeek enum, so the two compare directly. Example: Monday to the following
        ' Monday, counting Mondays, gives 1 from DateDiff plus 1 for the start, so 2.
        If (Weekday(startDate, FirstDayOfWeek.Sunday) = DayOfWeek) Then
            day_result = day_result + 1
        End If
        Return day_result
    End Function


#End Region

#Region " DYNAMICALLY UPDATE DATE CUSTOMERS ENTERS IN TEXTBOX"

    ''' <summary>
    ''' Enter commits a typed start date: an in-range date is pushed into the picker, rewritten in
    ''' the chosen pattern and followed by a calculation, while out-of-range or unparseable text
    ''' only shows a message and stays as typed.
    ''' </summary>
    Private Sub txtdate1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtdate1.KeyDown
        Try
            If e.KeyData = Keys.Enter Then
                If IsDate(txtdate1.Text) Then
                    If (read_date(txtdate1, DateTimePicker1) < DateTimePicker1.MinDate Or read_date(txtdate1, DateTimePicker1) > DateTimePicker1.MaxDate) Then
                        MessageBox.Show("Ensure you've entered the correct start date.")
                        Exit Sub
                    Else 'If valid start date set corresponding picker date value and textbox text
                        ' Assigning the start picker raises its ValueChanged, which also moves the
                        ' finish picker's lower bound to this date.
                        DateTimePicker1.Value = read_date(txtdate1, DateTimePicker1)
                        txtdate1.Text = DateTimePicker1.Value.ToString(str_date_format)
                        enter_calculate()
                    End If 'If valid start date set corresponding picker date value and textbox text

                Else : MessageBox.Show("Ensure you've entered the correct start date.")
                End If
            End If 'keystroke is enter key
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same Enter commit for the finish date, checked against the finish picker's current MinDate
    ''' and MaxDate.
    ''' </summary>
    Private Sub txtdate2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtdate2.KeyDown
        Try
            If e.KeyData = Keys.Enter Then
                If IsDate(txtdate2.Text) Then
                    If (read_date(txtdate2, DateTimePicker2) < DateTimePicker2.MinDate Or read_date(txtdate2, DateTimePicker2) > DateTimePicker2.MaxDate) Then
                        MessageBox.Show("Ensure you've entered the correct finish date.")
                        Exit Sub
                    Else 'If valid finish date set corresponding picker date value and textbox text
                        DateTimePicker2.Value = read_date(txtdate2, DateTimePicker2)
                        txtdate2.Text = DateTimePicker2.Value.ToString(str_date_format)
                        enter_calculate()
                    End If 'If valid finish date set corresponding picker date value and textbox text

                Else : MessageBox.Show("Ensure you've entered the correct finish date.")
                End If
            End If 'keystroke is enter key
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit as Enter but without calculating; text that is not a date is left alone with no
    ''' message.
    ''' </summary>
    Private Sub txtdate1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtdate1.LostFocus
        Try
            If IsDate(txtdate1.Text) Then
                If (read_date(txtdate1, DateTimePicker1) < DateTimePicker1.MinDate Or read_date(txtdate1, DateTimePicker1) > DateTimePicker1.MaxDate) Then
                    MessageBox.Show("Ensure you've entered the correct start date.")
                    Exit Sub
                Else 'If valid start date set corresponding picker date value and textbox text
                    DateTimePicker1.Value = read_date(txtdate1, DateTimePicker1)
                    txtdate1.Text = DateTimePicker1.Value.ToString(str_date_format)
                End If
            End If 'is date function

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same focus-loss commit for the finish date.
    ''' </summary>
    Private Sub txtdate2_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtdate2.LostFocus
        Try
            If IsDate(txtdate2.Text) Then
                If (read_date(txtdate2, DateTimePicker2) < DateTimePicker2.MinDate Or read_date(txtdate2, DateTimePicker2) > DateTimePicker2.MaxDate) Then
                    MessageBox.Show("Ensure you've entered the correct finish date.")
                    Exit Sub
                Else 'If valid finish date set corresponding picker date value and textbox text
                    DateTimePicker2.Value = read_date(txtdate2, DateTimePicker2)
                    txtdate2.Text = DateTimePicker2.Value.ToString(str_date_format)
                End If
            End If 'is date function

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the duration box starts the same validated calculation as Enter in a date box.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        Try
            If e.KeyData = Keys.Enter Then
                enter_calculate()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the rate box also starts a calculation.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox2.KeyDown
        Try
            If e.KeyData = Keys.Enter Then
                enter_calculate()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub


#Region "LOGIC FOR DATE VALIDATION"

    ''' <summary>
    ''' Clears the result labels, then runs the same checks as kick_off and returns early on any
    ''' failure, so Enter never reaches calculate with bad input. calculate then resets prog_mode
    ''' and validates again through kick_off, so the prog_mode set here only marks that the checks
    ''' passed.
    ''' </summary>
    Private Sub enter_calculate()
        Try
            reset_result_text()
            If (RadioButton1.Checked = True) Then
                If (IsDate(txtdate1.Text) = False Or IsDate(txtdate2.Text) = False) Then
                    If (IsDate(txtdate1.Text) = False And IsDate(txtdate2.Text) = False) Then
                        MessageBox.Show("Ensure you've entered the correct start and finish dates.")
                        Exit Sub
                    ElseIf IsDate(txtdate1.Text) = False Then
                        MessageBox.Show("Ensure you've entered the correct start date.")
                        Exit Sub
                    ElseIf IsDate(txtdate2.Text) = False Then
                        MessageBox.Show("Ensure you've entered the correct finish date.")
                        Exit Sub
                    End If
                Else
                    ' Same order-then-range sequence as kick_off: the start picker is assigned
                    ' before the finish range check so the finish picker's MinDate already
                    ' reflects the new start.
                    If (read_date(txtdate1, DateTimePicker1) > read_date(txtdate2, DateTimePicker2)) Then
                        MessageBox.Show("The start date is greater than the finish date.")
                        Exit Sub
                    End If

                    If (read_date(txtdate1, DateTimePicker1) < DateTimePicker1.MinDate Or read_date(txtdate1, DateTimePicker1) > DateTimePicker1.MaxDate) Then
                        MessageBox.Show("Ensure you've entered the correct start date.")
                        Exit Sub
                    Else 'If valid start date set corresponding picker date value and textbox text
                        DateTimePicker1.Value = read_date(txtdate1, DateTimePicker1)
                        txtdate1.Text = DateTimePicker1.Value.ToString(str_date_format)
                    End If

                    If (read_date(txtdate2, DateTimePicker2) < DateTimePicker2.MinDate Or read_date(txtdate2, DateTimePicker2) > DateTimePicker2.MaxDate) Then
                        MessageBox.Show("Ensure you've entered the correct finish date.")
                        Exit Sub
                    Else 'If valid finish date set corresponding picker date value and textbox text
                        DateTimePicker2.Value = read_date(txtdate2, DateTimePicker2)
                        txtdate2.Text = DateTimePicker2.Value.ToString(str_date_format)
                    End If

                End If
                prog_mode = 1 'Start/ finish date is valid proceed to make program calculations


            ElseIf (RadioButton2.Checked = True) Then
                If (IsDate(txtdate2.Text) = False Or TextBox1.Text = "") Then
                    MessageBox.Show("Ensure you've entered the correct finish date and typed in the duration.")
                    Exit Sub
                Else 'If invalid finish date are entered relay error message & stop program from executing further
                    If (read_date(txtdate2, DateTimePicker2) < DateTimePicker2.MinDate Or read_date(txtdate2, DateTimePicker2) > DateTimePicker2.MaxDate) Then
                        MessageBox.Show("Ensure you've entered the correct finish date.")
                        Exit Sub
                    Else 'If valid finish date set corresponding picker date value and textbox text
                        DateTimePicker2.Value = read_date(txtdate2, DateTimePicker2)
                        txtdate2.Text = DateTimePicker2.Value.ToString(str_date_format)
                    End If
                End If

                prog_mode = 2 'Finish date is valid proceed to make program calculations

            ElseIf (RadioButton3.Checked = True) Then
                If (IsDate(txtdate1.Text) = False Or TextBox1.Text = "") Then
                    MessageBox.Show("Ensure you've entered the correct start date and typed in the duration.")
                    Exit Sub
                Else 'If invalid start date are entered relay error message & stop program from executing further
                    If (read_date(txtdate1, DateTimePicker1) < DateTimePicker1.MinDate Or read_date(txtdate1, DateTimePicker1) > DateTimePicker1.MaxDate) Then
                        MessageBox.Show("Ensure you've entered the correct start date.")
                        Exit Sub
                    Else 'If valid start date set corresponding picker date value and textbox text
                        DateTimePicker1.Value = read_date(txtdate1, DateTimePicker1)
                        txtdate1.Text = DateTimePicker1.Value.ToString(str_date_format)
                    End If
                End If
                prog_mode = 3 'Start date is valid proceed to make program calculations
            Else
                ' No mode button is checked, so there is nothing to calculate.
                Exit Sub
            End If

            ' Reached only after every check for the checked mode has passed.
            calculate()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub


#End Region

#End Region

#End Region

End Class
