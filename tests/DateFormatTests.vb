' The date format picked is saved and in force at the next start; a failed check calculates nothing.
Public Class DateFormatTests

    <Fact>
    Public Sub A_picked_date_format_is_saved_and_in_force_at_the_next_start()
        Dim f As Form1 = Open()
        Try
            f.txtdate1.Text = "05-Jan-2035"
            Raise(f.txtdate1, "OnLostFocus", EventArgs.Empty)
            ' Picking the first format saves 0 as date_format and shows the typed date again with
            ' its four-digit year, still 2035.
            f.cmbpicker.SelectedIndex = 0
            Raise(f.cmbpicker, "OnSelectionChangeCommitted", EventArgs.Empty)
            Assert.Equal(0, My.Settings.date_format)
            Assert.Equal("05-Jan-2035", f.txtdate1.Text)
        Finally
            f.Close()
        End Try

        ' Shown skips ResetSettings, so this form starts on the saved format and the finish date
        ' comes out with a four-digit year.
        Dim g As Form1 = Shown()
        Try
            Assert.Equal(0, g.cmbpicker.SelectedIndex)
            Fill(g, g.RadioButton3, "05-Jan-2015", "", "5", "", g.CheckBox10)
            g.Button4.PerformClick()
            Assert.Equal("09-Jan-2015", g.Label7.Text)
        Finally
            g.Close()
        End Try
    End Sub

    <Fact>
    Public Sub A_failed_check_shows_its_message_and_calculates_nothing()
        Dim f As Form1 = Open()
        Try
            Fill(f, f.RadioButton1, "05-Jan-2015", "16-Jan-2015", "", "")
            f.Button4.PerformClick()
            f.RadioButton3.PerformClick()
            ' The earlier mode-1 result is replaced: the missing duration brings exactly this one
            ' message, and Label7 goes back to "-".
            Dim seen As List(Of String) = Messages(Sub() f.Button4.PerformClick())
            Assert.Equal({"Ensure you've entered the correct start date and typed in the duration."}, seen)
            Assert.Equal("-", f.Label7.Text)
        Finally
            f.Close()
        End Try
    End Sub

End Class
