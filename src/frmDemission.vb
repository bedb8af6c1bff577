''' <summary>
''' Records an employee's departure: in add mode it inserts a Demission row and sets that employee's
''' Status in Employee, and in update mode it rewrites the Demission row chosen by
''' gDemissionStructure.iKeyIndex. The global EmployeeDemissionStatus picks the mode, and for
''' updates gDemissionStructure must be filled before Load copies it into the controls. Load fills
''' both combo boxes from nowEmployeeNumberName in one pass, so an item's index in either box
''' matches its array index, and the selection handlers keep number and name in step. Saving,
''' disposing and closing all call back into formDemissionList.
''' </summary>
Public Class frmDemission
    Private Sub frmDemission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        Dim z As Integer
        'clear all input controls data  
        ClearAllInputBox()
        GetAllEmployeeNumberAndName()

        ' Both boxes get the same entry at the same position, which lets the name handler index
        ' nowEmployeeNumberName with the number box's SelectedIndex.
        For z = 0 To nowEmployeeNumberName.Length - 1
            cboEmployeeNumber.Items.Add(nowEmployeeNumberName(z).strEmployeeNumber)
            cboEmployeeName.Items.Add(nowEmployeeNumberName(z).strEmployeeName)
        Next

        ' In add mode the controls keep the blank values and current date set by ClearAllInputBox.
        If EmployeeDemissionStatus = AddUpdateBrowseEmployee.UpdateEmployee Then

            FillControlBox()

        End If

    End Sub

    Private Sub FillControlBox()

        '员工离职结构体中编号//名称//离职日期//原因

        cboEmployeeNumber.Text = gDemissionStructure.strEmployeeNumber
        cboEmployeeName.Text = gDemissionStructure.strEmployeeName
        ' CDate parses the stored text with the current culture, the same format ToShortDateString
        ' writes when saving.
        txtDemissionDate.Value = CDate(gDemissionStructure.strDemissionDate)
        cboDemissionReason.Text = gDemissionStructure.strDemissionReason
        txtOther.Text = gDemissionStructure.strOther

    End Sub

    Private Sub ClearAllInputBox()

        cboEmployeeNumber.Text = ""
        cboEmployeeName.Text = ""
        txtDemissionDate.Value = Now
        cboDemissionReason.Text = ""
        txtOther.Text = ""

    End Sub

    Private Function SqlText(ByVal value As String) As String
        ' Doubles each single quote so the text stays inside its SQL string literal, e.g. a'b
        ' becomes a''b.
        Return Replace(value, "'", "''")
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error Resume Next
        Dim strSQL As String
        Dim cmdSQL As IDbCommand
        Dim Response As Integer

        If EmployeeDemissionStatus = AddUpdateBrowseEmployee.AddEmployee Then
            ' Any empty text field is written as a single space rather than an empty string, and
            ' the date is sent as short-date text.
            strSQL = "insert into Demission(EmployeeNumber,pName,DemissionDate,DemissionReason,Other) values('" & IIf(cboEmployeeNumber.Text = "", Space(1), SqlText(cboEmployeeNumber.Text)) & "','" & IIf(cboEmployeeName.Text = "", Space(1), SqlText(cboEmployeeName.Text)) & "','" & txtDemissionDate.Value.ToShortDateString() & "','" & IIf(cboDemissionReason.Text = "", Space(1), SqlText(cboDemissionReason.Text)) & "','" & IIf(txtOther.Text = "", Space(1), SqlText(txtOther.Text)) & "')"
            cmdSQL = CreateCommand(strSQL)
            If Not ExecuteCommand(cmdSQL) Then Exit Sub
            ' Marks the employee as departed by matching eNumber against the typed employee
            ' number, once the insert is saved.
            strSQL = "update Employee set Status='离职' where eNumber='" & SqlText(cboEmployeeNumber.Text) & "'"
            cmdSQL = CreateCommand(strSQL)
            If Not ExecuteCommand(cmdSQL) Then Exit Sub

            ' Yes clears the form for another entry and leaves it open; No disposes it.
            Response = MsgBox("添加成功！ 是否需要继续添加 ?", MsgBoxStyle.YesNo, "提示")

            If Response = MsgBoxResult.Yes Then
                ClearAllInputBox()
            Else
                Me.Dispose()
            End If

        ElseIf EmployeeDemissionStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            ' The row is found by the key index loaded with gDemissionStructure, so changing the
            ' employee number here does not move the update to another row.
            strSQL = "update Demission set EmployeeNumber='" & IIf(cboEmployeeNumber.Text = "", Space(1), SqlText(cboEmployeeNumber.Text)) & "',pName='" & IIf(cboEmployeeName.Text = "", Space(1), SqlText(cboEmployeeName.Text)) & "',DemissionDate='" & txtDemissionDate.Value.ToShortDateString() & "',DemissionReason='" & IIf(cboDemissionReason.Text = "", Space(1), SqlText(cboDemissionReason.Text)) & "',Other='" & IIf(txtOther.Text = "", Space(1), SqlText(txtOther.Text)) & "' where DemissionKeyIndex=" & gDemissionStructure.iKeyIndex
            cmdSQL = CreateCommand(strSQL)
            If Not ExecuteCommand(cmdSQL) Then Exit Sub
            MsgBox("修改成功!", MsgBoxStyle.Information, "修改")
            Me.Dispose()
        End If
        ' Runs after either save path, including after Me.Dispose, so the list grid is refreshed
        ' even when this form is already gone.
        formDemissionList.FillDataGridDemission()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub cboEmployeeNumber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployeeNumber.SelectedIndexChanged

        Dim x As Integer

        For x = 0 To nowEmployeeNumberName.Length - 1
            ' The loop has no early exit, so if numbers repeat the last match sets the name.
            If cboEmployeeNumber.Text = nowEmployeeNumberName(x).strEmployeeNumber Then
                cboEmployeeName.Text = nowEmployeeNumberName(x).strEmployeeName
            End If
        Next

    End Sub


    Private Sub cboEmployeeName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployeeName.SelectedIndexChanged

        Dim x As Integer
        ' The number already chosen stays when it is this name's, as two employees may share a name.
        If cboEmployeeNumber.SelectedIndex > -1 AndAlso cboEmployeeName.Text = nowEmployeeNumberName(cboEmployeeNumber.SelectedIndex).strEmployeeName Then Exit Sub

        ' With a shared name and no fitting number selected, the last matching entry's number
        ' wins.
        For x = 0 To nowEmployeeNumberName.Length - 1
            If cboEmployeeName.Text = nowEmployeeNumberName(x).strEmployeeName Then
                cboEmployeeNumber.Text = nowEmployeeNumberName(x).strEmployeeNumber
            End If
        Next


    End Sub

    Private Sub frmDemission_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Escape closes the form the same way as the exit button.
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Dispose()
        End If
    End Sub


    Private Sub frmDemission_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Dispose raises this event, so every exit path that disposes the form re-enables the
        ' list's buttons.
        formDemissionList.EnableButton()

    End Sub

    Private Sub frmDemission_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        formDemissionList.EnableButton()
    End Sub
End Class
