Imports System.Linq

Public Class EmployeeTests
    ''' <summary>
    ''' Drives the add path of the employee window. Two saves with required fields missing must each
    ''' leave their own message and store nothing. A complete save with Yes queued stores one row
    ''' and lists it in the main grid. The same window then takes a second employee left mostly at
    ''' its defaults.
    ''' </summary>
    <Fact>
    Public Sub AddRefusesAnEmptyNumberOrStatusAndSavesTheEmployeeThenContinuesEmpty()
        Ui.Run(Sub()
                   ' The Department row exists before the window opens, so the department typed
                   ' into cboDepartment later names an existing department.
                   Ui.Sql("insert into Department values('0','研发部')")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuEmployeeAdd.PerformClick()
                                       Ui.Wait()
                                       ' With every field empty, the message is about the employee
                                       ' number, so that check runs before the status check.
                                       formEmployee.btnSave.PerformClick()
                                       Assert.Equal("员工编号不能为空!", Ui.Messages.Last())
                                       formEmployee.txtNumber.Text = "E010"
                                       formEmployee.txtName.Text = "赵六"
                                       formEmployee.cboDepartment.Text = "研发部"
                                       ' Number, name and department are now filled but no status
                                       ' is chosen, so the save must stop at the status check and
                                       ' the Employee table must stay empty.
                                       formEmployee.btnSave.PerformClick()
                                       Assert.Equal("员工在职状态不能为空!", Ui.Messages.Last())
                                       Assert.Equal(0, Ui.Sql("select * from Employee").Rows.Count)
                                       formEmployee.cboSex.SelectedIndex = 0
                                       formEmployee.cboStatus.SelectedIndex = 0
                                       formEmployee.txtBirthday.Value = New Date(1990, 3, 5)
                                       formEmployee.txtEmployeeOther.Text = "备注"
                                       ' The Yes is queued before the click that asks whether to
                                       ' keep adding. The second half of the test relies on the
                                       ' window still being open and cleared after that answer.
                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                       formEmployee.btnSave.PerformClick()
                                       Assert.Equal("添加成功！ 是否需要继续添加 ?", Ui.Messages.Last())
                                       ' Single fails the test if the save stored no row or more
                                       ' than one.
                                       Dim row As DataRow = Ui.Sql("select * from Employee").Rows.Cast(Of DataRow)().Single()
                                       ' Position was never set in the window, so thePosition is
                                       ' expected to hold the value 无. The birthday picked as a
                                       ' Date is expected stored as the text 1990/3/5.
                                       Assert.Equal({"E010", "赵六", "研发部", "在职", "1990/3/5", "备注", "无"},
                                                    {row("eNumber"), row("pName"), row("Department"), row("Status"), row("Birthday"), row("EmployeeOther"), row("thePosition")})
                                       ' The main grid showing E010 means the save also refreshed
                                       ' the list behind formMain, not only the table.
                                       Assert.Equal({"E010"}, Ui.Column(formMain.DataGridEmployee, "员工编号"))
                                       ' Continued, the window is empty: the same picks fill it again, and the dates are today's.
                                       formEmployee.txtNumber.Text = "E011"
                                       formEmployee.txtName.Text = "钱七"
                                       formEmployee.cboDepartment.Text = "研发部"
                                       ' Only number, name, department, sex and status are set
                                       ' this time. Every other field keeps what the window was
                                       ' cleared to after the continued add.
                                       formEmployee.cboSex.SelectedIndex = 0
                                       formEmployee.cboStatus.SelectedIndex = 0
                                       formEmployee.btnSave.PerformClick()
                                       row = Ui.Sql("select * from Employee where eNumber='E011'").Rows(0)
                                       ' Now.ToShortDateString is compared with stored text, so
                                       ' both unset date pickers are expected to default to today
                                       ' and be written in the short-date format. The unset remark
                                       ' is expected as a single space, the same blank form
                                       ' GetEmployee gives an empty date.
                                       Assert.Equal({"男", "在职", Now.ToShortDateString(), Now.ToShortDateString(), " "}, {row("Sex"), row("Status"), row("Birthday"), row("ComeDate"), row("EmployeeOther")})
                                   End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' Opens the second listed employee for update and checks four things: its date, the three
    ''' record tabs, a save, and that the window is disposed afterwards. Each check must follow that
    ''' employee, not the first.
    ''' </summary>
    <Fact>
    Public Sub UpdateSavesTheChosenEmployeeAndItsTabsShowItsRecords()
        Ui.Run(Sub()
                   Ui.AddEmployee("E001", "张三")
                   ' The second employee carries birthday and contract dates. This lets the save
                   ' be checked not to lose fields that are loaded but not edited here.
                   Ui.AddEmployee("E002", "李四", more:="ComeDate='2020/7/1',Birthday='1985/12/9',ContractStartDate='2020/7/1',ContractEndDate='2023/6/30'")
                   Ui.Sql("insert into RewardsPunishment(EmployeeNumber,pName,RewardsDate,WhyRewards,HowRewards,Other) values('E002','李四','2024/5/1','全勤','奖金','')")
                   Ui.Sql("insert into EmployeeTransfer(EmployeeNumber,pName,TransferDate,TransferReason,OriginalDepartment,TransferDepartment) values('E002','李四','2022/1/1','调岗','研发部','销售部')")
                   ' Two statements go in one call. The Trainee row refers to TrainingIndex 1,
                   ' taken to be the training inserted just before it.
                   Ui.Sql("insert into Training(TrainingName) values('安全培训');insert into Trainee(TrainingIndex,EmployeeNumber,EmployeeName) values(1,'E002','李四')")
                   Ui.InMainWindow(Sub()
                                       ' The birthday asserted next is E002's, so row index 1 is
                                       ' expected to be E002 in the grid's order.
                                       formMain.DataGridEmployee.CurrentRowIndex = 1
                                       formMain.mnuEmployeeUpdate.PerformClick()
                                       Ui.Wait()
                                       Assert.Equal(New Date(1985, 12, 9), formEmployee.txtBirthday.Value.Date)
                                       ' Each tab grid is expected to hold only the record
                                       ' inserted for E002, matched by its employee number.
                                       Assert.Equal({"全勤"}, Ui.Column(formEmployee.DataGridRewards, "奖惩事由"))
                                       Assert.Equal({"销售部"}, Ui.Column(formEmployee.DataGridTransfer, "调动后部门"))
                                       Assert.Equal({"安全培训"}, Ui.Column(formEmployee.DataGridTraining, "培训名称"))
                                       formEmployee.txtName.Text = "李四四"
                                       formEmployee.btnSave.PerformClick()
                                       Assert.Equal("保存成功!", Ui.Messages.Last())
                                       ' Ordering by eNumber puts the untouched employee in row 0.
                                       ' One query therefore checks that the first kept its name
                                       ' and that the edited one kept its birthday and contract
                                       ' end date.
                                       Dim rows = Ui.Sql("select pName,Birthday,ContractEndDate from Employee order by eNumber").Rows
                                       Assert.Equal("张三", rows(0)(0))
                                       Assert.Equal({"李四四", "1985/12/9", "2023/6/30"}, {rows(1)(0), rows(1)(1), rows(1)(2)})
                                       ' A successful update save is expected to dispose the
                                       ' window, unlike the add save, which can continue.
                                       Assert.True(formEmployee.IsDisposed)
                                   End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' Adds, edits and deletes one work experience and one social relation. Each goes through its
    ''' own dialog opened from a tab of the browse window, and the tab grid or table is checked
    ''' after each step.
    ''' </summary>
    <Fact>
    Public Sub WorkExperienceAndSocialRelationsAreAddedEditedAndDeletedThroughTheirDialogs()
        Ui.Run(Sub()
                   Ui.AddEmployee("E001", "张三")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuEmployeeBrowse.PerformClick()
                                       Ui.Wait()
                                       formEmployee.TabControlEmployee.SelectedTab = formEmployee.TabExperience
                                       formEmployee.btnWorkExperienceAdd.PerformClick()
                                       Ui.Wait()
                                       formWorkExperience.txtCompany.Text = "甲公司"
                                       formWorkExperience.txtStartDate.Value = New Date(2010, 1, 2)
                                       formWorkExperience.btnSave.PerformClick()
                                       Assert.Equal({"甲公司"}, Ui.Column(formEmployee.DataGridExperience, "工作单位"))
                                       ' Clicking cell (0,1) is expected to open the existing
                                       ' record in formWorkExperience. The start date matching the
                                       ' one saved earlier shows the dialog loaded that record
                                       ' rather than a blank one.
                                       Ui.ClickCell(formEmployee.DataGridExperience, 0, 1)
                                       Ui.Wait()
                                       Assert.Equal(New Date(2010, 1, 2), formWorkExperience.txtStartDate.Value.Date)
                                       formWorkExperience.txtCompany.Text = "乙公司"
                                       formWorkExperience.btnSave.PerformClick()
                                       Assert.Equal({"乙公司"}, Ui.Column(formEmployee.DataGridExperience, "工作单位"))
                                       ' Select(0) marks the row the delete acts on. With Yes
                                       ' queued, the WorkExperience table must end up empty.
                                       formEmployee.DataGridExperience.Select(0)
                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                       formEmployee.btnWorkExperienceDelete.PerformClick()
                                       Assert.Equal(0, Ui.Sql("select * from WorkExperience").Rows.Count)

                                       formEmployee.TabControlEmployee.SelectedTab = formEmployee.TabSocietyRelation
                                       formEmployee.btnSocialRelationAdd.PerformClick()
                                       Ui.Wait()
                                       formSocialRelation.txtName.Text = "张父"
                                       formSocialRelation.txtRelation.Text = "父亲"
                                       formSocialRelation.btnSave.PerformClick()
                                       ' The whole stored row is compared, so SocietyRelation is
                                       ' expected to have exactly these three columns.
                                       ' EmployeeNumber is filled from the employee shown in
                                       ' formEmployee, not typed into the dialog.
                                       Assert.Equal({"E001", "张父", "父亲"}, Ui.Sql("select EmployeeNumber,sName,Relation from SocietyRelation").Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
                                       Ui.ClickCell(formEmployee.DataGridSocietyRelation, 0, 1)
                                       Ui.Wait()
                                       formSocialRelation.txtRelation.Text = "父"
                                       formSocialRelation.btnSave.PerformClick()
                                       ' Reading the table rather than the grid checks that the
                                       ' edit changed the stored row. The delete check below,
                                       ' expecting zero rows, would fail if the edit had added a
                                       ' second row instead.
                                       Assert.Equal("父", Ui.Sql("select Relation from SocietyRelation").Rows(0)(0))
                                       formEmployee.DataGridSocietyRelation.Select(0)
                                       Ui.Answers.Enqueue(DialogResult.Yes)
                                       formEmployee.btnSocialRelationDelete.PerformClick()
                                       Assert.Equal(0, Ui.Sql("select * from SocietyRelation").Rows.Count)
                                   End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' Writes a small PNG to the temp folder and stores its path in PicturePath. The browse window
    ''' is then expected to load an image and show that same path.
    ''' </summary>
    <Fact>
    Public Sub TheStoredPhotoIsShown()
        Ui.Run(Sub()
                   Dim photo As String = IO.Path.Combine(IO.Path.GetTempPath(), "norrolia-photo.png")
                   ' The Using block disposes the bitmap right after saving, before the window
                   ' opens the same file.
                   Using picture As New Bitmap(8, 8)
                       picture.Save(photo, Imaging.ImageFormat.Png)
                   End Using
                   Ui.AddEmployee("E001", "张三", more:="PicturePath='" & photo & "'")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuEmployeeBrowse.PerformClick()
                                       Ui.Wait()
                                       Assert.NotNull(formEmployee.picEmployee.Image)
                                       Assert.Equal(photo, formEmployee.txtPhoto.Text)
                                   End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' With refusals set for Employee insert and update, WorkExperience insert and SocietyRelation
    ''' insert, each of those four saves is attempted once. Every attempt is expected to leave a
    ''' message containing "refused" while the window that tried it stays open.
    ''' </summary>
    <Fact>
    Public Sub ARefusedSaveOfAnEmployeeOrItsRecordsIsShownAndItsWindowStays()
        Ui.Run(Sub()
                   Ui.Sql("insert into Department values('0','研发部')")
                   Ui.AddEmployee("E001", "张三")
                   Ui.Refuse("Employee", "insert", "update")
                   Ui.Refuse("WorkExperience", "insert")
                   Ui.Refuse("SocietyRelation", "insert")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuEmployeeBrowse.PerformClick()
                                       Ui.Wait()
                                       ' Saving the browsed existing employee is the update
                                       ' attempt. Nothing is asserted here; its message is counted
                                       ' at the end.
                                       formEmployee.btnSave.PerformClick()
                                       formEmployee.TabControlEmployee.SelectedTab = formEmployee.TabExperience
                                       formEmployee.btnWorkExperienceAdd.PerformClick()
                                       Ui.Wait()
                                       formWorkExperience.btnSave.PerformClick()
                                       Assert.True(formWorkExperience.Visible)
                                       ' The dialog is closed by hand because a refused save
                                       ' leaves it open.
                                       formWorkExperience.Close()
                                       formEmployee.TabControlEmployee.SelectedTab = formEmployee.TabSocietyRelation
                                       formEmployee.btnSocialRelationAdd.PerformClick()
                                       Ui.Wait()
                                       formSocialRelation.btnSave.PerformClick()
                                       Assert.True(formSocialRelation.Visible)
                                       formSocialRelation.Close()
                                       ' The browse window is disposed first, so the add menu item
                                       ' shows a new window in add mode rather than reusing it.
                                       formEmployee.Dispose()
                                       formMain.mnuEmployeeAdd.PerformClick()
                                       Ui.Wait()
                                       formEmployee.txtNumber.Text = "E002"
                                       formEmployee.txtName.Text = "李四"
                                       formEmployee.cboDepartment.Text = "研发部"
                                       ' All required fields are set here, so the message that
                                       ' follows can only come from the refused insert, not from a
                                       ' validation check.
                                       formEmployee.cboStatus.SelectedIndex = 0
                                       formEmployee.btnSave.PerformClick()
                                       Assert.True(formEmployee.Visible)
                                       ' Exactly four messages, one per refused save, means no
                                       ' validation or success message appeared along the way.
                                       Assert.Equal(4, Ui.Messages.Count)
                                       Assert.All(Ui.Messages, Sub(m) Assert.Contains("refused", m))
                                   End Sub)
               End Sub)
    End Sub
End Class
