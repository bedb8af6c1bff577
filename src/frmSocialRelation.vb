' Adds or edits one social-relation record for an employee, with the mode read from the shared
' EmployeeSocietyRelationStatus. In update mode, loading the form copies the stored values from
' gEmployeeSocietyRelationStructure into the text boxes. Saving builds a parameterized insert or
' update from those boxes, runs it, and then refreshes the grid on formEmployee.
Option Strict Off
Option Explicit On
Public Class frmSocialRelation
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		
		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
		
	End Sub

	''' <summary>
	''' Only the add and update statuses do anything here; any other status leaves the click without
	''' effect.
	''' </summary>
	Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click
		Dim Sql As String
		Dim mCommand As System.Data.IDbCommand
		
		On Error Resume Next
		If EmployeeSocietyRelationStatus = AddUpdateBrowseEmployee.AddEmployee Then
			Sql = "insert into SocietyRelation(EmployeeNumber,sName,Relation,Company,Department,thePosition,Contact,Other) values(@EmployeeNumber,@sName,@Relation,@Company,@Department,@thePosition,@Contact,@Other)"
			mCommand = CreateCommand(Sql)
			' An insert ties the new row to the employee through CurrentEmployeeNumber, while an
			' update matches on KeyIndex alone and leaves the employee number unchanged.
			AddParameter(mCommand, "@EmployeeNumber", CurrentEmployeeNumber)
			AddRelationParameters(mCommand)
			' If ExecuteCommand returns False, the grid refresh and message are skipped, so the
			' form stays open and the typed values are kept.
			If Not ExecuteCommand(mCommand) Then Exit Sub
			formEmployee.FillSocietyRelationDataGrid()
			' Answering Yes clears the boxes for another insert in the same add mode, still for
			' the same CurrentEmployeeNumber.
			If MsgBox("添加成功！ 是否需要继续添加 ?", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
				ClearAllInputBox()
			Else
				Close()
			End If
		ElseIf EmployeeSocietyRelationStatus = AddUpdateBrowseEmployee.UpdateEmployee Then 
			Sql = "update SocietyRelation set sName=@sName,Relation=@Relation,Company=@Company,Department=@Department,thePosition=@thePosition,Contact=@Contact,Other=@Other where KeyIndex=@KeyIndex"
			mCommand = CreateCommand(Sql)
			AddRelationParameters(mCommand)
			' The key comes from the same gEmployeeSocietyRelationStructure record that
			' FillControlBox loaded, so the edited row is the one shown.
			AddParameter(mCommand, "@KeyIndex", gEmployeeSocietyRelationStructure.iKeyIndex)
			If Not ExecuteCommand(mCommand) Then Exit Sub
			formEmployee.FillSocietyRelationDataGrid()
			MsgBox("修改成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "修改")
			Close()
		End If
	End Sub
	
	''' <summary>
	''' An empty box is sent as a single space, so a blank Department is stored as " " rather than
	''' "".
	''' </summary>
	Private Sub AddRelationParameters(ByVal command As System.Data.IDbCommand)
		AddParameter(command, "@sName", IIf(txtName.Text = "", Space(1), txtName.Text))
		AddParameter(command, "@Relation", IIf(txtRelation.Text = "", Space(1), txtRelation.Text))
		AddParameter(command, "@Company", IIf(txtCompany.Text = "", Space(1), txtCompany.Text))
		AddParameter(command, "@Department", IIf(txtDepartment.Text = "", Space(1), txtDepartment.Text))
		AddParameter(command, "@thePosition", IIf(txtPosition.Text = "", Space(1), txtPosition.Text))
		AddParameter(command, "@Contact", IIf(txtContact.Text = "", Space(1), txtContact.Text))
		AddParameter(command, "@Other", IIf(txtOther.Text = "", Space(1), txtOther.Text))
	End Sub
	
	Private Sub AddParameter(ByVal command As System.Data.IDbCommand, ByVal name As String, ByVal value As Object)
		' Creating the parameter through the command lets it match whatever IDbCommand type
		' CreateCommand returns.
		Dim parameter As System.Data.IDbDataParameter = command.CreateParameter()
		parameter.ParameterName = name
		parameter.Value = value
		command.Parameters.Add(parameter)
	End Sub
	
	Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
		Close()
	End Sub
	
	Private Sub ClearAllInputBox()
		txtName.Text = ""
		txtRelation.Text = ""
		txtCompany.Text = ""
		txtDepartment.Text = ""
		txtPosition.Text = ""
		txtContact.Text = ""
		txtOther.Text = ""
	End Sub
	
	Private Sub frmSocialRelation_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		' Add mode leaves every box empty.
		If EmployeeSocietyRelationStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
			Call FillControlBox()
		End If
	End Sub
	
	Private Sub FillControlBox()
		On Error Resume Next
		' Trim strips padding, including the single-space placeholder that AddRelationParameters
		' stores for blank fields.
		txtName.Text = Trim(gEmployeeSocietyRelationStructure.strName)
		txtRelation.Text = Trim(gEmployeeSocietyRelationStructure.strRelation)
		txtCompany.Text = Trim(gEmployeeSocietyRelationStructure.strCompany)
		txtDepartment.Text = Trim(gEmployeeSocietyRelationStructure.strDepartment)
		txtPosition.Text = Trim(gEmployeeSocietyRelationStructure.strPosition)
		txtContact.Text = Trim(gEmployeeSocietyRelationStructure.strContact)
		txtOther.Text = Trim(gEmployeeSocietyRelationStructure.strOther)
	End Sub
	
End Class
