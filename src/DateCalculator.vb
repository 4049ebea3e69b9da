''' <summary>
''' The three calculations behind Calculate. A counted day is one whose weekday is not in
''' excludedDays and, when excludeHolidays is set, that is no federal holiday.
''' </summary>
Public Class DateCalculator

#Region "NUMBER OF DAYS BETWEEN DATES"

    Public Shared Function GetNumberOfDays(ByVal startDate As Date, ByVal endDate As Date, ByVal excludedDays As List(Of DayOfWeek), ByVal includeStart As Boolean, ByVal includeFinish As Boolean, ByVal excludeHolidays As Boolean) As Integer
        Dim day_count As Integer = 0
        Dim d As Date = startDate
        While d <= endDate
            ' The start and finish dates themselves count only when their box is ticked.
            If (d > startDate Or includeStart) And (d < endDate Or includeFinish) And is_counted(d, excludedDays, excludeHolidays) Then
                day_count = day_count + 1
            End If
            d = d.AddDays(1)
        End While
        Return day_count
    End Function

#End Region

#Region "FINISH DATE FROM A START DATE / START DATE FROM A FINISH DATE"

    Public Shared Function GetEndDate(ByVal startDate As Date, ByVal days As Integer, ByVal excludedDays As List(Of DayOfWeek), ByVal includeStart As Boolean, ByVal includeFinish As Boolean, ByVal excludeHolidays As Boolean) As Date
        Return find_date(startDate, days, 1, includeStart, excludedDays, excludeHolidays)
    End Function

    Public Shared Function GetStartDate(ByVal endDate As Date, ByVal days As Integer, ByVal excludedDays As List(Of DayOfWeek), ByVal includeStart As Boolean, ByVal includeFinish As Boolean, ByVal excludeHolidays As Boolean) As Date
        Return find_date(endDate, days, -1, includeFinish, excludedDays, excludeHolidays)
    End Function

    ' Walks from fromDate by step_days (1 forward, -1 back) and returns the days-th counted day.
    ' fromDate is the first candidate only when include_from is set; days = 0 returns fromDate.
    Private Shared Function find_date(ByVal fromDate As Date, ByVal days As Integer, ByVal step_days As Integer, ByVal include_from As Boolean, ByVal excludedDays As List(Of DayOfWeek), ByVal excludeHolidays As Boolean) As Date
        If days > 0 And excludedDays.Count >= 7 Then
            Throw New ArgumentException("Every day of the week is excluded, so no day can be counted.")
        End If

        Dim found As Integer = 0
        Dim d As Date = fromDate
        If days > 0 And include_from And is_counted(d, excludedDays, excludeHolidays) Then
            found = 1
        End If
        While found < days
            d = d.AddDays(step_days)
            If is_counted(d, excludedDays, excludeHolidays) Then
                found = found + 1
            End If
        End While
        Return d
    End Function

#End Region

    ' A holiday is looked up in its own year's list and the next year's, because an observed
    ' New Year's Day can fall on 31 December.
    Private Shared Function is_counted(ByVal d As Date, ByVal excludedDays As List(Of DayOfWeek), ByVal excludeHolidays As Boolean) As Boolean
        If excludedDays.Contains(d.DayOfWeek) Then
            Return False
        End If
        If excludeHolidays Then
            If Form1.getHolidayList(d.Year).Contains(d) Or Form1.getHolidayList(d.Year + 1).Contains(d) Then
                Return False
            End If
        End If
        Return True
    End Function

End Class
