' Implements the employee form's close, load and save behaviour around the shared record
' curEmployee, whose handling depends on the mode held in EmployeeFormStatus. On load, the form
' fills its lookup lists and sets which buttons are enabled, then either copies curEmployee into
' the input controls and fills five related grids, or clears every box for a new entry. Saving
' runs the other way: required fields are checked, every control is copied back into curEmployee,
' and the add or update routine writes it. After a successful write the main form's grid is
' refreshed. Empty inputs are stored as a single space (or "无") and trimmed away again on reload.
Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the form without saving; edits not yet saved through btnSave are discarded.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Form-level key handler: Escape closes the form the same way as btnExit, with no save.
    ''' </summary>
    Private Sub frmEmployee_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
        End If
    End Sub

    ' 保存员工信息
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A runtime error no longer aborts the handler; execution continues with the following
        ' statement, so later steps run even if an earlier one raised.
        On Error Resume Next

        ' Only number, name, department and status are required, and only the empty string is
        ' rejected, so a value made only of spaces passes. Focus moves to the first missing field
        ' and nothing is saved.
        If txtNumber.Text = "" Then
            MsgBox("员工编号不能为空!", MsgBoxStyle.Exclamation, "提示")
            txtNumber.Focus()
            Exit Sub
        End If

        If txtName.Text = "" Then
            MsgBox("员工姓名不能为空!", MsgBoxStyle.Exclamation, "提示")
            txtName.Focus()
            Exit Sub
        End If

        If cboDepartment.Text = "" Then
            MsgBox("员工所属部门不能为空!", MsgBoxStyle.Exclamation, "提示")
            cboDepartment.Focus()
            Exit Sub
        End If

        If cboStatus.Text = "" Then
            MsgBox("员工在职状态不能为空!", MsgBoxStyle.Exclamation, "提示")
            cboStatus.Focus()
            Exit Sub
        End If

        ' Add mode: if the insert reports failure, the handler exits with the form still open. If
        ' it succeeds, Yes clears the boxes for another entry and No refreshes the main grid and
        ' closes.
        If EmployeeFormStatus = AddUpdateBrowseEmployee.AddEmployee Then
            getEmployeeInfoFromControls()
            If Not AddNewEmployeeToDatabase() Then Exit Sub
            If MsgBox("添加成功！ 是否需要继续添加 ?", MsgBoxStyle.YesNo, "提示") = vbYes Then
                ClearAllInputBox()
            Else
                formMain.FillMainDataGrid()
                Me.Dispose()
            End If
        ElseIf EmployeeFormStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            ' Update mode writes the edited record, confirms, refreshes the main grid and closes
            ' the form.
            getEmployeeInfoFromControls()
            If Not UpdateEmployeeToDatabase() Then Exit Sub
            MsgBox("保存成功!", MsgBoxStyle.Information, "修改员工信息")
            formMain.FillMainDataGrid()
            Me.Dispose()
        ElseIf EmployeeFormStatus = AddUpdateBrowseEmployee.BrowseEmployee Then
            ' Browse mode also saves through the update routine, but the form stays open so the
            ' user can keep moving between records with the navigation buttons.
            getEmployeeInfoFromControls()
            If Not UpdateEmployeeToDatabase() Then Exit Sub
            MsgBox("保存成功!", MsgBoxStyle.Information, "修改员工信息")
        End If

        ' Reached in every mode once the save succeeded, so the browse and add-and-continue paths
        ' also get their main-grid refresh here.
        formMain.FillMainDataGrid()


    End Sub

    ''' <summary>
    ''' Copies every input control into curEmployee before a write. Date pickers are turned into
    ''' short-date strings, and all other fields are copied as text.
    ''' </summary>
    Private Sub getEmployeeInfoFromControls()
        On Error Resume Next
        ' An empty box is stored as one space rather than an empty string. FillInputBox trims on
        ' reload, so an empty English name saved as " " comes back as "".
        curEmployee.strNumber = IIf(txtNumber.Text = "", Space(1), txtNumber.Text)
        curEmployee.strName = IIf(txtName.Text = "", Space(1), txtName.Text)
        curEmployee.strEnglishName = IIf(txtEnglishName.Text = "", Space(1), txtEnglishName.Text)
        curEmployee.strSex = IIf(cboSex.Text = "", Space(1), cboSex.Text)
        curEmployee.strDepartment = IIf(cboDepartment.Text = "", Space(1), cboDepartment.Text)
        ' Position and title default to "无" instead of a space, so an unfilled position reloads
        ' showing "无" rather than blank.
        curEmployee.strPosition = IIf(cboPosition.Text = "", "无", cboPosition.Text)
        curEmployee.strTitle = IIf(cboTitle.Text = "", "无", cboTitle.Text)
        ' ToShortDateString follows the current culture's date format, and FillInputBox parses the
        ' value back with CDate under the same culture.
        curEmployee.strComeDate = txtComeDate.Value.ToShortDateString
        curEmployee.strBirthday = txtBirthday.Value.ToShortDateString
        curEmployee.strPersonalID = IIf(txtPersonalID.Text = "", Space(1), txtPersonalID.Text)
        curEmployee.strStatus = IIf(cboStatus.Text = "", Space(1), cboStatus.Text)
        curEmployee.strNationality = IIf(txtNationality.Text = "", Space(1), txtNationality.Text)
        curEmployee.strBirthplace = IIf(txtBirthplace.Text = "", Space(1), txtBirthplace.Text)
        curEmployee.strMarried = IIf(cboMarried.Text = "", Space(1), cboMarried.Text)
        curEmployee.strPolitical = IIf(cboPolitical.Text = "", Space(1), cboPolitical.Text)
        curEmployee.strForeignLanguage = IIf(txtForeignLanguage.Text = "", Space(1), txtForeignLanguage.Text)
        curEmployee.strPassportID = IIf(txtPassportID.Text = "", Space(1), txtPassportID.Text)
        ' Passport and graduation dates come from text boxes, so they are stored exactly as typed,
        ' with no date parsing or validation.
        curEmployee.strPassportDate = IIf(txtPassportDate.Text = "", Space(1), txtPassportDate.Text)
        curEmployee.strStrongSuit = IIf(txtStrongSuit.Text = "", Space(1), txtStrongSuit.Text)
        curEmployee.strContractNumber = IIf(txtContractNumber.Text = "", Space(1), txtContractNumber.Text)
        curEmployee.strContractStartDate = txtContractStartDate.Value.ToShortDateString
        curEmployee.strContractEndDate = txtContractEndDate.Value.ToShortDateString
        curEmployee.strHukou = IIf(txtHukou.Text = "", Space(1), txtHukou.Text)
        curEmployee.strPicturePath = IIf(txtPhoto.Text = "", Space(1), txtPhoto.Text)
        ' 第一学士
        curEmployee.strFirstBachelor = IIf(cboFirstBachelor.Text = "", Space(1), cboFirstBachelor.Text)
        curEmployee.strFirstSpecialty = IIf(txtFirstSpecialty.Text = "", Space(1), txtFirstSpecialty.Text)
        curEmployee.strFirstSchool = IIf(txtFirstSchool.Text = "", Space(1), txtFirstSchool.Text)
        curEmployee.strFirstGraduationDate = IIf(txtFirstGraduationDate.Text = "", Space(1), txtFirstGraduationDate.Text)
        ' 第二学士
        curEmployee.strSecondBachelor = IIf(cboSecondBachelor.Text = "", Space(1), cboSecondBachelor.Text)
        curEmployee.strSecondSpecialty = IIf(txtSecondSpecialty.Text = "", Space(1), txtSecondSpecialty.Text)
        curEmployee.strSecondSchool = IIf(txtSecondSchool.Text = "", Space(1), txtSecondSchool.Text)
        curEmployee.strSecondGraduationDate = IIf(txtSecondGraduationDate.Text = "", Space(1), txtSecondGraduationDate.Text)
        ' 第三学士
        curEmployee.strThirdBachelor = IIf(cboThirdBachelor.Text = "", Space(1), cboThirdBachelor.Text)
        curEmployee.strThirdSpecialty = IIf(txtThirdSpecialty.Text = "", Space(1), txtThirdSpecialty.Text)
        curEmployee.strThirdSchool = IIf(txtThirdSchool.Text = "", Space(1), txtThirdSchool.Text)
        curEmployee.strThirdGraduationDate = IIf(txtThirdGraduationDate.Text = "", Space(1), txtThirdGraduationDate.Text)
        curEmployee.strOtherEducation = IIf(txtOtherEducation.Text = "", Space(1), txtOtherEducation.Text)
        curEmployee.strSalary = IIf(txtSalary.Text = "", Space(1), txtSalary.Text)
        curEmployee.strSalaryBank = IIf(txtSalaryBank.Text = "", Space(1), txtSalaryBank.Text)
        curEmployee.strSalaryBankNumber = IIf(txtSalaryBankNumber.Text = "", Space(1), txtSalaryBankNumber.Text)
        curEmployee.strSocietyNumber = IIf(txtSocietyNumber.Text = "", Space(1), txtSocietyNumber.Text)
        curEmployee.strMedicalNumber = IIf(txtMedicalNumber.Text = "", Space(1), txtMedicalNumber.Text)
        curEmployee.strHouseFundNumber = IIf(txtHouseFundNumber.Text = "", Space(1), txtHouseFundNumber.Text)
        curEmployee.strWelfareOther = IIf(txtWelfareOther.Text = "", Space(1), txtWelfareOther.Text)
        curEmployee.strHomeAddress = IIf(txtHomeAddress.Text = "", Space(1), txtHomeAddress.Text)
        curEmployee.strPostCode = IIf(txtPostCode.Text = "", Space(1), txtPostCode.Text)
        curEmployee.strMobilePhone = IIf(txtMobilePhone.Text = "", Space(1), txtMobilePhone.Text)
        curEmployee.strHomePhone = IIf(txtHomePhone.Text = "", Space(1), txtHomePhone.Text)
        curEmployee.strEmployeeEmail = IIf(txtEmail.Text = "", Space(1), txtEmail.Text)
        curEmployee.strContactOther = IIf(txtContactOther.Text = "", Space(1), txtContactOther.Text)
        curEmployee.strEmployeeOther = IIf(txtEmployeeOther.Text = "", Space(1), txtEmployeeOther.Text)
    End Sub

    ''' <summary>
    ''' The three lookup loaders run first, then the button states are set, then the boxes are
    ''' filled or cleared by mode. The error handler lets a failing loader or grid fill be skipped
    ''' without stopping the load.
    ''' </summary>
    Private Sub frmEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        GetDepartment()
        GetPosition()
        GetTitle()

        UpdateControlsStatus()
        ' Browse and Update both show an existing employee, so both load curEmployee into the
        ' controls and fill the experience, relation, transfer, rewards and training grids.
        If EmployeeFormStatus = AddUpdateBrowseEmployee.BrowseEmployee Or EmployeeFormStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            FillInputBox()
            FillExperienceDataGrid()
            FillSocietyRelationDataGrid()
            FillTransferDataGrid()
            FillRewardsDataGrid()
            FillTrainingDataGrid()
        ElseIf EmployeeFormStatus = AddUpdateBrowseEmployee.AddEmployee Then
            ' Add mode starts from cleared boxes instead of whatever curEmployee still holds.
            ClearAllInputBox()
        End If

    End Sub



    ''' <summary>
    ''' Reverse of getEmployeeInfoFromControls: copies curEmployee into the controls, trimming each
    ''' string so the single-space placeholders show as empty boxes.
    ''' </summary>
    Private Sub FillInputBox()
        On Error Resume Next
        txtNumber.Text = Trim(curEmployee.strNumber)
        txtName.Text = Trim(curEmployee.strName)
        txtEnglishName.Text = Trim(curEmployee.strEnglishName)
        cboSex.Text = Trim(curEmployee.strSex)
        cboDepartment.Text = Trim(curEmployee.strDepartment)
        cboPosition.Text = Trim(curEmployee.strPosition)
        cboTitle.Text = Trim(curEmployee.strTitle)
        ' CDate parses the stored short-date string. If it cannot be parsed, Resume Next skips the
        ' assignment and the picker keeps its previous value.
        txtComeDate.Value = CDate(Trim(curEmployee.strComeDate))
        txtBirthday.Value = CDate(Trim(curEmployee.strBirthday))
        txtPersonalID.Text = Trim(curEmployee.strPersonalID)
        cboStatus.Text = Trim(curEmployee.strStatus)
        txtNationality.Text = Trim(curEmployee.strNationality)
        txtBirthplace.Text = Trim(curEmployee.strBirthplace)
        cboMarried.Text = Trim(curEmployee.strMarried)
        cboPolitical.Text = Trim(curEmployee.strPolitical)
        txtForeignLanguage.Text = Trim(curEmployee.strForeignLanguage)
        txtPassportID.Text = Trim(curEmployee.strPassportID)
        txtPassportDate.Text = Trim(curEmployee.strPassportDate)
        txtStrongSuit.Text = Trim(curEmployee.strStrongSuit)
        txtContractNumber.Text = Trim(curEmployee.strContractNumber)
        txtContractStartDate.Value = CDate(Trim(curEmployee.strContractStartDate))
        txtContractEndDate.Value = CDate(Trim(curEmployee.strContractEndDate))
        txtHukou.Text = Trim(curEmployee.strHukou)

        ' The photo is loaded only when the trimmed path is non-empty and the file exists;
        ' otherwise the picture box and txtPhoto are left unchanged. Image.FromFile keeps the file
        ' open while the image is in use.
        If Trim(curEmployee.strPicturePath) <> "" And System.IO.File.Exists(curEmployee.strPicturePath) Then
            picEmployee.Image = Image.FromFile(Trim(curEmployee.strPicturePath))
            txtPhoto.Text = curEmployee.strPicturePath
        End If
        ' 第一学士
        cboFirstBachelor.Text = Trim(curEmployee.strFirstBachelor)
        txtFirstSpecialty.Text = Trim(curEmployee.strFirstSpecialty)
        txtFirstSchool.Text = Trim(curEmployee.strFirstSchool)
        txtFirstGraduationDate.Text = Trim(curEmployee.strFirstGraduationDate)
        ' 第二学士
        cboSecondBachelor.Text = Trim(curEmployee.strSecondBachelor)
        txtSecondSpecialty.Text = Trim(curEmployee.strSecondSpecialty)
        txtSecondSchool.Text = Trim(curEmployee.strSecondSchool)
        txtSecondGraduationDate.Text = Trim(curEmployee.strSecondGraduationDate)
        ' 第三学士
        cboThirdBachelor.Text = Trim(curEmployee.strThirdBachelor)
        txtThirdSpecialty.Text = Trim(curEmployee.strThirdSpecialty)
        txtThirdSchool.Text = Trim(curEmployee.strThirdSchool)
        txtThirdGraduationDate.Text = Trim(curEmployee.strThirdGraduationDate)
        txtOtherEducation.Text = Trim(curEmployee.strOtherEducation)
        txtSalary.Text = Trim(curEmployee.strSalary)
        txtSalaryBank.Text = Trim(curEmployee.strSalaryBank)
        txtSalaryBankNumber.Text = Trim(curEmployee.strSalaryBankNumber)
        txtSocietyNumber.Text = Trim(curEmployee.strSocietyNumber)
        txtMedicalNumber.Text = Trim(curEmployee.strMedicalNumber)
        txtHouseFundNumber.Text = Trim(curEmployee.strHouseFundNumber)
        txtWelfareOther.Text = Trim(curEmployee.strWelfareOther)
        txtHomeAddress.Text = Trim(curEmployee.strHomeAddress)
        txtPostCode.Text = Trim(curEmployee.strPostCode)
        txtMobilePhone.Text = Trim(curEmployee.strMobilePhone)
        txtHomePhone.Text = Trim(curEmployee.strHomePhone)
        txtEmail.Text = Trim(curEmployee.strEmployeeEmail)
        txtContactOther.Text = Trim(curEmployee.strContactOther)
        txtEmployeeOther.Text = Trim(curEmployee.strEmployeeOther)

    End Sub

    ''' <summary>
    ''' Enables First/Last/Previous/Next only in Browse mode, where stepping through records makes
    ''' sense. Save is enabled in all three modes. Any other status value leaves the buttons as they
    ''' were.
    ''' </summary>
    Private Sub UpdateControlsStatus()
        Select Case EmployeeFormStatus


            Case AddUpdateBrowseEmployee.AddEmployee
                btnFirst.Enabled = False
                btnLast.Enabled = False
                btnPrevious.Enabled = False
                btnNext.Enabled = False
                btnSave.Enabled = True

            Case AddUpdateBrowseEmployee.BrowseEmployee
                btnFirst.Enabled = True
                btnLast.Enabled = True
                btnPrevious.Enabled = True
                btnNext.Enabled = True
                btnSave.Enabled = True

            Case AddUpdateBrowseEmployee.UpdateEmployee
                btnFirst.Enabled = False
                btnLast.Enabled = False
                btnPrevious.Enabled = False
                btnNext.Enabled = False
                btnSave.Enabled = True

        End Select
    End Sub

End Class
