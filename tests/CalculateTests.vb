' The three calculations as the form runs them, then the rules DateCalculator rests on.
Public Class CalculateTests

    <Fact>
    Public Sub Mode1_counts_the_days_between_dates_and_their_cost()
        Dim f As Form1 = Open()
        Try
            ' Monday 5 to Friday 16 January 2015 holds ten weekdays, with both ends counted, and
            ' 10 × 150.50 gives the cost; holidays are not left out.
            Fill(f, f.RadioButton1, "05-Jan-2015", "16-Jan-2015", "", "150.50", f.CheckBox10, f.CheckBox9)
            f.Button4.PerformClick()
            Assert.Equal("10 Work Days (Incl. Federal Holidays)", f.Label7.Text)
            Assert.Equal("$ 1,505.00", f.Label12.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Mode3_finds_the_finish_date_from_a_start_date()
        Dim f As Form1 = Open()
        Try
            ' With the start box CheckBox10 ticked, five days from Monday 5 January end on Friday
            ' the 9th, and the cost is 5 × 100.
            Fill(f, f.RadioButton3, "05-Jan-2015", "", "5", "100", f.CheckBox10)
            f.Button4.PerformClick()
            Assert.Equal("09-Jan-15", f.Label7.Text)
            Assert.Equal("$ 500.00", f.Label12.Text)
            ' Leaving the box shows 05-Jan-2035 as 05-Jan-35; the count must still start on Friday 5 January 2035.
            f.txtdate1.Text = "05-Jan-2035"
            f.TextBox1.Text = "1"
            ' Read as 1935, 5 January would be a Saturday and the one day would land on Monday the
            ' 7th, so this assertion tells the two centuries apart.
            Raise(f.txtdate1, "OnLostFocus", EventArgs.Empty)
            f.Button4.PerformClick()
            Assert.Equal("05-Jan-35", f.Label7.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Mode2_finds_the_start_date_from_a_finish_date()
        Dim f As Form1 = Open()
        Try
            ' Counting back from Friday 16 January with the finish box CheckBox9 ticked gives the
            ' 16th, 15th, 14th, 13th and 12th.
            Fill(f, f.RadioButton2, "", "16-Jan-2015", "5", "", f.CheckBox9)
            f.Button4.PerformClick()
            Assert.Equal("12-Jan-15", f.Label7.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Enter_in_the_finish_date_calculates()
        Dim f As Form1 = Open()
        Try
            Fill(f, f.RadioButton1, "05-Jan-2015", "16-Jan-2015", "", "", f.CheckBox10, f.CheckBox9)
            Raise(f.txtdate1, "OnLostFocus", EventArgs.Empty)
            ' Enter in the finish box alone gives the same result as clicking Button4.
            PressEnter(f.txtdate2)
            Assert.Equal("10 Work Days (Incl. Federal Holidays)", f.Label7.Text)
        Finally
            f.Close()
        End Try
    End Sub

    Private ReadOnly Weekend As New List(Of DayOfWeek) From {DayOfWeek.Saturday, DayOfWeek.Sunday}

    <Fact>
    Public Sub Include_flags_decide_whether_the_given_dates_count()
        ' Of the ten weekdays, dropping both ends leaves 8 and keeping the start leaves 9; a lone
        ' day counts only when both flags are set.
        Assert.Equal(8, DateCalculator.GetNumberOfDays(#1/5/2015#, #1/16/2015#, Weekend, False, False, False))
        Assert.Equal(9, DateCalculator.GetNumberOfDays(#1/5/2015#, #1/16/2015#, Weekend, True, False, False))
        Assert.Equal(1, DateCalculator.GetNumberOfDays(#1/5/2015#, #1/5/2015#, New List(Of DayOfWeek), True, True, False))
        Assert.Equal(0, DateCalculator.GetNumberOfDays(#1/5/2015#, #1/5/2015#, New List(Of DayOfWeek), True, False, False))
        ' Forward without the start gives the 6th to the 9th, then the weekend, so Monday the 12th
        ' is fifth; backward from the 16th reaches Friday the 9th the same way.
        Assert.Equal(#1/12/2015#, DateCalculator.GetEndDate(#1/5/2015#, 5, Weekend, False, False, False))
        Assert.Equal(#1/9/2015#, DateCalculator.GetStartDate(#1/16/2015#, 5, Weekend, False, False, False))
        Assert.Equal(#1/5/2015#, DateCalculator.GetEndDate(#1/5/2015#, 0, Weekend, True, False, False))
    End Sub

    <Fact>
    Public Sub Holidays_are_left_out_with_one_observed_from_the_next_year()
        Assert.Equal(10, DateCalculator.GetNumberOfDays(#12/22/2014#, #1/2/2015#, Weekend, True, True, False))
        Assert.Equal(8, DateCalculator.GetNumberOfDays(#12/22/2014#, #1/2/2015#, Weekend, True, True, True))
        ' Of 30 December 2021, 31 December and 3 January, only the 31st drops out; it is found on
        ' the 2022 list through the next-year lookup.
        Assert.Equal(2, DateCalculator.GetNumberOfDays(#12/30/2021#, #1/3/2022#, Weekend, True, True, True))
        ' Counting from the counted 22nd gives the 23rd, the 24th, the 25th skipped as a holiday,
        ' the 26th, the weekend, then the 29th.
        Assert.Equal(#12/29/2014#, DateCalculator.GetEndDate(#12/22/2014#, 5, Weekend, True, False, True))
        Assert.Equal(#12/26/2014#, DateCalculator.GetStartDate(#1/2/2015#, 5, Weekend, False, True, True))
    End Sub

    <Fact>
    Public Sub All_weekdays_left_out_ends_with_the_error_shown()
        Dim f As Form1 = Open()
        Try
            Fill(f, f.RadioButton3, "05-Jan-2015", "", "5", "")
            f.Button2.PerformClick()
            ' Button2 ticks the five weekdays, so adding Saturday and Sunday excludes all seven,
            ' and the thrown message is the only one shown.
            f.CheckBox6.Checked = True
            f.CheckBox7.Checked = True
            Dim seen As List(Of String) = Messages(Sub() f.Button4.PerformClick())
            Assert.Single(seen)
            Assert.Contains("no day can be counted", seen(0))
            Assert.Equal("-", f.Label7.Text)
        Finally
            f.Close()
        End Try
        Assert.Throws(Of ArgumentException)(Function() DateCalculator.GetStartDate(#1/16/2015#, 1, [Enum].GetValues(GetType(DayOfWeek)).Cast(Of DayOfWeek)().ToList(), False, True, False))
    End Sub

    <Fact>
    Public Sub Holiday_list_moves_weekend_holidays_and_finds_the_nth_weekday()
        Dim f As New Form1()
        Try
            ' Independence Day 2015 is a Saturday and is kept on Friday 3 July; 25 May is the last
            ' Monday of May and 26 November the fourth Thursday.
            Assert.Contains(#7/3/2015#, f.getHolidayList(2015))
            Assert.Contains(#5/25/2015#, f.getHolidayList(2015))
            Assert.Contains(#11/26/2015#, f.getHolidayList(2015))
            ' New Year's Day 2022 is a Saturday, so its observed Friday falls in 2021 yet is
            ' listed under 2022.
            Assert.Contains(#12/31/2021#, f.getHolidayList(2022))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
