Imports System.Linq
Imports System.Collections.Generic

Public Class SettingsTests
    ''' <summary>
    ''' Reads one column of every row in the table as text; there is no order by, so callers compare
    ''' against the order in which the database returns the rows.
    ''' </summary>
    Private Shared Function Names(ByVal table As String, ByVal column As String) As String()
        Return Ui.Sql("select " & column & " from " & table).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray()
    End Function

    ''' <summary>
    ''' Works one department window through two queued steps: the first adds two names and renames
    ''' the first entry, and the second moves and deletes entries and exits; the checks that follow
    ''' compare the table, the employee row, the tree and the grid.
    ''' </summary>
    <Fact>
    Public Sub DepartmentsAreAddedRenamedMovedAndDeletedAndTheTreeFollows()
        Ui.Run(Sub()
                   ' The indexes used below rely on the window listing these two as 研发部, 销售部 in
                   ' this order.
                   Ui.Sql("insert into Department values('0','研发部');insert into Department values('1','销售部')")
                   ' E1 sits in 研发部, the entry renamed below, so the checks on the employee table
                   ' and grid show whether a rename reaches employees.
                   Ui.AddEmployee("E1", "甲", "研发部")
                   Ui.InMainWindow(Sub()
                                       ' Queued before the menu click at the end, because the
                                       ' click shows the window and steps only run from the timer
                                       ' while it is open. Both steps wait for a shown
                                       ' frmDepartment, and the second is only looked at once the
                                       ' first has been taken, so it works on the same still-open
                                       ' window.
                                       Ui.InDialog(Of frmDepartment)(Sub(d)
                                                                         d.txtDepartment.Text = "财务部"
                                                                         d.btnAdd.PerformClick()
                                                                         d.txtDepartment.Text = "销售部"
                                                                         ' Adding a name already listed must leave the list
                                                                         ' unchanged for the indexes below to hold; any
                                                                         ' message box it raises gets OK, since no answer is
                                                                         ' queued yet.
                                                                         d.btnAdd.PerformClick()
                                                                         ' Index 0 is 研发部, which becomes 技术部 through the
                                                                         ' answers queued next.
                                                                         d.lstDepartment.SelectedIndex = 0
                                                                         d.txtDepartment.Text = "技术部"
                                                                         ' Message boxes take queued answers in order, one
                                                                         ' per box: these two Yes answers go to the next two
                                                                         ' boxes btnModify raises, and any further box gets
                                                                         ' OK.
                                                                         Ui.Answers.Enqueue(DialogResult.Yes)
                                                                         Ui.Answers.Enqueue(DialogResult.Yes)
                                                                         d.btnModify.PerformClick()
                                                                     End Sub)
                                       Ui.InDialog(Of frmDepartment)(Sub(d)
                                                                         ' The list is now 技术部, 销售部, 财务部, so index 2 is the
                                                                         ' entry added in the first step.
                                                                         d.lstDepartment.SelectedIndex = 2
                                                                         d.btnUp.PerformClick()
                                                                         ' The entry moves one place up and stays selected.
                                                                         Assert.Equal({"技术部", "财务部", "销售部"}, d.lstDepartment.Items.Cast(Of String)().ToArray())
                                                                         Assert.Equal(1, d.lstDepartment.SelectedIndex)
                                                                         ' Index 2 now holds 销售部, which the delete removes
                                                                         ' after the Yes answer; btnExit then closes the
                                                                         ' window and lets the menu click return.
                                                                         d.lstDepartment.SelectedIndex = 2
                                                                         Ui.Answers.Enqueue(DialogResult.Yes)
                                                                         d.btnDelete.PerformClick()
                                                                         d.btnExit.PerformClick()
                                                                     End Sub)
                                       ' Shows the department window; both queued steps run while
                                       ' it is open.
                                       formMain.mnuDepartment.PerformClick()
                                       ' Lets pending messages be handled before the checks read
                                       ' the tree and the grid.
                                       Ui.Wait()
                                       ' The table keeps the list's order after the move and no
                                       ' longer has the deleted 销售部.
                                       Assert.Equal({"技术部", "财务部"}, Names("Department", "DepartmentName"))
                                       ' The rename is carried to the employee row as well.
                                       Assert.Equal("技术部", Ui.Sql("select Department from Employee").Rows(0)(0))
                                       ' Node 0 is taken as the root whose children are the
                                       ' departments, in list order.
                                       Assert.Equal({"技术部", "财务部"}, formMain.TreeViewDepartment.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
                                       ' The employee grid shows the new name in its 部门 column.
                                       Assert.Equal({"技术部"}, Ui.Column(formMain.DataGridEmployee, "部门"))
                                   End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' Renames a position and a title that E1 holds, adds and reorders entries, and checks after
    ''' each window's exit that the tables, E1's row and the grid follow.
    ''' </summary>
    <Fact>
    Public Sub PositionsAndTitlesAreRenamedWithTheirEmployeesMovedAndSavedOnExit()
        Ui.Run(Sub()
                   ' One position and one title, both given to E1 through the update that
                   ' AddEmployee makes from more.
                   Ui.Sql("insert into ePosition values('0','经理');insert into Title values('0','工程师')")
                   Ui.AddEmployee("E1", "甲", more:="thePosition='经理',theTitle='工程师'")
                   Ui.InMainWindow(Sub()
                                       Ui.InDialog(Of frmPosition)(Sub(p)
                                                                       ' Index 0 is 经理; the two Yes answers go to the two
                                                                       ' message boxes the rename raises.
                                                                       p.lstPosition.SelectedIndex = 0
                                                                       p.txtPosition.Text = "总经理"
                                                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                                                       p.btnModify.PerformClick()
                                                                       p.txtPosition.Text = "职员"
                                                                       p.btnAdd.PerformClick()
                                                                       ' The add puts 职员 after 总经理. The expected table
                                                                       ' order 职员, 总经理 means btnDown moves 总经理, which stays
                                                                       ' selected after the add, below the new entry.
                                                                       p.btnDown.PerformClick()
                                                                       p.btnExit.PerformClick()
                                                                   End Sub)
                                       ' Shows the position window, whose queued step then runs;
                                       ' the title step is only queued after this click returns,
                                       ' so it cannot act on the position window.
                                       formMain.mnuPosition.PerformClick()
                                       Ui.Wait()
                                       ' After the rename and the add, the title list is 高级工程师,
                                       ' 助理工程师; index 1 then moves up to first place and stays
                                       ' selected.
                                       Ui.InDialog(Of frmTitle)(Sub(t)
                                                                    t.lstTitle.SelectedIndex = 0
                                                                    t.txtTitle.Text = "高级工程师"
                                                                    Ui.Answers.Enqueue(DialogResult.Yes)
                                                                    Ui.Answers.Enqueue(DialogResult.Yes)
                                                                    t.btnModify.PerformClick()
                                                                    t.txtTitle.Text = "助理工程师"
                                                                    t.btnAdd.PerformClick()
                                                                    t.lstTitle.SelectedIndex = 1
                                                                    t.btnUp.PerformClick()
                                                                    Assert.Equal({"助理工程师", "高级工程师"}, t.lstTitle.Items.Cast(Of String)().ToArray())
                                                                    Assert.Equal(0, t.lstTitle.SelectedIndex)
                                                                    t.btnExit.PerformClick()
                                                                End Sub)
                                       formMain.mnuTitle.PerformClick()
                                       Ui.Wait()
                                       ' Both tables keep their lists' final order.
                                       Assert.Equal({"职员", "总经理"}, Names("ePosition", "PositionName"))
                                       Assert.Equal({"助理工程师", "高级工程师"}, Names("Title", "TitleName"))
                                       ' E1's position and title both follow the renames.
                                       Assert.Equal({"总经理", "高级工程师"}, Ui.Sql("select thePosition,theTitle from Employee").Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
                                       ' The grid's 职位 column shows the renamed position.
                                       Assert.Equal({"总经理"}, Ui.Column(formMain.DataGridEmployee, "职位"))
                                   End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks three things in turn: a rename is written before the window exits, an exit whose save
    ''' is refused keeps the window open and the tables as they were, and a list that cannot be read
    ''' closes its window.
    ''' </summary>
    <Fact>
    Public Sub ARenameReachesTheTableAtOnceAFailedSaveKeepsTheTablesAndAnUnreadListClosesItsWindow()
        Ui.Run(Sub()
                   Ui.Sql("insert into Department values('0','研发部');insert into ePosition values('0','经理');insert into Title values('0','工程师')")
                   Ui.AddEmployee("E1", "甲", "研发部")
                   ' Filled by the dialog steps and read once all three windows have been worked.
                   Dim stillShown As New List(Of Boolean)
                   Ui.InMainWindow(Sub()
                                       Ui.InDialog(Of frmDepartment)(Sub(d)
                                                                         d.lstDepartment.SelectedIndex = 0
                                                                         d.txtDepartment.Text = "技术部"
                                                                         Ui.Answers.Enqueue(DialogResult.Yes)
                                                                         Ui.Answers.Enqueue(DialogResult.Yes)
                                                                         d.btnModify.PerformClick()
                                                                         ' Closed without btnExit, so the checks below show
                                                                         ' that btnModify itself wrote the rename.
                                                                         d.Close()
                                                                     End Sub)
                                       formMain.mnuDepartment.PerformClick()
                                       Ui.Wait()
                                       Assert.Equal({"技术部"}, Names("Department", "DepartmentName"))
                                       Assert.Equal("技术部", Ui.Sql("select Department from Employee").Rows(0)(0))

                                       ' From here on, a trigger aborts every insert on these
                                       ' tables with the text refused, so saving on exit fails in
                                       ' all three windows.
                                       Ui.Refuse("Department", "insert")
                                       Ui.Refuse("ePosition", "insert")
                                       Ui.Refuse("Title", "insert")
                                       Ui.InDialog(Of frmDepartment)(Sub(d)
                                                                         d.btnExit.PerformClick()
                                                                         ' Recorded right after btnExit: a visible window
                                                                         ' shows that the failed save kept it open. Close
                                                                         ' then ends its loop so the next menu click can run.
                                                                         stillShown.Add(d.Visible)
                                                                         d.Close()
                                                                     End Sub)
                                       formMain.mnuDepartment.PerformClick()
                                       Ui.InDialog(Of frmPosition)(Sub(p)
                                                                       p.btnExit.PerformClick()
                                                                       stillShown.Add(p.Visible)
                                                                       p.Close()
                                                                   End Sub)
                                       formMain.mnuPosition.PerformClick()
                                       Ui.InDialog(Of frmTitle)(Sub(t)
                                                                    t.btnExit.PerformClick()
                                                                    stillShown.Add(t.Visible)
                                                                    t.Close()
                                                                End Sub)
                                       formMain.mnuTitle.PerformClick()
                                       Ui.Wait()
                                       ' One entry per window, in the order they were worked.
                                       Assert.Equal({True, True, True}, stillShown.ToArray())
                                       ' Each refused save shows one message carrying the
                                       ' database's text.
                                       Assert.Equal(3, Ui.Messages.Where(Function(m) m.Contains("refused")).Count())
                                       ' The rows present before the refused saves are all still
                                       ' there.
                                       Assert.Equal({"技术部"}, Names("Department", "DepartmentName"))
                                       Assert.Equal({"经理"}, Names("ePosition", "PositionName"))
                                       Assert.Equal({"工程师"}, Names("Title", "TitleName"))

                                       ' With ePosition gone, the position window cannot read its
                                       ' list.
                                       Ui.Sql("alter table ePosition rename to Gone")
                                       formMain.mnuPosition.PerformClick()
                                       ' The last message names the table that could not be read.
                                       Assert.Contains("ePosition", Ui.Messages.Last())
                                       ' No step is queued for this window, so the test only gets
                                       ' here once the click returns, and no frmPosition is left
                                       ' shown.
                                       Assert.Null(Ui.Shown(Of frmPosition)())
                                   End Sub)
               End Sub)
    End Sub
End Class
