' Handles the browse buttons and detail tabs of the employee form. It empties the inputs, fills
' the department, position and title lists from lookup tables, and steps through the key list in
' currentList. On each step it reloads the employee and five grids: work experience, social
' relations, transfers, rewards and punishments, and training. Every grid query is keyed on the
' employee number in txtNumber, so the grid fills run after FillInputBox. The experience and
' social-relation grids also feed shared record structures, shared status flags and the
' frmWorkExperience and frmSocialRelation forms, which are used for adding, editing and deleting
' rows.
Imports System.Data

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every input on the form before another employee is loaded. Date pickers always hold a
    ''' value, so they are set to the current time instead of being emptied. The grids are not
    ''' touched here; each one keeps its rows until its own fill runs with a nonempty number in
    ''' txtNumber.
    ''' </summary>
    Private Sub ClearAllInputBox()
        txtNumber.Text = ""
        txtName.Text = ""
        txtEnglishName.Text = ""
        cboSex.Text = ""
        cboDepartment.Text = ""
        cboPosition.Text = ""
        cboTitle.Text = ""
        txtComeDate.Value = Now
        txtBirthday.Value = Now
        txtPersonalID.Text = ""
        cboStatus.Text = ""
        txtNationality.Text = ""
        txtBirthplace.Text = ""
        cboMarried.Text = ""

        cboPolitical.Text = ""
        txtForeignLanguage.Text = ""
        txtPassportID.Text = ""
        txtPassportDate.Text = ""
        txtStrongSuit.Text = ""
        txtContractNumber.Text = ""
        txtContractStartDate.Value = Now
        txtContractEndDate.Value = Now
        txtHukou.Text = ""
        txtPhoto.Text = ""
        picEmployee.Image = Nothing

        cboFirstBachelor.Text = ""
        txtFirstSpecialty.Text = ""
        txtFirstSchool.Text = ""
        txtFirstGraduationDate.Text = ""
        cboSecondBachelor.Text = ""
        txtSecondSpecialty.Text = ""
        txtSecondSchool.Text = ""
        txtSecondGraduationDate.Text = ""
        cboThirdBachelor.Text = ""
        txtThirdSpecialty.Text = ""
        txtThirdSchool.Text = ""
        txtThirdGraduationDate.Text = ""
        txtOtherEducation.Text = ""

        txtSalary.Text = ""
        txtSalaryBank.Text = ""
        txtSalaryBankNumber.Text = ""

        txtSocietyNumber.Text = ""
        txtMedicalNumber.Text = ""
        txtHouseFundNumber.Text = ""
        txtWelfareOther.Text = ""

        txtHomeAddress.Text = ""
        txtPostCode.Text = ""
        txtMobilePhone.Text = ""
        txtHomePhone.Text = ""
        txtEmail.Text = ""
        txtContactOther.Text = ""

        txtEmployeeOther.Text = ""
        ' Mono, unlike .NET, keeps a combo box's item selected when its text is emptied, and then
        ' choosing that item again does not fill the box.
        For Each cbo As ComboBox In New ComboBox() {cboSex, cboDepartment, cboPosition, cboTitle, cboStatus, cboMarried, cboPolitical, cboFirstBachelor, cboSecondBachelor, cboThirdBachelor}
            cbo.SelectedIndex = -1
        Next

    End Sub
    ''' <summary>
    ''' Appends each DepartmentName in the Department table to cboDepartment without clearing the
    ''' list first, so a second call lists every name twice. On Error Resume Next hides a failed
    ''' query or a missing column, and the list is then left empty or only partly filled.
    ''' </summary>
    Private Sub GetDepartment()
        On Error Resume Next
        Dim strSQL As String
        Dim cmd As IDbCommand
        Dim dtr As IDataReader

        strSQL = "select * from Department"
        cmd = CreateCommand(strSQL)
        dtr = cmd.ExecuteReader()
        While dtr.Read()
            cboDepartment.Items.Add(dtr("DepartmentName"))
        End While
        dtr.Close()

    End Sub
    ''' <summary>
    ''' Fills cboPosition from PositionName in the ePosition table, in the same way as GetDepartment
    ''' and with the same append-only behaviour.
    ''' </summary>
    Private Sub GetPosition()
        On Error Resume Next
        Dim strSQL As String
        Dim cmd As IDbCommand
        Dim dtr As IDataReader

        strSQL = "select * from ePosition"
        cmd = CreateCommand(strSQL)
        dtr = cmd.ExecuteReader()
        While dtr.Read()
            cboPosition.Items.Add(dtr("PositionName"))
        End While
        dtr.Close()

    End Sub
    ''' <summary>
    ''' Fills cboTitle from TitleName in the Title table, in the same way as GetDepartment.
    ''' </summary>
    Private Sub GetTitle()
        On Error Resume Next
        Dim strSQL As String
        Dim cmd As IDbCommand
        Dim dtr As IDataReader

        strSQL = "select * from Title"
        cmd = CreateCommand(strSQL)
        dtr = cmd.ExecuteReader()
        While dtr.Read()
            cboTitle.Items.Add(dtr("TitleName"))
        End While
        dtr.Close()

    End Sub
    ''' <summary>
    ''' The index only moves while it is below the last position, but the reload runs whenever the
    ''' index is still in range, so Next on the last record reloads that record. Example: with Count
    ''' 5 and index 4, 4 &lt; 4 fails and the index stays 4; then 4 &lt; 5 passes and record 4 is
    ''' reloaded. With an empty list, index 0 fails both tests and nothing happens.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        On Error Resume Next
        If currentList.CurrentIndex < currentList.Count - 1 Then
            currentList.CurrentIndex = currentList.CurrentIndex + 1
        End If
        If currentList.CurrentIndex < currentList.Count Then
            ' Order matters here. The inputs and the employee object are cleared, the record is
            ' fetched by key, and FillInputBox puts the number back into txtNumber; the grid fills
            ' read that number and would exit early without it.
            ClearAllInputBox()
            curEmployee.clearAllField(curEmployee)
            GetEmployee(currentList.iEmployeeKeyIndex(currentList.CurrentIndex))
            FillInputBox()
            FillExperienceDataGrid()
            FillSocietyRelationDataGrid()
            FillTransferDataGrid()
            FillRewardsDataGrid()
            FillTrainingDataGrid()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of Next: at index 0 the index stays 0 and record 0 is reloaded, because 0 &gt;= 0
    ''' still passes.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        On Error Resume Next
        If currentList.CurrentIndex > 0 Then
            currentList.CurrentIndex = currentList.CurrentIndex - 1
        End If
        If currentList.CurrentIndex >= 0 Then
            ClearAllInputBox()
            curEmployee.clearAllField(curEmployee)
            GetEmployee(currentList.iEmployeeKeyIndex(currentList.CurrentIndex))
            FillInputBox()
            FillExperienceDataGrid()
            FillSocietyRelationDataGrid()
            FillTransferDataGrid()
            FillRewardsDataGrid()
            FillTrainingDataGrid()
        End If


    End Sub

    ''' <summary>
    ''' Jumps to position 0 with no check on the list size. Under On Error Resume Next, an error
    ''' from an empty list is passed over and the cleared inputs stay as they are.
    ''' </summary>
    Private Sub btnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        On Error Resume Next
        ClearAllInputBox()
        curEmployee.clearAllField(curEmployee)
        currentList.CurrentIndex = 0
        GetEmployee(currentList.iEmployeeKeyIndex(0))
        FillInputBox()
        FillExperienceDataGrid()
        FillSocietyRelationDataGrid()
        FillTransferDataGrid()
        FillRewardsDataGrid()
        FillTrainingDataGrid()
    End Sub

    ''' <summary>
    ''' Jumps to position Count - 1; for example, with 5 keys it loads iEmployeeKeyIndex(4).
    ''' </summary>
    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        On Error Resume Next
        ClearAllInputBox()
        curEmployee.clearAllField(curEmployee)
        currentList.CurrentIndex = currentList.Count - 1
        GetEmployee(currentList.iEmployeeKeyIndex(currentList.Count - 1))
        FillInputBox()
        FillExperienceDataGrid()
        FillSocietyRelationDataGrid()
        FillTransferDataGrid()
        FillRewardsDataGrid()
        FillTrainingDataGrid()

    End Sub

    ''' <summary>
    ''' Social-relation rows are stored under the employee number, so no form opens without one. The
    ''' shared status is set to AddEmployee before the form is shown. One frmSocialRelation instance
    ''' is reused until it has been closed and disposed, and only then is a new one created.
    ''' </summary>
    Private Sub btnSocialRelationAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSocialRelationAdd.Click
        On Error Resume Next
        CurrentEmployeeNumber = txtNumber.Text
        If CurrentEmployeeNumber = "" Then
            MsgBox("输入员工社会关系之前，请输入员工编号!", MsgBoxStyle.OKOnly, "提示")
            Exit Sub
        End If
        EmployeeSocietyRelationStatus = AddUpdateBrowseEmployee.AddEmployee
        If formSocialRelation Is Nothing OrElse formSocialRelation.IsDisposed Then
            formSocialRelation = New frmSocialRelation
        End If
        formSocialRelation.Show()
    End Sub
    ''' <summary>
    ''' Reaches training through the Trainee link table: Trainee supplies the TrainingIndex values
    ''' for this employee, and the Training rows with a matching TrainingKeyIndex are listed. The
    ''' column aliases become the grid headers.
    ''' </summary>
    Private Sub FillTrainingDataGrid()
        On Error Resume Next
        CurrentEmployeeNumber = txtNumber.Text
        If CurrentEmployeeNumber = "" Then
            Exit Sub
        End If
        Dim strSQL As String
        Dim CnDataAdapter As IDataAdapter
        Dim mydataset As DataSet
        Dim mytable As DataGridTableStyle
        Dim mycolumn As DataGridColumnStyle

        ' Doubling single quotes keeps the number inside the SQL literal; for example, A'1 is sent
        ' as 'A''1'.
        strSQL = "select TrainingStartDate as 开始日期,TrainingStopDate as 结束日期,TrainingName as 培训名称,TrainingProvider as 培训单位,TrainingContent as 培训内容,TrainingMode as 培训方式 from Training where TrainingKeyIndex in (select TrainingIndex from Trainee where EmployeeNumber='" & Replace(CurrentEmployeeNumber, "'", "''") & "')"
        CnDataAdapter = CreateAdapter(strSQL)
        mydataset = New DataSet("dsTraining")
        mytable = New DataGridTableStyle
        CnDataAdapter.Fill(mydataset)

        ' The style's MappingName must equal the name of the filled table ("Table", the name Fill
        ' gives the first result) for the grid to apply it to the DataSource bound below.
        mytable.MappingName = mydataset.Tables(0).TableName
        UnselectGridRows(DataGridTraining)
        DataGridTraining.TableStyles.Clear()
        DataGridTraining.TableStyles.Add(mytable)
        DataGridTraining.DataSource = mydataset.Tables("Table")

        ' The column styles are read only after binding, by position in the select list: 2, 3 and
        ' 4 are name, provider and content. The two date columns and the mode column keep their
        ' default widths.
        mycolumn = DataGridTraining.TableStyles(0).GridColumnStyles(2)
        mycolumn.Width = 118
        mycolumn = DataGridTraining.TableStyles(0).GridColumnStyles(3)
        mycolumn.Width = 117
        mycolumn = DataGridTraining.TableStyles(0).GridColumnStyles(4)
        mycolumn.Width = 125
    End Sub
    ''' <summary>
    ''' Lists the rewards and punishments rows for the employee number in txtNumber, and does
    ''' nothing when that box is empty. The quoting, style mapping and binding work as in
    ''' FillTrainingDataGrid.
    ''' </summary>
    Private Sub FillRewardsDataGrid()
        On Error Resume Next
        CurrentEmployeeNumber = txtNumber.Text
        If CurrentEmployeeNumber = "" Then
            Exit Sub
        End If
        Dim strSQL As String
        Dim CnDataAdapter As IDataAdapter
        Dim mydataset As DataSet
        Dim mytable As DataGridTableStyle
        Dim mycolumn As DataGridColumnStyle

        strSQL = "select RewardsDate as 奖惩日期,WhyRewards as 奖惩事由,HowRewards as 奖惩方式,Other as 备注 from RewardsPunishment where EmployeeNumber='" & Replace(CurrentEmployeeNumber, "'", "''") & "'"
        CnDataAdapter = CreateAdapter(strSQL)
        mydataset = New DataSet("dsRewards")
        mytable = New DataGridTableStyle
        CnDataAdapter.Fill(mydataset)

        mytable.MappingName = mydataset.Tables(0).TableName
        UnselectGridRows(DataGridRewards)
        DataGridRewards.TableStyles.Clear()
        DataGridRewards.TableStyles.Add(mytable)
        DataGridRewards.DataSource = mydataset.Tables("Table")

        ' Positions 1 to 3 are reason, method and note; the date column at 0 keeps its default
        ' width.
        mycolumn = DataGridRewards.TableStyles(0).GridColumnStyles(1)
        mycolumn.Width = 170

        mycolumn = DataGridRewards.TableStyles(0).GridColumnStyles(2)
        mycolumn.Width = 170
        mycolumn = DataGridRewards.TableStyles(0).GridColumnStyles(3)
        mycolumn.Width = 169
    End Sub
    ''' <summary>
    ''' Lists the transfer history for the employee number in txtNumber. It builds the query and
    ''' binds the grid in the same way as the other fills.
    ''' </summary>
    Private Sub FillTransferDataGrid()
        On Error Resume Next
        CurrentEmployeeNumber = txtNumber.Text
        If CurrentEmployeeNumber = "" Then
            Exit Sub
        End If
        Dim strSQL As String
        Dim CnDataAdapter As IDataAdapter
        Dim mydataset As DataSet
        Dim mytable As DataGridTableStyle
        Dim mycolumn As DataGridColumnStyle

        strSQL = "select TransferDate as 调动日期,TransferReason as 调动原因,OriginalDepartment as 调动前部门,TransferDepartment as 调动后部门,OriginalPosition as 调动前职位,TransferPosition as 调动后职位,Other as 备注 from EmployeeTransfer where EmployeeNumber='" & Replace(CurrentEmployeeNumber, "'", "''") & "'"
        CnDataAdapter = CreateAdapter(strSQL)
        mydataset = New DataSet("dsTransfer")
        mytable = New DataGridTableStyle
        CnDataAdapter.Fill(mydataset)

        mytable.MappingName = mydataset.Tables(0).TableName
        UnselectGridRows(DataGridTransfer)
        DataGridTransfer.TableStyles.Clear()
        DataGridTransfer.TableStyles.Add(mytable)
        DataGridTransfer.DataSource = mydataset.Tables("Table")

        ' Position 1 is the reason and position 6 is the note; the department and position columns
        ' keep their default widths.
        mycolumn = DataGridTransfer.TableStyles(0).GridColumnStyles(1)
        mycolumn.Width = 140

        mycolumn = DataGridTransfer.TableStyles(0).GridColumnStyles(6)
        mycolumn.Width = 70
    End Sub
    ''' <summary>
    ''' Fills the experience grid and records its row count in iExperience.
    ''' DataGridExperience_MouseDown and btnWorkExperienceDelete_Click use that count to limit the
    ''' row numbers they act on.
    ''' </summary>
    Public Sub FillExperienceDataGrid()
        On Error Resume Next
        CurrentEmployeeNumber = txtNumber.Text
        If CurrentEmployeeNumber = "" Then
            Exit Sub
        End If
        Dim strSQL As String
        Dim CnDataAdapter As IDataAdapter
        Dim mydataset As DataSet
        Dim mytable As DataGridTableStyle
        Dim mycolumn As DataGridColumnStyle

        ' ExperienceKeyIndex is selected first so that column 0 of every grid row holds the key
        ' used to load or delete that record.
        strSQL = "select ExperienceKeyIndex,StartDate as 开始日期,EndDate as 结束日期,Company as 工作单位,Department as 部门,thePosition as 职位,Duty as 职责及业绩,Other as 其它 from WorkExperience where EmployeeNumber='" & Replace(CurrentEmployeeNumber, "'", "''") & "'"
        CnDataAdapter = CreateAdapter(strSQL)
        mydataset = New DataSet("dsExperience")
        mytable = New DataGridTableStyle
        CnDataAdapter.Fill(mydataset)
        ' The count is updated only when the query runs. An early exit on an empty number leaves
        ' the previous employee's count in place.
        iExperience = mydataset.Tables(0).Rows.Count

        mytable.MappingName = mydataset.Tables(0).TableName
        UnselectGridRows(DataGridExperience)
        DataGridExperience.TableStyles.Clear()
        DataGridExperience.TableStyles.Add(mytable)
        DataGridExperience.DataSource = mydataset.Tables("Table")

        ' Width 0 hides the key column from view, but Item(row, 0) can still read it.
        mycolumn = DataGridExperience.TableStyles(0).GridColumnStyles(0)
        mycolumn.Width = 0
        mycolumn = DataGridExperience.TableStyles(0).GridColumnStyles(3)
        mycolumn.Width = 97
        mycolumn = DataGridExperience.TableStyles(0).GridColumnStyles(6)
        mycolumn.Width = 112

    End Sub
    ''' <summary>
    ''' Fills the social-relation grid and sets iSocietyRelation in the same way
    ''' FillExperienceDataGrid sets iExperience. The hidden column 0 holds KeyIndex, and position 7
    ''' is the note.
    ''' </summary>
    Public Sub FillSocietyRelationDataGrid()
        On Error Resume Next
        CurrentEmployeeNumber = txtNumber.Text
        If CurrentEmployeeNumber = "" Then
            Exit Sub
        End If
        Dim strSQL As String
        Dim CnDataAdapter As IDataAdapter
        Dim mydataset As DataSet
        Dim mytable As DataGridTableStyle
        Dim mycolumn As DataGridColumnStyle

        strSQL = "select KeyIndex,sName as 姓名,Relation as 关系,Company as 工作单位,Department as 部门,thePosition as 职位,Contact as 联系方式,Other as 备注 from SocietyRelation where EmployeeNumber='" & Replace(CurrentEmployeeNumber, "'", "''") & "'"
        CnDataAdapter = CreateAdapter(strSQL)
        mydataset = New DataSet("dsSocietyRelation")
        mytable = New DataGridTableStyle
        CnDataAdapter.Fill(mydataset)
        iSocietyRelation = mydataset.Tables(0).Rows.Count

        mytable.MappingName = mydataset.Tables(0).TableName
        UnselectGridRows(DataGridSocietyRelation)
        DataGridSocietyRelation.TableStyles.Clear()
        DataGridSocietyRelation.TableStyles.Add(mytable)
        DataGridSocietyRelation.DataSource = mydataset.Tables("Table")

        mycolumn = DataGridSocietyRelation.TableStyles(0).GridColumnStyles(0)
        mycolumn.Width = 0
        mycolumn = DataGridSocietyRelation.TableStyles(0).GridColumnStyles(3)
        mycolumn.Width = 110
        mycolumn = DataGridSocietyRelation.TableStyles(0).GridColumnStyles(7)
        mycolumn.Width = 100

    End Sub
    ''' <summary>
    ''' Copies the WorkExperience row with the given key into the shared
    ''' gEmployeeExperienceStructure, turning each null column into a single space. KeyIndex is
    ''' placed in the SQL unquoted, so it must be the numeric value from grid column 0. If no row
    ''' matches, the structure keeps whatever it held before.
    ''' </summary>
    Private Sub GetExperienceRecord(ByVal KeyIndex As Object)
        On Error Resume Next
        Dim dtr As IDataReader
        Dim strSQL As String
        Dim cmd As IDbCommand

        strSQL = "select * from WorkExperience where ExperienceKeyIndex=" & KeyIndex
        cmd = CreateCommand(strSQL)
        dtr = cmd.ExecuteReader()
        While dtr.Read()
            gEmployeeExperienceStructure.iKeyIndex = dtr("ExperienceKeyIndex")
            gEmployeeExperienceStructure.strStartDate = IIf(IsDBNull(dtr("StartDate")), Space(1), dtr("StartDate"))
            gEmployeeExperienceStructure.strEndDate = IIf(IsDBNull(dtr("EndDate")), Space(1), dtr("EndDate"))
            gEmployeeExperienceStructure.strCompany = IIf(IsDBNull(dtr("Company")), Space(1), dtr("Company"))
            gEmployeeExperienceStructure.strDepartment = IIf(IsDBNull(dtr("Department")), Space(1), dtr("Department"))
            gEmployeeExperienceStructure.strPosition = IIf(IsDBNull(dtr("thePosition")), Space(1), dtr("thePosition"))
            gEmployeeExperienceStructure.strDuty = IIf(IsDBNull(dtr("Duty")), Space(1), dtr("Duty"))
            gEmployeeExperienceStructure.strOther = IIf(IsDBNull(dtr("Other")), Space(1), dtr("Other"))
        End While

        dtr.Close()
    End Sub
    ''' <summary>
    ''' Loads the SocietyRelation row with the given KeyIndex into
    ''' gEmployeeSocietyRelationStructure, in the same way as GetExperienceRecord.
    ''' </summary>
    Private Sub GetSocietyRelationRecord(ByVal KeyIndex As Object)
        On Error Resume Next
        Dim dtr As IDataReader
        Dim strSQL As String
        Dim cmd As IDbCommand

        strSQL = "select * from SocietyRelation where KeyIndex=" & KeyIndex
        cmd = CreateCommand(strSQL)
        dtr = cmd.ExecuteReader()
        While dtr.Read()
            gEmployeeSocietyRelationStructure.iKeyIndex = dtr("KeyIndex")
            gEmployeeSocietyRelationStructure.strName = IIf(IsDBNull(dtr("sName")), Space(1), dtr("sName"))
            gEmployeeSocietyRelationStructure.strRelation = IIf(IsDBNull(dtr("Relation")), Space(1), dtr("Relation"))
            gEmployeeSocietyRelationStructure.strCompany = IIf(IsDBNull(dtr("Company")), Space(1), dtr("Company"))
            gEmployeeSocietyRelationStructure.strDepartment = IIf(IsDBNull(dtr("Department")), Space(1), dtr("Department"))
            gEmployeeSocietyRelationStructure.strPosition = IIf(IsDBNull(dtr("thePosition")), Space(1), dtr("thePosition"))
            gEmployeeSocietyRelationStructure.strContact = IIf(IsDBNull(dtr("Contact")), Space(1), dtr("Contact"))
            gEmployeeSocietyRelationStructure.strOther = IIf(IsDBNull(dtr("Other")), Space(1), dtr("Other"))
        End While

        dtr.Close()
    End Sub
    ''' <summary>
    ''' HitTest turns the click point into a grid position, and only clicks on a cell do anything.
    ''' Headers and empty space are ignored.
    ''' </summary>
    Private Sub DataGridSocietyRelation_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridSocietyRelation.MouseDown
        On Error Resume Next

        Dim myDataGrid As DataGrid = CType(sender, DataGrid)
        Dim hti As DataGrid.HitTestInfo
        hti = myDataGrid.HitTest(e.X, e.Y)

        If hti.Type = DataGrid.HitTestType.Cell Then
            ' Rows at or past the stored count, such as the blank new-row line, load nothing. The
            ' form below still opens in update mode and shows whatever the structure last held.
            If hti.Row < iSocietyRelation Then
                GetSocietyRelationRecord(DataGridSocietyRelation.Item(hti.Row, 0))
            End If

            EmployeeSocietyRelationStatus = AddUpdateBrowseEmployee.UpdateEmployee
            If formSocialRelation Is Nothing OrElse formSocialRelation.IsDisposed Then
                formSocialRelation = New frmSocialRelation
            End If
            formSocialRelation.Show()

            ' Puts this form into the shared formEmployee variable after the edit form has been
            ' shown.
            formEmployee = Me

        End If
    End Sub

    ''' <summary>
    ''' Walks every loaded row and asks for confirmation on each selected one. The first Yes deletes
    ''' that row, refreshes the grid and stops, so each click deletes at most one row. Example: with
    ''' rows 1 and 3 selected, No on row 1 and then Yes on row 3 deletes only row 3.
    ''' </summary>
    Private Sub btnSocialRelationDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSocialRelationDelete.Click
        On Error Resume Next
        Dim i As Integer, bChecked As Boolean
        Dim strSQL As String
        Dim cmd As IDbCommand
        bChecked = False
        For i = 0 To iSocietyRelation - 1
            If DataGridSocietyRelation.IsSelected(i) Then
                bChecked = True
                If MsgBox("确定要删除该记录吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "提示") = MsgBoxResult.Yes Then

                    strSQL = "delete * from SocietyRelation where KeyIndex=" & DataGridSocietyRelation.Item(i, 0)
                    cmd = CreateCommand(strSQL)
                    ' If the delete fails, the handler leaves without refreshing the grid and
                    ' without a message.
                    If Not ExecuteCommand(cmd) Then Exit Sub

                    FillSocietyRelationDataGrid()

                    MsgBox("记录已删除!", MsgBoxStyle.Exclamation, "删除")
                    Exit For
                End If
            End If
        Next
        ' bChecked is set by any selected row, even one whose deletion was declined, so this
        ' prompt appears only when nothing was selected.
        If bChecked = False Then
            MsgBox("请先选中要删除的记录", MsgBoxStyle.Exclamation, "提示")
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an image file and shows it. The first filter, JPG, is preselected, and
    ''' the dialog's title is set before it opens.
    ''' </summary>
    Private Sub btnPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoto.Click
        On Error Resume Next
        Dim OpenFileDlg As New OpenFileDialog
        Dim PhotoPath As String
        With OpenFileDlg
            .Filter = "JPG files(*.jpg)|*.jpg|BMP files(*.bmp)|*.bmp|GIF files(*.gif)|*.gif"
            .FilterIndex = 1
            .InitialDirectory = Application.ExecutablePath
            .Title = "选择员工图像文件"
        End With
        If OpenFileDlg.ShowDialog() = DialogResult.OK Then
            PhotoPath = OpenFileDlg.FileName
            ' Image.FromFile keeps the file open for as long as the image exists, so the chosen
            ' file stays locked while it is shown. A file that is no image is said, and its path
            ' is not kept.
            picEmployee.Image = Image.FromFile(PhotoPath)
            ' Under On Error Resume Next, a failure in FromFile carries on to this line with Err
            ' set, so this check is what stops the handler before the path is stored.
            If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
            txtPhoto.Text = PhotoPath
        End If

    End Sub

    ''' <summary>
    ''' Works like DataGridSocietyRelation_MouseDown but for work experience: a click on a cell
    ''' loads that row by its hidden key and opens frmWorkExperience in update mode.
    ''' </summary>
    Private Sub DataGridExperience_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridExperience.MouseDown
        On Error Resume Next
        Dim myDataGrid As DataGrid = CType(sender, DataGrid)
        Dim hti As DataGrid.HitTestInfo
        hti = myDataGrid.HitTest(e.X, e.Y)

        If hti.Type = DataGrid.HitTestType.Cell Then
            If hti.Row < iExperience Then
                GetExperienceRecord(DataGridExperience.Item(hti.Row, 0))
            End If

            EmployeeExperienceStatus = AddUpdateBrowseEmployee.UpdateEmployee
            If formWorkExperience Is Nothing OrElse formWorkExperience.IsDisposed Then
                formWorkExperience = New frmWorkExperience
            End If
            formWorkExperience.Show()

            formEmployee = Me


        End If
    End Sub

    ''' <summary>
    ''' Needs an employee number for the same reason as btnSocialRelationAdd_Click. It then opens
    ''' the single reused frmWorkExperience in add mode.
    ''' </summary>
    Private Sub btnWorkExperienceAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWorkExperienceAdd.Click
        On Error Resume Next
        CurrentEmployeeNumber = txtNumber.Text
        If CurrentEmployeeNumber = "" Then
            MsgBox("输入工作经历之前，请输入员工编号!", MsgBoxStyle.OKOnly, "提示")
            Exit Sub
        End If

        EmployeeExperienceStatus = AddUpdateBrowseEmployee.AddEmployee
        If formWorkExperience Is Nothing OrElse formWorkExperience.IsDisposed Then
            formWorkExperience = New frmWorkExperience
        End If
        formWorkExperience.Show()

    End Sub

    ''' <summary>
    ''' Deletes at most one selected experience row per click, identified by the hidden
    ''' ExperienceKeyIndex in column 0. The row is only deleted after confirmation, and the grid and
    ''' iExperience are refreshed before the loop stops.
    ''' </summary>
    Private Sub btnWorkExperienceDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWorkExperienceDelete.Click
        On Error Resume Next
        Dim i As Integer, bChecked As Boolean
        Dim strSQL As String
        Dim cmd As IDbCommand
        bChecked = False
        For i = 0 To iExperience - 1
            If DataGridExperience.IsSelected(i) Then
                bChecked = True
                If MsgBox("确定要删除该记录吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "提示") = MsgBoxResult.Yes Then

                    strSQL = "delete * from WorkExperience where ExperienceKeyIndex=" & DataGridExperience.Item(i, 0)
                    cmd = CreateCommand(strSQL)
                    If Not ExecuteCommand(cmd) Then Exit Sub

                    FillExperienceDataGrid()

                    MsgBox("该工作经历记录已被删除!", MsgBoxStyle.Exclamation, "删除工作经历")
                    Exit For
                End If
            End If
        Next
        If bChecked = False Then
            MsgBox("请先选中要删除的工作经历记录", MsgBoxStyle.Exclamation, "提示")
        End If
    End Sub

End Class
