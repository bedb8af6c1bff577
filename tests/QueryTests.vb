Imports System.Collections.Generic

Public Class QueryTests
    Private Shared Function Listed() As String()
        Return Ui.Column(formMain.DataGridEmployee, "员工编号")
    End Function

    Private Shared Function Text(ByVal d As Date) As String
        Return d.ToShortDateString()
    End Function

    ''' <summary>
    ''' Three birthdays are placed around today: A on today's month and day, B in this month but not
    ''' today, and C in next month. The three radio choices are then run in turn, and the test
    ''' expects A for today, A and B for this month, and C alone for next month.
    ''' </summary>
    <Fact>
    Public Sub BirthdaysTodayThisMonthAndNextMonth()
        Ui.Run(Sub()
                   ' Today is read once, so the seeded dates and the expected results all rest on
                   ' the same day, even if the run crosses midnight.
                   Dim today As Date = Now.Date
                   Dim nextMonth As Date = today.AddMonths(1)
                   ' A shares today's month and day and differs only in year, so the "today" query
                   ' must compare month and day, not the whole date.
                   Ui.AddEmployee("A", "甲", more:="Birthday='" & Text(New Date(1990, today.Month, today.Day)) & "'")
                   ' B keeps today's month but never today's day: on the 1st it takes the 2nd, and
                   ' on any other day it takes the 1st. For example, on 15 March B is born on 1
                   ' March, so B is in this month but not today.
                   Ui.AddEmployee("B", "乙", more:="Birthday='" & Text(New Date(1991, today.Month, If(today.Day = 1, 2, 1))) & "'")
                   ' The 5th lies between the 1st and the 31st as numbers, though not as text.
                   Ui.AddEmployee("C", "丙", more:="Birthday='" & Text(New Date(1992, nextMonth.Month, 5)) & "'")
                   Ui.InMainWindow(Sub()
                                       Dim results As New List(Of String())
                                       ' The order of this array fixes the indexes in results: 0
                                       ' is today, 1 is this month and 2 is next month.
                                       For Each choice As String In {"RadioToday", "RadioThisMonth", "RadioNextMonth"}
                                           Dim radio As String = choice
                                           Ui.InDialog(Of frmQueryBirthday)(Sub(q)
                                                                                ' Controls.Find with True also searches nested
                                                                                ' containers, so the radio is found inside a group
                                                                                ' box too. Indexing (0) throws if no control has
                                                                                ' that name.
                                                                                CType(q.Controls.Find(radio, True)(0), RadioButton).Checked = True
                                                                                q.btnQuery.PerformClick()
                                                                            End Sub)
                                           ' The dialog code above is set up before this menu
                                           ' click, which opens frmQueryBirthday.
                                           formMain.mnuQueryBirthday.PerformClick()
                                           Ui.Wait()
                                           ' The grid is read after each query, so each entry in
                                           ' results holds what that choice alone left in the
                                           ' grid.
                                           results.Add(Listed())
                                       Next
                                       ' Only A matches today's month and day, because B and C
                                       ' differ in day or month.
                                       Assert.Equal({"A"}, results(0))
                                       ' B's day is always other than today's, so only the month
                                       ' query picks up both A and B.
                                       Assert.Equal({"A", "B"}, results(1))
                                       Assert.Equal({"C"}, results(2))
                                       ' A date that cannot be read is said, and the grid keeps the last query.
                                       Dim last As String = strDataGridQuery
                                       Ui.InDialog(Of frmQueryBirthday)(Sub(q)
                                                                            ' "abc" cannot be read as a date. The assertion
                                                                            ' expects the dialog to stay open after btnQuery, so
                                                                            ' the test closes it itself.
                                                                            q.txtStartDate.Text = "abc"
                                                                            q.btnQuery.PerformClick()
                                                                            Assert.True(q.Visible)
                                                                            q.Close()
                                                                        End Sub)
                                       formMain.mnuQueryBirthday.PerformClick()
                                       Ui.Wait()
                                       ' The three earlier queries must add no message, so exactly
                                       ' one is expected, the one for the unreadable date.
                                       Assert.Equal(1, Ui.Messages.Count)
                                       Assert.Equal(last, strDataGridQuery)
                                   End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' A's contract ends today, B's later this month but not today, and C's next month. D and E
    ''' have only start dates, one inside 2026 and one on the last day of 2025, to test the
    ''' start-date range.
    ''' </summary>
    <Fact>
    Public Sub ContractsDueTodayThisMonthNextMonthAndStartingBetweenTwoDates()
        Ui.Run(Sub()
                   Dim today As Date = Now.Date
                   Ui.AddEmployee("A", "甲", more:="ContractEndDate='" & Text(today) & "'")
                   ' B is placed like B in the birthday test: the 2nd when today is the 1st,
                   ' otherwise the 1st. It is always in this month but never today.
                   Ui.AddEmployee("B", "乙", more:="ContractEndDate='" & Text(New Date(today.Year, today.Month, If(today.Day = 1, 2, 1))) & "'")
                   ' AddMonths clamps the day to the end of next month, so 31 January gives the
                   ' last day of February. C therefore always ends next month.
                   Ui.AddEmployee("C", "丙", more:="ContractEndDate='" & Text(today.AddMonths(1)) & "'")
                   Ui.AddEmployee("D", "丁", more:="ContractStartDate='2026/3/5'")
                   ' E's start date is one day before the range chosen below, so it checks that
                   ' the lower bound excludes earlier dates.
                   Ui.AddEmployee("E", "戊", more:="ContractStartDate='2025/12/31'")
                   Ui.InMainWindow(Sub()
                                       Dim results As New List(Of String())
                                       For Each choice As String In {"RadioToday", "RadioThisMonth", "RadioNextMonth", "RadioContractStartDate"}
                                           Dim radio As String = choice
                                           Ui.InDialog(Of frmQueryContract)(Sub(q)
                                                                                CType(q.Controls.Find(radio, True)(0), RadioButton).Checked = True
                                                                                ' Only the start-date choice sets the two pickers.
                                                                                ' The range covers all of 2026.
                                                                                If radio = "RadioContractStartDate" Then
                                                                                    q.DatePickerStart.Value = New Date(2026, 1, 1)
                                                                                    q.DatePickerEnd.Value = New Date(2026, 12, 31)
                                                                                End If
                                                                                q.btnQuery.PerformClick()
                                                                            End Sub)
                                           formMain.mnuQueryContract.PerformClick()
                                           Ui.Wait()
                                           ' The main window is checked for being enabled after
                                           ' each query, so the dialog must not leave it blocked.
                                           Assert.True(formMain.Enabled)
                                           results.Add(Listed())
                                       Next
                                       ' D and E have no ContractEndDate, so none of the three
                                       ' end-date queries may list them.
                                       Assert.Equal({"A"}, results(0))
                                       Assert.Equal({"A", "B"}, results(1))
                                       Assert.Equal({"C"}, results(2))
                                       ' Only D starts inside 2026. E, on 2025/12/31, falls just
                                       ' before the range.
                                       Assert.Equal({"D"}, results(3))
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub JoinDateBetweenTwoDates()
        Ui.Run(Sub()
                   ' A joins inside the range, B one day before it and C on its last day, so the
                   ' result shows both bounds.
                   Ui.AddEmployee("A", "甲", more:="ComeDate='2026/3/5'")
                   Ui.AddEmployee("B", "乙", more:="ComeDate='2025/12/31'")
                   Ui.AddEmployee("C", "丙", more:="ComeDate='2026/12/31'")
                   Ui.InMainWindow(Sub()
                                       Ui.InDialog(Of frmQueryJoinDate)(Sub(q)
                                                                            q.DatePickerStart.Value = New Date(2026, 1, 1)
                                                                            q.DatePickerEnd.Value = New Date(2026, 12, 31)
                                                                            q.btnQuery.PerformClick()
                                                                        End Sub)
                                       formMain.mnuQueryJoinDate.PerformClick()
                                       Ui.Wait()
                                       ' C on 2026/12/31 equals DatePickerEnd, so the end date
                                       ' must count as included. B on 2025/12/31 must not.
                                       Assert.Equal({"A", "C"}, Listed())
                                   End Sub)
               End Sub)
    End Sub
End Class
