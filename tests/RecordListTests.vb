Imports System.Linq

''' <summary>
''' Each test opens one list window from the main menu and takes its records through add, edit,
''' query, Excel export and delete. After each change it checks the database table as well as the
''' grid.
''' </summary>
Public Class RecordListTests
    <Fact>
    Public Sub RewardsAreAddedEditedQueriedExportedAndDeleted()
        Ui.Run(Sub()
                   Ui.AddEmployee("E001", "张三")
                   ' E002 exists only as a reward row inserted straight into the table, so the
                   ' list starts with one record and has two after the add.
                   Ui.Sql("insert into RewardsPunishment(EmployeeNumber,pName,RewardsDate,WhyRewards,HowRewards,Other) values('E002','李四','2024/1/2','迟到','警告','')")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuRewardsPunishment.PerformClick()
                                       ' The list form opened by the menu is held in list for the
                                       ' rest of the test.
                                       Dim list As frmRewardsPunishmentList = formRewardsPunishmentList
                                       Ui.Wait()
                                       list.btnAdd.PerformClick()
                                       Ui.Wait()
                                       Ui.Wait()
                                       Dim dialog As frmRewardsPunishment = Ui.Shown(Of frmRewardsPunishment)()
                                       ' Choosing E001 in the number combo is expected to fill the
                                       ' name combo with the name stored for E001.
                                       dialog.cboEmployeeNumber.SelectedItem = "E001"
                                       Assert.Equal("张三", dialog.cboEmployeeName.Text)
                                       dialog.txtDate.Value = New Date(2024, 5, 1)
                                       dialog.txtReason.Text = "全勤"
                                       dialog.txtHow.Text = "奖金"
                                       ' Yes is queued before btnSave so the save's question gets
                                       ' an answer. With Yes, the dialog stays open, emptied, for
                                       ' another entry.
                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                       dialog.btnSave.PerformClick()
                                       Ui.Wait()
                                       ' Continued, the emptied dialog shows today's date, the date it would save.
                                       Assert.Equal(Now.Date, dialog.txtDate.Value.Date)
                                       Assert.True(Ui.ShowsItsState(dialog.txtDate))
                                       dialog.btnExit.PerformClick()
                                       ' The grid lists 迟到 (2024/1/2) before 全勤 (2024/5/1),
                                       ' matching the order of their dates.
                                       Assert.Equal({"迟到", "全勤"}, Ui.Column(list.DataGridRewards, "奖惩事由"))

                                       ' This edit dialog is opened by the cell click below on row
                                       ' 1, the E001 record. Only txtHow changes, and the stored
                                       ' date must come back as 2024/5/1.
                                       Ui.InDialog(Of frmRewardsPunishment)(Sub(edit)
                                                                                Assert.Equal(New Date(2024, 5, 1), edit.txtDate.Value.Date)
                                                                                edit.txtHow.Text = "表扬"
                                                                                edit.btnSave.PerformClick()
                                                                            End Sub)
                                       Ui.ClickCell(list.DataGridRewards, 1, 1)
                                       Ui.Wait()
                                       ' The windows take input again once the dialog closed itself.
                                       Assert.True(list.Enabled And formMain.Enabled)
                                       ' The database is read directly to show the edit updated
                                       ' the existing E001 row.
                                       Assert.Equal("表扬", Ui.Sql("select HowRewards from RewardsPunishment where EmployeeNumber='E001'").Rows(0)(0))

                                       ' Querying 员工编号 for E001 must leave only that record.
                                       ' btnAll then brings back both rows.
                                       Ui.Query(list.cboQueryField, list.cboQueryFieldValue, list.btnQuery, "员工编号", "E001")
                                       Assert.Equal({"E001"}, Ui.Column(list.DataGridRewards, "员工编号"))
                                       list.btnAll.PerformClick()
                                       Assert.Equal(2, Ui.Column(list.DataGridRewards, "员工编号").Length)
                                       list.btnExport.PerformClick()
                                       Dim book = Ui.LastBook()
                                       Assert.Equal({"奖惩日期", "员工编号", "员工姓名", "奖惩事由", "奖惩方式", "备注"}, book(0))
                                       ' Row 0 is the header and row 2 is the E001 record, in the
                                       ' same order as the grid. The date is written as 2024/5/1,
                                       ' and the empty Other field is exported as a single space.
                                       Assert.Equal({"2024/5/1", "E001", "张三", "全勤", "表扬", " "}, book(2))

                                       ' Row 1 is the E001 record, so after the confirmed delete
                                       ' only E002 stays in the table.
                                       list.DataGridRewards.Select(1)
                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                       list.btnDelete.PerformClick()
                                       Assert.Equal({"E002"}, Ui.Sql("select EmployeeNumber from RewardsPunishment").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
                                       ' After the last row was deleted, the grid still takes a click on a cell.
                                       Ui.InDialog(Of frmRewardsPunishment)(Sub(edit) edit.btnExit.PerformClick())
                                       ' One row is left, so row 0 is the only cell to click. The
                                       ' dialog it opens is closed at once by the code set up
                                       ' above.
                                       Ui.ClickCell(list.DataGridRewards, 0, 1)
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub LeavingIsAddedAndSetsTheEmployeeLeftThenEditedQueriedExportedAndDeleted()
        Ui.Run(Sub()
                   Ui.AddEmployee("E001", "张三")
                   Ui.AddEmployee("E002", "李四")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuDemission.PerformClick()
                                       Dim list As frmDemissionList = formDemissionList
                                       Ui.Wait()
                                       ' The leave dialog is set up before list.btnAdd opens it,
                                       ' and records E001 leaving for 辞职 on 2025/6/30.
                                       Ui.InDialog(Of frmDemission)(Sub(dialog)
                                                                        dialog.cboEmployeeNumber.SelectedItem = "E001"
                                                                        dialog.cboEmployeeName.Text = "张三"
                                                                        dialog.txtDemissionDate.Value = New Date(2025, 6, 30)
                                                                        dialog.cboDemissionReason.Text = "辞职"
                                                                        dialog.btnSave.PerformClick()
                                                                    End Sub)
                                       list.btnAdd.PerformClick()
                                       Ui.Wait()
                                       ' The windows take input again once the dialog closed itself.
                                       Assert.True(list.Enabled And formMain.Enabled)
                                       ' Saving a leave record must also set the employee's Status
                                       ' to 离职 in Employee.
                                       Assert.Equal("离职", Ui.Sql("select Status from Employee where eNumber='E001'").Rows(0)(0))
                                       Assert.Equal({"2025/6/30"}, Ui.Column(list.DataGridDemission, "离职日期"))

                                       Ui.InDialog(Of frmDemission)(Sub(edit)
                                                                        Assert.Equal(New Date(2025, 6, 30), edit.txtDemissionDate.Value.Date)
                                                                        edit.cboDemissionReason.Text = "退休"
                                                                        edit.btnSave.PerformClick()
                                                                    End Sub)
                                       ' Row 0 is the only leave record. Clicking it opens the
                                       ' edit set up above, which changes the reason to 退休.
                                       Ui.ClickCell(list.DataGridDemission, 0, 1)
                                       Ui.Wait()
                                       Assert.Equal("退休", Ui.Sql("select DemissionReason from Demission").Rows(0)(0))

                                       Ui.Query(list.cboQueryField, list.cboQueryFieldValue, list.btnQuery, "离职类型", "辞职")
                                       ' After the edit no record has reason 辞职, so the query must
                                       ' leave the grid empty.
                                       Assert.Empty(Ui.Column(list.DataGridDemission, "员工编号"))
                                       list.btnAll.PerformClick()
                                       list.btnExport.PerformClick()
                                       ' Row 1 is the first data row. The empty remark is exported
                                       ' as a single space, as in the rewards export.
                                       Assert.Equal({"E001", "张三", "2025/6/30", "退休", " "}, Ui.LastBook()(1))

                                       list.DataGridDemission.Select(0)
                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                       list.btnDelete.PerformClick()
                                       ' The confirmed delete must empty the Demission table.
                                       Assert.Equal(0, Ui.Sql("select * from Demission").Rows.Count)
                                       ' Leaving the list refreshes the main window, which lists only working employees.
                                       list.btnExit.PerformClick()
                                       ' E001 stays out of the main grid after its leave record is
                                       ' deleted, so the test expects the delete not to set the
                                       ' employee back to working.
                                       Assert.Equal({"E002"}, Ui.Column(formMain.DataGridEmployee, "员工编号"))
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub TransfersAreAddedEditedQueriedExportedAndDeleted()
        Ui.Run(Sub()
                   Ui.AddEmployee("E001", "张三")
                   ' Two departments are inserted in one call, with the statements separated by a
                   ' semicolon. The transfer below moves E001 from the first to the second.
                   Ui.Sql("insert into Department values('0','研发部');insert into Department values('1','销售部')")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuTransfer.PerformClick()
                                       Dim list As frmEmployeeTransferList = formEmployeeTransferList
                                       Ui.Wait()
                                       Ui.InDialog(Of frmEmployeeTransfer)(Sub(dialog)
                                                                               dialog.cboEmployeeNumber.SelectedItem = "E001"
                                                                               dialog.cboEmployeeName.Text = "张三"
                                                                               dialog.txtTransferDate.Value = New Date(2024, 3, 1)
                                                                               dialog.txtTransferReason.Text = "调岗"
                                                                               dialog.cboOriginalDepartment.Text = "研发部"
                                                                               dialog.cboTransferDepartment.Text = "销售部"
                                                                               dialog.btnSave.PerformClick()
                                                                           End Sub)
                                       list.btnAdd.PerformClick()
                                       Ui.Wait()
                                       ' The windows take input again once the dialog closed itself.
                                       Assert.True(list.Enabled And formMain.Enabled)
                                       ' The grid's 调动后部门 column must show the department E001
                                       ' moved to.
                                       Assert.Equal({"销售部"}, Ui.Column(list.DataGridTransfer, "调动后部门"))

                                       Ui.InDialog(Of frmEmployeeTransfer)(Sub(edit)
                                                                               Assert.Equal(New Date(2024, 3, 1), edit.txtTransferDate.Value.Date)
                                                                               edit.txtTransferReason.Text = "晋升"
                                                                               edit.btnSave.PerformClick()
                                                                           End Sub)
                                       Ui.ClickCell(list.DataGridTransfer, 0, 1)
                                       Ui.Wait()
                                       ' Only the reason changed in the edit, and the table is
                                       ' read to confirm it was stored.
                                       Assert.Equal("晋升", Ui.Sql("select TransferReason from EmployeeTransfer").Rows(0)(0))

                                       Ui.Query(list.cboQueryField, list.cboQueryFieldValue, list.btnQuery, "调动后部门", "研发部")
                                       ' 研发部 is E001's old department, not the new one. An empty
                                       ' result shows the query field matches only the 调动后部门
                                       ' column.
                                       Assert.Empty(Ui.Column(list.DataGridTransfer, "员工编号"))
                                       list.btnAll.PerformClick()
                                       list.btnExport.PerformClick()
                                       Dim book = Ui.LastBook()
                                       Assert.Equal("调动后部门", book(0)(5))
                                       ' Only the first six exported columns are checked: number,
                                       ' name, date, reason, old department and new department.
                                       Assert.Equal({"E001", "张三", "2024/3/1", "晋升", "研发部", "销售部"}, book(1).Take(6).ToArray())

                                       list.DataGridTransfer.Select(0)
                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                       list.btnDelete.PerformClick()
                                       ' The confirmed delete must empty EmployeeTransfer.
                                       Assert.Equal(0, Ui.Sql("select * from EmployeeTransfer").Rows.Count)
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ACourseIsAddedWithTraineesQueriedExportedWithItsRemarkAndDeleted()
        Ui.Run(Sub()
                   Ui.AddEmployee("E001", "张三")
                   Ui.AddEmployee("E002", "李四")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuTraining.PerformClick()
                                       Dim list As frmTrainingList = formTrainingList
                                       Ui.Wait()
                                       ' The course fields are filled, then btnAddTrainee is
                                       ' clicked while the course dialog is still open, before the
                                       ' course itself is saved.
                                       Ui.InDialog(Of frmTraining)(Sub(course)
                                                                       course.txtTrainingName.Text = "安全培训"
                                                                       course.txtTrainingProvider.Text = "安监局"
                                                                       course.txtTrainingStartDate.Value = New Date(2024, 4, 1)
                                                                       course.txtOther.Text = "必修"
                                                                       course.btnAddTrainee.PerformClick()
                                                                   End Sub)
                                       For Each number As String In {"E001", "E002"}
                                           Dim n As String = number
                                           Ui.InDialog(Of frmTrainee)(Sub(trainee)
                                                                          trainee.cboEmployeeNumber.SelectedItem = n
                                                                          trainee.txtResult.Text = "合格"
                                                                          ' A Yes is queued only for E001, so the trainee
                                                                          ' dialog continues after the first save. E002 is the
                                                                          ' last trainee entered.
                                                                          If n = "E001" Then Ui.Answers.Enqueue(DialogResult.Yes)
                                                                          trainee.btnSave.PerformClick()
                                                                      End Sub)
                                       Next
                                       ' Once the trainee dialog is gone and the course dialog is
                                       ' still shown, the test checks both names, deletes row 1
                                       ' (李四) and leaves the course dialog.
                                       Ui.When(Function() Ui.Shown(Of frmTrainee)() Is Nothing AndAlso Ui.Shown(Of frmTraining)() IsNot Nothing, Sub()
                                                                                                                                                Dim course As frmTraining = Ui.Shown(Of frmTraining)()
                                                                                                                                                Assert.Equal({"张三", "李四"}, Ui.Column(course.DataGridTrainee, "姓名"))
                                                                                                                                                course.DataGridTrainee.Select(1)
                                                                                                                                                Ui.Answers.Enqueue(DialogResult.Yes)
                                                                                                                                                course.btnDeleteTrainee.PerformClick()
                                                                                                                                                course.btnExit.PerformClick()
                                                                                                                                            End Sub)
                                       list.btnAdd.PerformClick()
                                       Ui.Wait()
                                       ' The windows take input again once the dialog closed itself.
                                       Assert.True(list.Enabled And formMain.Enabled)
                                       ' Only 张三 must remain in Trainee, so the trainee deleted in
                                       ' the course dialog was removed from the table too.
                                       Assert.Equal({"张三"}, Ui.Sql("select EmployeeName from Trainee").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
                                       list.btnAll.PerformClick()
                                       Assert.Equal({"安全培训"}, Ui.Column(list.DataGridTraining, "培训名称"))

                                       Ui.Query(list.cboQueryField, list.cboQueryFieldValue, list.btnQuery, "培训单位", "别处")
                                       ' 别处 is not the course's provider, so the provider query
                                       ' must list no course.
                                       Assert.Empty(Ui.Column(list.DataGridTraining, "培训名称"))
                                       list.btnAll.PerformClick()
                                       list.btnExport.PerformClick()
                                       Dim book = Ui.LastBook()
                                       ' Skip(7) must give exactly these two headers, so the sheet
                                       ' has nine columns, with the trainee names in the eighth.
                                       Assert.Equal({"参加培训员工", "备注"}, book(0).Skip(7).ToArray())
                                       Assert.Equal({"安全培训", "安监局"}, book(1).Take(2).ToArray())
                                       ' The trainee cell holds the one name followed by a space,
                                       ' and the remark 必修 comes after it.
                                       Assert.Equal({"张三 ", "必修"}, book(1).Skip(7).ToArray())

                                       list.DataGridTraining.Select(0)
                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                       list.btnDelete.PerformClick()
                                       ' The confirmed delete must empty Training.
                                       Assert.Equal(0, Ui.Sql("select * from Training").Rows.Count)
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ARefusedSaveOrExportIsShownNotReportedDoneAndAChosenNumberStaysWithItsSharedName()
        Ui.Run(Sub()
                   ' E001 and E002 share the name 张三, so picking E001 must keep E001 in the number
                   ' combo rather than switching to the other number with that name.
                   Ui.AddEmployee("E001", "张三")
                   Ui.AddEmployee("E002", "张三")
                   ' This reward row is the data for the failing export at the end of the test.
                   Ui.Sql("insert into RewardsPunishment(EmployeeNumber,pName,RewardsDate) values('E001','张三','2024/1/2')")
                   For Each table As String In {"RewardsPunishment", "Demission", "EmployeeTransfer", "Training", "Trainee"}
                       ' Inserts and updates are refused on all five tables, so every save below
                       ' fails.
                       Ui.Refuse(table, "insert", "update")
                   Next
                   ' Setting each status to AddEmployee makes each dialog save a new record, which
                   ' hits the refused inserts. frmTrainee and frmTraining both read
                   ' EmployeeTrainingStatus.
                   EmployeeRewardsStatus = AddUpdateBrowseEmployee.AddEmployee
                   EmployeeDemissionStatus = AddUpdateBrowseEmployee.AddEmployee
                   EmployeeTransferStatus = AddUpdateBrowseEmployee.AddEmployee
                   EmployeeTrainingStatus = AddUpdateBrowseEmployee.AddEmployee
                   ' The five dialogs are shown directly instead of from the menus, and each one
                   ' stays open after its failed save.
                   For Each dialog As Form In New Form() {New frmRewardsPunishment, New frmDemission, New frmEmployeeTransfer, New frmTrainee, New frmTraining}
                       dialog.Show()
                       Ui.Wait()
                       Dim number As Control() = dialog.Controls.Find("cboEmployeeNumber", True)
                       ' Only dialogs that have cboEmployeeNumber get a number chosen. The others
                       ' go straight to btnSave.
                       If number.Length > 0 Then
                           CType(number(0), ComboBox).SelectedItem = "E001"
                           Assert.Equal("E001", number(0).Text)
                       End If
                       CType(dialog.Controls.Find("btnSave", True)(0), Button).PerformClick()
                       ' A refused save must leave the dialog open rather than close it as if it
                       ' were done.
                       Assert.True(dialog.Visible)
                   Next
                   ' frmTraining is saved a second time on the update path, with its table
                   ' renamed, so this save fails another way.
                   EmployeeTrainingStatus = AddUpdateBrowseEmployee.UpdateEmployee
                   Ui.Sql("alter table Training rename to Courses")
                   Ui.Shown(Of frmTraining)().btnSave.PerformClick()
                   ' Five refusal messages come from the loop, and the sixth names the missing
                   ' Training table. A total of exactly six means no success message was shown.
                   Assert.Equal(5, Ui.Messages.Where(Function(m) m.Contains("refused")).Count())
                   Assert.Contains("Training", Ui.Messages.Last())
                   Assert.Equal(6, Ui.Messages.Count)
                   ' The refused leave save must not change E001's status.
                   Assert.Equal("在职", Ui.Sql("select Status from Employee where eNumber='E001'").Rows(0)(0))

                   formRewardsPunishmentList.Show()
                   Ui.Wait()
                   ' The table the list exports from is renamed after the list is shown, so the
                   ' export fails partway.
                   Ui.Sql("alter table RewardsPunishment rename to Gone")
                   formRewardsPunishmentList.btnExport.PerformClick()
                   Assert.Equal(7, Ui.Messages.Count)
                   ' The failed export adds exactly one message, and it must not be the success
                   ' text.
                   Assert.DoesNotContain("数据已成功导出到Excel文件", Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub TraineesOfANewCourseWithNoNameJoinThatCourse()
        Ui.Run(Sub()
                   Ui.AddEmployee("E001", "张三")
                   ' Five courses exist beforehand, so the final check expects the trainee to join
                   ' a sixth index, not an existing course.
                   For i As Integer = 1 To 5
                       Ui.Sql("insert into Training(TrainingName) values('课程" & i & "')")
                   Next
                   Ui.InMainWindow(Sub()
                                       formMain.mnuTraining.PerformClick()
                                       Ui.Wait()
                                       ' The course is given no name, and btnAddTrainee is clicked
                                       ' straight away.
                                       Ui.InDialog(Of frmTraining)(Sub(course) course.btnAddTrainee.PerformClick())
                                       Ui.InDialog(Of frmTrainee)(Sub(trainee)
                                                                      trainee.cboEmployeeNumber.SelectedItem = "E001"
                                                                      ' No is queued for this save, so the trainee dialog
                                                                      ' closes after this one trainee.
                                                                      Ui.Answers.Enqueue(DialogResult.No)
                                                                      trainee.btnSave.PerformClick()
                                                                  End Sub)
                                       Ui.When(Function() Ui.Shown(Of frmTrainee)() Is Nothing AndAlso Ui.Shown(Of frmTraining)() IsNot Nothing, Sub() Ui.Shown(Of frmTraining)().btnExit.PerformClick())
                                       formTrainingList.btnAdd.PerformClick()
                                       Ui.Wait()
                                       ' The trainee's TrainingIndex must be the new course's 6,
                                       ' compared as a Long.
                                       Assert.Equal(6L, Ui.Sql("select TrainingIndex from Trainee").Rows(0)(0))
                                   End Sub)
               End Sub)
    End Sub
End Class
