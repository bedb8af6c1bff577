Imports System.Collections.Generic
Imports System.Linq

Public Class StatTests
    ''' <summary>
    ''' Column counts from 1 and selects which column ColumnLabel reports, so the loop reads every
    ''' label in turn and leaves the last column selected.
    ''' </summary>
    Private Shared Function Labels(ByVal chart As AxMSChart20Lib.AxMSChart) As String()
        Dim result As New List(Of String)
        For k As Integer = 1 To chart.ColumnCount
            chart.Column = k
            result.Add(chart.ColumnLabel)
        Next
        Return result.ToArray()
    End Function

    ''' <summary>
    ''' Four employees, one of whom has left (离职). Each of the seven statistic menus must count only
    ''' the three still working, list every class in a fixed order with its share and count, and
    ''' export the total.
    ''' </summary>
    <Fact>
    Public Sub EachOfTheSevenStatisticsCountsWorkingEmployeesAndExportsThem()
        Ui.Run(Sub()
                   Ui.Sql("insert into Department values('0','研发部');insert into Department values('1','销售部');" &
                          "insert into ePosition values('0','经理');insert into ePosition values('1','职员');insert into Title values('0','工程师')")
                   ' E1 to E3 take the default status 在职. E4 is 离职 and counted nowhere, which is
                   ' why 博士 shows 0 and every share is out of 3: for example, 2 of 3 gives 66.67%.
                   Ui.AddEmployee("E1", "甲", "研发部", more:="Sex='男',Married='已婚',FirstBachelor='本科',Political='党员',thePosition='经理',theTitle='工程师'")
                   Ui.AddEmployee("E2", "乙", "销售部", more:="Sex='女',Married='未婚',FirstBachelor='硕士',Political='团员',thePosition='职员',theTitle='工程师'")
                   ' E3's title 无 is expected as a class of its own with 1 人, although the Title
                   ' table only holds 工程师.
                   Ui.AddEmployee("E3", "丙", "研发部", more:="Sex='女',Married='未婚',FirstBachelor='本科',Political='其他',thePosition='职员',theTitle='无'")
                   Ui.AddEmployee("E4", "丁", "研发部", "离职", more:="Sex='男',Married='已婚',FirstBachelor='博士',Political='党员',thePosition='经理',theTitle='工程师'")
                   Ui.InMainWindow(Sub()
                                       ' The labels each menu's chart must show: fixed classes
                                       ' appear even with 0 人, position also lists 无 with 0, and
                                       ' departments follow the Department table's order.
                                       Dim expected As New Dictionary(Of MenuItem, String()) From {
                                           {formMain.mnuStatSex, {"女性员工(66.67%): 2 人", "男性员工(33.33%): 1 人"}},
                                           {formMain.mnuStatMarried, {"未婚(66.67%): 2 人", "已婚(33.33%): 1 人", "离异(0.00%): 0 人", "丧偶(0.00%): 0 人"}},
                                           {formMain.mnuStatBachelor, {"博士后(0.00%): 0 人", "博士(0.00%): 0 人", "硕士(33.33%): 1 人", "本科(66.67%): 2 人", "大专(0.00%): 0 人",
                                                                       "中专/技校(0.00%): 0 人", "高中(0.00%): 0 人", "初中(0.00%): 0 人", "小学(0.00%): 0 人", "文盲(0.00%): 0 人"}},
                                           {formMain.mnuStatPolitical, {"党员(33.33%): 1 人", "团员(33.33%): 1 人", "民主党派(0.00%): 0 人", "其他(33.33%): 1 人"}},
                                           {formMain.mnuStatDepartment, {"研发部(66.67%): 2 人", "销售部(33.33%): 1 人"}},
                                           {formMain.mnuStatPosition, {"经理(33.33%): 1 人", "职员(66.67%): 2 人", "无(0.00%): 0 人"}},
                                           {formMain.mnuStatTitle, {"工程师(66.67%): 2 人", "无(33.33%): 1 人"}}}
                                       For Each pair In expected
                                           pair.Key.PerformClick()
                                           Ui.Wait()
                                           ' Shown picks the first visible, undisposed chart
                                           ' window, which is why the previous pass disposes its
                                           ' own.
                                           Dim chart As frmStatChart = Ui.Shown(Of frmStatChart)()
                                           Assert.Equal(pair.Value, Labels(chart.MSChart))
                                           ' The export writes a new BookN.txt, and LastBook reads
                                           ' the one with the highest N, so each pass sees its own
                                           ' export.
                                           chart.btnExport.PerformClick()
                                           ' Column 1 names each class and its share, column 2 holds the figures; the total comes last.
                                           Dim book = Ui.LastBook()
                                           Assert.Equal({"员工总数", "3"}, book(book.Length - 1))
                                           ' Disposed so the next pass's Shown finds the new chart
                                           ' window, not this one.
                                           chart.Dispose()
                                       Next
                                   End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' With no age classes set, the default bounds are used without asking for more and are stored;
    ''' changing them to 30,60 regroups the same three employees and saves the new bounds.
    ''' </summary>
    <Fact>
    Public Sub AgeClassesStartFromTheDefaultWhenNoneAreSetAndAreSavedWhenChanged()
        Ui.Run(Sub()
                   ' The birthdays put each age in one class whether it is counted by calendar
                   ' year or to the day: 25 or 24 gives < 30, 32 or 31 gives 30-35, and 61 or 60
                   ' gives >= 60.
                   Ui.AddEmployee("E1", "甲", more:="Birthday='" & New Date(Now.Year - 25, 1, 1).ToShortDateString() & "'")
                   Ui.AddEmployee("E2", "乙", more:="Birthday='" & New Date(Now.Year - 32, 12, 31).ToShortDateString() & "'")
                   Ui.AddEmployee("E3", "丙", more:="Birthday='" & New Date(Now.Year - 61, 6, 1).ToShortDateString() & "'")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuStatAge.PerformClick()
                                       Ui.Wait()
                                       Dim stat As frmAgeStat = Ui.Shown(Of frmAgeStat)()
                                       ' No message asking for two or more classes: the missing
                                       ' setting is filled from the default instead.
                                       Assert.DoesNotContain("请输入两个以上年龄段！", Ui.Messages)
                                       Assert.Equal("30,35,40,45,50,55,60", Ui.Sql("select AgeClass from SystemOption").Rows(0)(0))
                                       Dim ages As String() = Labels(stat.ChartAge)
                                       ' Seven bounds give eight classes, from < 30 through 55-60
                                       ' to >= 60, so index 7 is the last one.
                                       Assert.Equal(8, ages.Length)
                                       Assert.Equal({"< 30 (33.33%) 1 人", "30-35 (33.33%) 1 人", ">= 60 (33.33%) 1 人"}, {ages(0), ages(1), ages(7)})
                                       stat.txtAge.Text = "30,60"
                                       ' The new bounds are saved and the chart is redrawn at
                                       ' once, with E2 now in 30-60.
                                       stat.btnModify.PerformClick()
                                       Assert.Equal("30,60", Ui.Sql("select AgeClass from SystemOption").Rows(0)(0))
                                       Assert.Equal({"< 30 (33.33%) 1 人", "30-60 (33.33%) 1 人", ">= 60 (33.33%) 1 人"}, Labels(stat.ChartAge))
                                       stat.btnExport.PerformClick()
                                       Dim book = Ui.LastBook()
                                       ' The export's first row names the lowest class and its
                                       ' count; the last row holds the total.
                                       Assert.Equal({"年龄< 30", "1"}, book(0))
                                       Assert.Equal({"员工总数", "3"}, book(book.Length - 1))
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub YearsOfServiceStartFromTheDefaultAndAreSavedWhenChanged()
        Ui.Run(Sub()
                   Ui.AddEmployee("E1", "甲", more:="ComeDate='" & New Date(Now.Year, 1, 1).ToShortDateString() & "'")
                   Ui.AddEmployee("E2", "乙", more:="ComeDate='" & New Date(Now.Year - 3, 6, 1).ToShortDateString() & "'")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuStatJoinYears.PerformClick()
                                       Ui.Wait()
                                       Dim stat As frmJoinYears = Ui.Shown(Of frmJoinYears)()
                                       Assert.Equal("1,2,3,4,5", Ui.Sql("select JoinYears from SystemOption").Rows(0)(0))
                                       Dim years As String() = Labels(stat.ChartJoinYears)
                                       ' Five bounds give six classes: < 1, 1-2, 2-3, 3-4, 4-5 and
                                       ' >= 5. E1 is expected in the first and E2 at index 3.
                                       Assert.Equal(6, years.Length)
                                       Assert.Equal({"< 1 (50.00%) 1 人", "3-4 (50.00%) 1 人"}, {years(0), years(3)})
                                       stat.txtJoinYears.Text = "2,4"
                                       stat.btnModify.PerformClick()
                                       ' With bounds 2,4 the classes are < 2, 2-4 and >= 4, and
                                       ' the last one is empty.
                                       Assert.Equal({"< 2 (50.00%) 1 人", "2-4 (50.00%) 1 人", ">= 4 (0.00%) 0 人"}, Labels(stat.ChartJoinYears))
                                       Assert.Equal("2,4", Ui.Sql("select JoinYears from SystemOption").Rows(0)(0))
                                       stat.btnExport.PerformClick()
                                       ' Only the first two cells of the export's first row are
                                       ' compared.
                                       Assert.Equal({"工龄< 2年", "1"}, Ui.LastBook()(0).Take(2).ToArray())
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub AStatisticWhoseQueryFailsSaysSoAndShowsZero()
        Ui.Run(Sub()
                   Ui.Sql("alter table Employee rename to Gone")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuStatSex.PerformClick()
                                       Ui.Wait()
                                       ' Every class of the sex chart shows 0 人.
                                       Assert.All(Labels(Ui.Shown(Of frmStatChart)().MSChart), Sub(label) Assert.EndsWith(": 0 人", label))
                                       formMain.mnuStatAge.PerformClick()
                                       Ui.Wait()
                                       Assert.NotNull(Ui.Shown(Of frmAgeStat)())
                                       ' At least three messages have been shown by now, and each
                                       ' one names the Employee table.
                                       Assert.True(Ui.Messages.Count >= 3)
                                       Assert.All(Ui.Messages, Sub(m) Assert.Contains("Employee", m))
                                   End Sub)
               End Sub)
    End Sub
End Class
