' Adds trainee rows to the training identified by gTrainingStructure.iKeyIndex. On load, two combo
' boxes are filled from the shared nowEmployeeNumberName array in the same order, so item i in
' each box is the same employee. Choosing a number or a name fills in the other. Saving inserts a
' Trainee row, refreshes formTraining's trainee grid, then either clears the inputs for another
' entry or closes the form. Closing or disposing re-enables formTraining's buttons.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient


Public Class frmTrainee
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

#End Region


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmTrainee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any runtime error continues at the next statement.
        On Error Resume Next
        Dim i As Integer

        Call GetAllEmployeeNumberAndName()
        ' Both boxes are filled in array order, so a combo index is also an array index.
        For i = 0 To UBound(nowEmployeeNumberName)
            cboEmployeeNumber.Items.Add(nowEmployeeNumberName(i).strEmployeeNumber)
            cboEmployeeName.Items.Add(nowEmployeeNumberName(i).strEmployeeName)
        Next
    End Sub

    Private Sub cboEmployeeNumber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployeeNumber.SelectedIndexChanged
        On Error Resume Next
        Dim i As Integer

        ' No early exit, so if numbers repeat, the last matching entry sets the name.
        For i = 0 To UBound(nowEmployeeNumberName)
            If cboEmployeeNumber.Text = nowEmployeeNumberName(i).strEmployeeNumber Then
                cboEmployeeName.Text = nowEmployeeNumberName(i).strEmployeeName
            End If
        Next
    End Sub

    Private Sub cboEmployeeName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployeeName.SelectedIndexChanged
        On Error Resume Next
        Dim i As Integer
        ' The number already chosen stays when it is this name's, as two employees may share a name.
        If cboEmployeeNumber.SelectedIndex > -1 AndAlso cboEmployeeName.Text = nowEmployeeNumberName(cboEmployeeNumber.SelectedIndex).strEmployeeName Then Exit Sub

        For i = 0 To UBound(nowEmployeeNumberName)
            If cboEmployeeName.Text = nowEmployeeNumberName(i).strEmployeeName Then
                cboEmployeeNumber.Text = nowEmployeeNumberName(i).strEmployeeNumber
            End If
        Next
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error Resume Next
        Dim cmd As IDbCommand
        Dim strSqlCmd As String


        ' Each blank field is stored as one space. Single quotes are doubled so the text stays
        ' inside its SQL literal, e.g. O'Neil becomes 'O''Neil'. The training key is written
        ' unquoted as a number.
        strSqlCmd = "insert into Trainee(TrainingIndex,EmployeeNumber,EmployeeName,TrainingResult,TrainingFee,Other) " & _
                    "values(" & _
                    gTrainingStructure.iKeyIndex & "," & _
                    "'" & IIf(cboEmployeeNumber.Text = "", Space(1), Replace(cboEmployeeNumber.Text, "'", "''")) & "'" & "," & _
                    "'" & IIf(cboEmployeeName.Text = "", Space(1), Replace(cboEmployeeName.Text, "'", "''")) & "'" & "," & _
                    "'" & IIf(txtResult.Text = "", Space(1), Replace(txtResult.Text, "'", "''")) & "'" & "," & _
                    "'" & IIf(txtTrainingFee.Text = "", Space(1), Replace(txtTrainingFee.Text, "'", "''")) & "'" & "," & _
                    "'" & IIf(txtOther.Text = "", Space(1), Replace(txtOther.Text, "'", "''")) & "'" & ")"
        cmd = CreateCommand(strSqlCmd)
        ' If the command fails, the form stays open with the entered values kept.
        If Not ExecuteCommand(cmd) Then Exit Sub
        ' The parent grid is reloaded so the new row shows at once.
        formTraining.FillDataGridTrainee()

        '-- 询问是否继续添加
        If MsgBox("添加成功！ 是否需要继续添加 ?", _
                    vbYesNo, _
                    "提示") = vbYes Then
            Call ClearAllInputBox()
        Else
            Me.Close()
        End If
    End Sub

    '-- 清除所有输入框
    Private Sub ClearAllInputBox()
        cboEmployeeNumber.Text = ""
        cboEmployeeName.Text = ""
        txtResult.Text = ""
        txtTrainingFee.Text = ""
        txtOther.Text = ""
    End Sub

    Private Sub frmTrainee_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' This runs on Closed as well, so EnableButton may be called twice.
        Call formTraining.EnableButton()
    End Sub

    Private Sub frmTrainee_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Call formTraining.EnableButton()
    End Sub
End Class
