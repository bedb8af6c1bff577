Imports System.Collections.Generic
Imports System.Linq

Public Class MainWindowTests
    ''' <summary>
    ''' Returns the 员工编号 column of the DataTable bound to the main grid, in row order. CType throws
    ''' if the DataSource is not a DataTable.
    ''' </summary>
    Private Shared Function Numbers() As String()
        Return CType(formMain.DataGridEmployee.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("员工编号"))).ToArray()
    End Function

    <Fact>
    Public Sub GridListsWorkingEmployeesAndADepartmentNodeFiltersThem()
        Ui.Run(Sub()
                   Ui.Sql("insert into Department values('0','研发部');insert into Department values('1','销售部')")
                   ' The key returned for the first employee is kept to compare with currentList
                   ' once a department node filters the grid.
                   Dim keyOne As Integer = Ui.AddEmployee("E001", "张三", "研发部")
                   Ui.AddEmployee("E002", "李四", "销售部")
                   ' The third employee is given the status 离职 and is expected to be left off a
                   ' grid that lists working employees only.
                   Ui.AddEmployee("E003", "王五", "研发部", "离职")
                   Ui.InMainWindow(Sub()
                                       Assert.Equal({"E001", "E002"}, Numbers())
                                       ' Node 0 is the root; its children are expected to be the
                                       ' departments in the order their Department rows were
                                       ' inserted.
                                       Dim root As TreeNode = formMain.TreeViewDepartment.Nodes(0)
                                       Assert.Equal({"研发部", "销售部"}, root.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
                                       ' Selecting a node is expected to filter the grid and also
                                       ' reset currentList to the listed keys. Choosing the root
                                       ' again brings the count back to both working employees.
                                       formMain.TreeViewDepartment.SelectedNode = root.Nodes(0)
                                       Assert.Equal({"E001"}, Numbers())
                                       Assert.Equal(1, currentList.Count)
                                       Assert.Equal(keyOne, currentList.iEmployeeKeyIndex(0))
                                       formMain.TreeViewDepartment.SelectedNode = root
                                       Assert.Equal(2, currentList.Count)
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheChosenEmployeeOnlyWhenConfirmedAndTheGridTakesAClickAfterIt()
        Ui.Run(Sub()
                   Ui.AddEmployee("E001", "张三")
                   Ui.AddEmployee("E002", "李四")
                   Ui.InMainWindow(Sub()
                                       ' The last row, chosen as a click on its row header does.
                                       formMain.DataGridEmployee.CurrentRowIndex = 1
                                       formMain.DataGridEmployee.Select(1)
                                       ' With No queued, the delete must leave both rows; the same
                                       ' click with Yes then removes only the chosen E002.
                                       Ui.Answers.Enqueue(DialogResult.No)
                                       formMain.mnuEmployeeDelete.PerformClick()
                                       Assert.Equal(2, Ui.Sql("select * from Employee").Rows.Count)
                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                       formMain.mnuEmployeeDelete.PerformClick()
                                       Assert.Equal("E001", Ui.Sql("select eNumber from Employee").Rows.Cast(Of DataRow)().Single()(0))
                                       ' Numbers reads the grid's bound table, so E002 has gone
                                       ' from what the grid shows as well as from the database.
                                       Assert.Equal({"E001"}, Numbers())
                                       ' The grid still takes a click on a cell.
                                       Ui.ClickCell(formMain.DataGridEmployee, 0, 1)
                                       ' The click on the only remaining row is expected to open
                                       ' E001, so the grid and the key list behind a click still
                                       ' agree after the delete.
                                       Assert.Equal("E001", formEmployee.txtNumber.Text)
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub BrowseLoadsTheClickedEmployeeAndNextAndPreviousMoveThroughTheList()
        Ui.Run(Sub()
                   Ui.AddEmployee("E001", "张三")
                   Ui.AddEmployee("E002", "李四")
                   Ui.AddEmployee("E003", "王五")
                   Ui.InMainWindow(Sub()
                                       ' Row 1 is the middle of three employees, so the navigation
                                       ' buttons can be checked moving both ways and stopping at
                                       ' each end.
                                       Ui.ClickCell(formMain.DataGridEmployee, 1, 1)
                                       Ui.Wait()
                                       Assert.True(formEmployee.Visible)
                                       Assert.Equal("李四", formEmployee.txtName.Text)
                                       formEmployee.btnNext.PerformClick()
                                       Assert.Equal("E003", formEmployee.txtNumber.Text)
                                       ' A second Next on the last employee is expected to stay on
                                       ' E003 rather than wrap to the first or fail.
                                       formEmployee.btnNext.PerformClick()
                                       Assert.Equal("E003", formEmployee.txtNumber.Text)
                                       formEmployee.btnFirst.PerformClick()
                                       ' Previous from the first employee is expected to stay on
                                       ' E001, the same stop at the other end.
                                       formEmployee.btnPrevious.PerformClick()
                                       Assert.Equal("E001", formEmployee.txtNumber.Text)
                                       formEmployee.btnLast.PerformClick()
                                       ' Last then Previous lands one step in from the end, back
                                       ' on the middle employee.
                                       formEmployee.btnPrevious.PerformClick()
                                       Assert.Equal("李四", formEmployee.txtName.Text)
                                   End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' Opens the second employee, then clicks the first while the window is still open, expecting
    ''' the first to be shown. A save must then leave both names as stored. A following add must
    ''' start with an empty number, so the loaded employee does not carry into add mode.
    ''' </summary>
    <Fact>
    Public Sub ChoosingAnotherEmployeeWhileTheWindowIsOpenShowsThatOneAndASaveKeepsTheFirst()
        Ui.Run(Sub()
                   Ui.AddEmployee("E101", "张三")
                   Ui.AddEmployee("E102", "李四")
                   Ui.InMainWindow(Sub()
                                       Ui.ClickCell(formMain.DataGridEmployee, 1, 1)
                                       Ui.Wait()
                                       Ui.ClickCell(formMain.DataGridEmployee, 0, 1)
                                       Ui.Wait()
                                       Assert.Equal("E101", formEmployee.txtNumber.Text)
                                       formEmployee.btnSave.PerformClick()
                                       ' Both names unchanged means the save wrote E101's own
                                       ' values back and did not overwrite E102, the one opened
                                       ' first.
                                       Assert.Equal({"张三", "李四"}, Ui.Sql("select pName from Employee order by eNumber").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
                                       formMain.mnuEmployeeAdd.PerformClick()
                                       Ui.Wait()
                                       Assert.Equal("", formEmployee.txtNumber.Text)
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheMenuOpensEveryWindow()
        Ui.Run(Sub()
                   Ui.InMainWindow(Sub()
                                       Dim opened As New List(Of String)
                                       Dim items As MenuItem() = {formMain.mnuEmployeeAdd, formMain.mnuExportExcel, formMain.mnuRewardsPunishment, formMain.mnuTraining,
                                           formMain.mnuDemission, formMain.mnuTransfer, formMain.mnuQueryBirthday, formMain.mnuQueryContract, formMain.mnuQueryJoinDate,
                                           formMain.mnuStatSex, formMain.mnuStatAge, formMain.mnuStatJoinYears, formMain.mnuDepartment, formMain.mnuPosition,
                                           formMain.mnuTitle, formMain.mnuUser, formMain.mnuRegister}
                                       ' The expected names below follow this array one for one.
                                       ' Each item must open exactly one visible form other than
                                       ' formMain; an item that opened none or two would shift
                                       ' every later name.
                                       For Each item As MenuItem In items
                                           ' Records the window the item opened and closes it, inside its modal loop if it has one.
                                           Ui.When(Function() True, Sub()
                                                                        ' ToList copies OpenForms first, because disposing a
                                                                        ' form removes it from that collection while it is
                                                                        ' being walked.
                                                                        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                                            ' Only shown forms are recorded, so a form that
                                                                            ' exists but is hidden does not add a name.
                                                                            If f IsNot formMain AndAlso f.Visible Then
                                                                                opened.Add(f.GetType().Name)
                                                                                f.Dispose()
                                                                            End If
                                                                        Next
                                                                    End Sub)
                                           ' The click may block inside ShowDialog for a modal
                                           ' window, which is why the closing step is handed over
                                           ' before it.
                                           item.PerformClick()
                                           Ui.Wait()
                                       Next
                                       Assert.Equal({"frmEmployee", "frmEmployeeExportExcel", "frmRewardsPunishmentList", "frmTrainingList", "frmDemissionList",
                                           "frmEmployeeTransferList", "frmQueryBirthday", "frmQueryContract", "frmQueryJoinDate", "frmStatChart", "frmAgeStat",
                                           "frmJoinYears", "frmDepartment", "frmPosition", "frmTitle", "frmUser", "frmSoftwareRegister"}, opened.ToArray())
                                       ' A window that was closed is made anew when its item is chosen again.
                                       formMain.mnuRewardsPunishment.PerformClick()
                                       Assert.True(formRewardsPunishmentList.Visible)
                                   End Sub)
               End Sub)
    End Sub
End Class
