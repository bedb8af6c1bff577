''' <summary>
''' Lets the user add or edit one work-experience row for an employee and writes it to the
''' WorkExperience table. Shared globals decide the mode: EmployeeExperienceStatus selects insert or
''' update, CurrentEmployeeNumber supplies the owner on insert, and gEmployeeExperienceStructure
''' supplies the prefilled values and key on update. On load the inputs are cleared and, in update
''' mode, filled from that structure. Saving builds SQL text, runs it through CreateCommand and
''' ExecuteCommand, then asks formEmployee to refresh its experience grid.
''' </summary>
Public Class frmWorkExperience
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error Resume Next
        Dim ObjComm As IDbCommand
        Dim sqlstring As String

        If EmployeeExperienceStatus = AddUpdateBrowseEmployee.AddEmployee Then
            ' Each quote is doubled so it stays inside its SQL literal, and an empty box is stored
            ' as one space; for example a company O'Neil becomes 'O''Neil' and a blank one becomes
            ' ' '.
            sqlstring = "insert into WorkExperience(EmployeeNumber,StartDate,EndDate,Company,Department,thePosition,Duty,Other) values('" & Replace(CurrentEmployeeNumber, "'", "''") & "','" & _
                    txtStartDate.Value.ToShortDateString & "','" & txtEndDate.Value.ToShortDateString & "','" & _
                    IIf(txtCompany.Text = "", Space(1), Replace(txtCompany.Text, "'", "''")) & "','" & _
                    IIf(txtDepartment.Text = "", Space(1), Replace(txtDepartment.Text, "'", "''")) & "','" & _
                    IIf(txtPosition.Text = "", Space(1), Replace(txtPosition.Text, "'", "''")) & "','" & _
                    IIf(txtDuty.Text = "", Space(1), Replace(txtDuty.Text, "'", "''")) & "','" & _
                    IIf(txtOther.Text = "", Space(1), Replace(txtOther.Text, "'", "''")) & "')"
            ObjComm = CreateCommand(sqlstring)
            ' If the command fails, the form stays open and the grid is not refreshed.
            If Not ExecuteCommand(ObjComm) Then Exit Sub

            formEmployee.FillExperienceDataGrid()
            If MsgBox("添加成功！ 是否需要继续添加 ?", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                ' Clearing keeps the form open for another entry under the same employee number.
                Call ClearAllInputBox()
            Else
                Me.Close()
            End If
        ElseIf EmployeeExperienceStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            ' Only the row matching the stored key index changes, and the employee number is left
            ' as it is.
            sqlstring = "update WorkExperience set StartDate='" & txtStartDate.Value.ToShortDateString & "',EndDate='" & txtEndDate.Value.ToShortDateString & "',Company='" & _
                IIf(txtCompany.Text = "", Space(1), Replace(txtCompany.Text, "'", "''")) & "',Department='" & _
                IIf(txtDepartment.Text = "", Space(1), Replace(txtDepartment.Text, "'", "''")) & "',thePosition='" & _
                IIf(txtPosition.Text = "", Space(1), Replace(txtPosition.Text, "'", "''")) & "',Duty='" & _
                IIf(txtDuty.Text = "", Space(1), Replace(txtDuty.Text, "'", "''")) & "',Other='" & _
                IIf(txtOther.Text = "", Space(1), Replace(txtOther.Text, "'", "''")) & "' where ExperienceKeyIndex=" & gEmployeeExperienceStructure.iKeyIndex

            ObjComm = CreateCommand(sqlstring)
            If Not ExecuteCommand(ObjComm) Then Exit Sub
            formEmployee.FillExperienceDataGrid()
            MsgBox("修改成功!", MsgBoxStyle.Information, "修改员工工作经历")
            Me.Close()
        End If
    End Sub

    Private Sub ClearAllInputBox()
        txtStartDate.Value = Now
        txtEndDate.Value = Now
        txtCompany.Text = ""
        txtDepartment.Text = ""
        txtPosition.Text = ""
        txtDuty.Text = ""
        txtOther.Text = ""
    End Sub

    ''' <summary>
    ''' Clearing first means add mode opens with both dates set to now and empty text boxes.
    ''' </summary>
    Private Sub frmWorkExperience_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Call ClearAllInputBox()
        If EmployeeExperienceStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            Call FillControlBox()
        End If
    End Sub

    Private Sub FillControlBox()
        ' Trim strips the single space saved for empty fields, so those boxes show blank again.
        txtStartDate.Value = CDate(Trim(gEmployeeExperienceStructure.strStartDate))
        txtEndDate.Value = CDate(Trim(gEmployeeExperienceStructure.strEndDate))
        txtCompany.Text = Trim(gEmployeeExperienceStructure.strCompany)
        txtDepartment.Text = Trim(gEmployeeExperienceStructure.strDepartment)
        txtPosition.Text = Trim(gEmployeeExperienceStructure.strPosition)
        txtDuty.Text = Trim(gEmployeeExperienceStructure.strDuty)
        txtOther.Text = Trim(gEmployeeExperienceStructure.strOther)
    End Sub

End Class
