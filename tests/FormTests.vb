' What the window itself does: restoring the last run, the day buttons, the key filters, saving on
' close, moving, minimising and closing the borderless form, and the links.
Public Class FormTests

    <Fact>
    Public Sub Start_restores_the_last_mode_and_options()
        ResetSettings()
        ' Only the mode and the Saturday flag differ from the defaults; mode 3 shows the duration
        ' box in place of the finish date, and the flag ticks CheckBox6.
        My.Settings.calc_op = 3
        My.Settings.bool_ign_sat = True
        My.Settings.Save()
        Dim f As Form1 = Shown()
        Try
            Assert.Equal(7, f.cmbpicker.Items.Count)
            Assert.True(f.RadioButton3.Checked)
            Assert.True(f.TextBox1.Visible)
            Assert.False(f.txtdate2.Visible)
            Assert.True(f.CheckBox6.Checked)
        Finally
            f.Close()
        End Try
    End Sub

    Private Function Days(ByVal f As Form1) As String
        Return String.Concat(New CheckBox() {f.CheckBox1, f.CheckBox2, f.CheckBox3, f.CheckBox4, f.CheckBox5, f.CheckBox6, f.CheckBox7, f.CheckBox8}.Select(Function(box) If(box.Checked, "1", "0")))
    End Function

    <Fact>
    Public Sub Weekends_weekdays_and_none_buttons_set_the_day_boxes()
        Dim f As Form1 = Open()
        Try
            ' CheckBox8 is ticked first, so the assertions show that Weekends and Weekdays leave
            ' it ticked while None clears it along with the other seven.
            f.CheckBox8.Checked = True
            f.Button1.PerformClick()
            Assert.Equal("00000111", Days(f))
            f.Button2.PerformClick()
            Assert.Equal("11111001", Days(f))
            f.Button3.PerformClick()
            Assert.Equal("00000000", Days(f))
        Finally
            f.Close()
        End Try
    End Sub

    ' True when the box takes the key.
    Private Function Takes(ByVal box As TextBox, ByVal key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        ' If the handler sets Handled, the key was refused.
        Raise(box, "OnKeyPress", e)
        Return Not e.Handled
    End Function

    <Fact>
    Public Sub Duration_takes_digits_only_and_cost_one_point_and_a_leading_minus()
        Dim f As Form1 = Open()
        Try
            ' The duration box takes only digits and Backspace; the empty cost box also takes a
            ' point and a minus.
            Assert.Equal({True, True, False, False, False}, {"5"c, ControlChars.Back, "."c, "-"c, "a"c}.Select(Function(key) Takes(f.TextBox1, key)))

            Assert.Equal({True, True, True, True, False}, {"5"c, ControlChars.Back, "."c, "-"c, "a"c}.Select(Function(key) Takes(f.TextBox2, key)))
            f.TextBox2.Text = "1.5"
            f.TextBox2.SelectionStart = 3
            ' With 1.5 in the box and the caret at its end, a second point is refused, and so is a
            ' minus that is not in first place.
            Assert.False(Takes(f.TextBox2, "."c))
            Assert.False(Takes(f.TextBox2, "-"c))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Closing_the_form_saves_the_ticked_options()
        Dim f As Form1 = Open()
        f.CheckBox1.Checked = True
        f.CheckBox8.Checked = True
        f.CheckBox9.Checked = True
        f.Close()
        ' Reload reads what Close saved: CheckBox1 maps to bool_ign_mon, CheckBox8 to bool_ign_fed
        ' and CheckBox9 to bool_inc_finish, while bool_inc_start stays False.
        My.Settings.Reload()
        Assert.True(My.Settings.bool_ign_mon)
        Assert.True(My.Settings.bool_ign_fed)
        Assert.True(My.Settings.bool_inc_finish)
        Assert.False(My.Settings.bool_inc_start)
    End Sub

    <Fact>
    Public Sub Dragging_moves_the_form_and_the_picture_boxes_minimise_and_close_it()
        Dim f As Form1 = Open()
        Try
            f.Location = New Point(100, 100)
            ' Pressing at (10, 10) and moving to (25, 30) shifts the form by (15, 20), from (100,
            ' 100) to (115, 120).
            Raise(f, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
            Raise(f, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 25, 30, 0))
            Raise(f, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 25, 30, 0))
            Assert.Equal(New Point(115, 120), f.Location)

            ' Dragging Panel1 from (5, 5) to (8, 1) adds (3, -4); the later move with no button
            ' held must not shift the form.
            Raise(f.Panel1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Raise(f.Panel1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 8, 1, 0))
            Raise(f.Panel1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 8, 1, 0))
            Raise(f.Panel1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 50, 50, 0))
            Assert.Equal(New Point(118, 116), f.Location)

            ' Clicking PictureBox2 closes and disposes the form.
            Raise(f.PictureBox2, "OnClick", EventArgs.Empty)
            Assert.True(f.IsDisposed)
            ' Application.Exit posts a quit message; taking it here keeps it from ending a later
            ' test's message box.
            Application.DoEvents()
        Finally
            f.Close()
        End Try

        ' Xvfb has no window manager to minimise a shown window, so this form is not shown.
        Dim g As New Form1()
        Raise(g.PictureBox1, "OnClick", EventArgs.Empty)
        Assert.Equal(FormWindowState.Minimized, g.WindowState)
        g.Dispose()
    End Sub

    <Fact>
    Public Sub Links_carry_their_targets_after_load()
        Dim f As Form1 = Open()
        Try
            ' Both link targets are checked after the form is shown, because Open shows it and its
            ' Load sets them.
            Assert.Equal("mailto:support@consulting.example", f.LinkLabel1.Links(0).LinkData)
            Assert.Equal("http://www.consulting.example", f.LinkLabel2.Links(0).LinkData)
        Finally
            f.Close()
        End Try
    End Sub

End Class
