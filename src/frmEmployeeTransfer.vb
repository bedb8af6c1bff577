''' <summary>
''' A dialog for adding or editing one employee transfer record. On load it fills the employee
''' number and name combos from the shared nowEmployeeNumberName array, and the department and
''' position combos from database tables. In update mode it copies the shared
''' gEmployeeTransferStructure into the controls. Save builds an insert or update SQL statement
''' according to the shared EmployeeTransferStatus, runs it, and has formEmployeeTransferList
''' refresh its grid. The caller must set the mode (and, for updates, the structure) before showing
''' the form, and disposing or closing the form calls EnableButton on the list form.
''' </summary>
Public Class frmEmployeeTransfer
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

#End Region


    Private Sub frmEmployeeTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With Resume Next, an error inside a called procedure that has no handler of its own,
        ' such as FillControlBox, returns here at the statement after that call, so the rest of
        ' that procedure is skipped.
        On Error Resume Next


        '获得所有的员工编号和员工姓名。
        Call modPublic.GetAllEmployeeNumberAndName()
        Dim i As Integer
        ' Both combos are filled in array order, so item index i in either combo matches
        ' nowEmployeeNumberName(i); cboEmployeeName_SelectedIndexChanged relies on this to look up
        ' the selected number's entry.
        For i = 0 To nowEmployeeNumberName.Length - 1
            Me.cboEmployeeNumber.Items.Add(nowEmployeeNumberName(i).strEmployeeNumber)
            Me.cboEmployeeName.Items.Add(nowEmployeeNumberName(i).strEmployeeName)
        Next i
        '获得所有的职位。
        Call GetAllPosition()
        '获得所有的部门。
        Call GetAllDepartment()

        '---修改员工调动---
        If EmployeeTransferStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            '如果是修改员工调动的话。
            Call FillControlBox()

        End If

    End Sub

    '填充所有的控件。
    Private Sub FillControlBox()
        ' The number is set before the name, so if the name combo's change handler runs, it finds
        ' this number already chosen and keeps it even when another employee has the same name.
        Me.cboEmployeeNumber.Text = gEmployeeTransferStructure.strEmployeeNumber
        Me.cboEmployeeName.Text = gEmployeeTransferStructure.strEmployeeName
        ' If the stored date string cannot be converted, the error goes up to the Load handler,
        ' and the fields below are left unfilled.
        Me.txtTransferDate.Value = CDate(gEmployeeTransferStructure.strTransferDate)
        Me.txtTransferReason.Text = gEmployeeTransferStructure.strTransferReason
        Me.cboOriginalDepartment.Text = gEmployeeTransferStructure.strOriginalDepartment
        Me.cboTransferDepartment.Text = gEmployeeTransferStructure.strTransferDepartment
        Me.cboOriginalPosition.Text = gEmployeeTransferStructure.strOriginalPosition
        Me.cboTransferPosition.Text = gEmployeeTransferStructure.strTransferPosition
        Me.txtOther.Text = gEmployeeTransferStructure.strOther
    End Sub

    '清除所有的文本框。
    Private Sub ClearAllInputBox()
        Me.cboEmployeeNumber.Text = ""
        Me.cboEmployeeName.Text = ""
        ' The date picker cannot be blank, so it is reset to the current date and time rather than
        ' cleared.
        Me.txtTransferDate.Value = Now
        Me.txtTransferReason.Text = ""
        Me.cboOriginalDepartment.Text = ""
        Me.cboTransferDepartment.Text = ""
        Me.cboOriginalPosition.Text = ""
        Me.cboTransferPosition.Text = ""
        Me.txtOther.Text = ""
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error Resume Next

        Dim cmdTransfer As IDbCommand
        Dim strSqlTransfer As String

        If EmployeeTransferStatus = AddUpdateBrowseEmployee.AddEmployee Then '添加员工调动
            ' Each text field has its single quotes doubled so it fits inside a quoted SQL
            ' literal, for example O'Neil becomes 'O''Neil', and an empty field is stored as one
            ' space. The date is written as ToShortDateString, so its format follows the current
            ' culture settings.
            strSqlTransfer = "insert into EmployeeTransfer(" & _
                    "EmployeeNumber,pName,TransferDate,TransferReason,OriginalDepartment,TransferDepartment,OriginalPosition,TransferPosition,Other" & _
                    ") values(" & _
                    "'" & IIf(Me.cboEmployeeNumber.Text = "", Space(1), Replace(Me.cboEmployeeNumber.Text, "'", "''")) & "','" & _
                    IIf(Me.cboEmployeeName.Text = "", Space(1), Replace(Me.cboEmployeeName.Text, "'", "''")) & "','" & _
                    Me.txtTransferDate.Value.ToShortDateString & "','" & _
                    IIf(Me.txtTransferReason.Text = "", Space(1), Replace(Me.txtTransferReason.Text, "'", "''")) & "','" & _
                    IIf(Me.cboOriginalDepartment.Text = "", Space(1), Replace(Me.cboOriginalDepartment.Text, "'", "''")) & "','" & _
                    IIf(Me.cboTransferDepartment.Text = "", Space(1), Replace(Me.cboTransferDepartment.Text, "'", "''")) & "','" & _
                    IIf(Me.cboOriginalPosition.Text = "", Space(1), Replace(Me.cboOriginalPosition.Text, "'", "''")) & "','" & _
                    IIf(Me.cboTransferPosition.Text = "", Space(1), Replace(Me.cboTransferPosition.Text, "'", "''")) & "','" & _
                    IIf(Me.txtOther.Text = "", Space(1), Replace(Me.txtOther.Text, "'", "''")) & "')"

            cmdTransfer = CreateCommand(strSqlTransfer)
            ' On a failed insert the handler stops here, so the grid is not refreshed and the
            ' typed values stay in the form.
            If Not ExecuteCommand(cmdTransfer) Then Exit Sub

            '--- 重新显示所有的员工调动记录 ---

            Call formEmployeeTransferList.FillDataGridTransfer()

            ' On Yes the form stays open in add mode with the fields cleared, ready for the next
            ' transfer.
            If MsgBox("添加成功！ 是否需要继续添加 ?", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                '清除所有的文本框。
                Call ClearAllInputBox()
            Else
                ' Disposing closes the form and raises Disposed, which re-enables the list form's
                ' buttons.
                Me.Dispose()
            End If

        ElseIf EmployeeTransferStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            '如果是修改员工调动的话。
            strSqlTransfer = "update EmployeeTransfer set " & _
                    "EmployeeNumber='" & IIf(Me.cboEmployeeNumber.Text = "", Space(1), Replace(Me.cboEmployeeNumber.Text, "'", "''")) & "'," & _
                    "pName='" & IIf(Me.cboEmployeeName.Text = "", Space(1), Replace(Me.cboEmployeeName.Text, "'", "''")) & "'," & _
                    "TransferDate='" & Me.txtTransferDate.Value.ToShortDateString & "'," & _
                    "TransferReason='" & IIf(Me.txtTransferReason.Text = "", Space(1), Replace(Me.txtTransferReason.Text, "'", "''")) & "'," & _
                    "OriginalDepartment='" & IIf(Me.cboOriginalDepartment.Text = "", Space(1), Replace(Me.cboOriginalDepartment.Text, "'", "''")) & "'," & _
                     "TransferDepartment='" & IIf(Me.cboTransferDepartment.Text = "", Space(1), Replace(Me.cboTransferDepartment.Text, "'", "''")) & "'," & _
                    "OriginalPosition='" & IIf(Me.cboOriginalPosition.Text = "", Space(1), Replace(Me.cboOriginalPosition.Text, "'", "''")) & "'," & _
                    "TransferPosition='" & IIf(Me.cboTransferPosition.Text = "", Space(1), Replace(Me.cboTransferPosition.Text, "'", "''")) & "'," & _
                    "Other='" & IIf(Me.txtOther.Text = "", Space(1), Replace(Me.txtOther.Text, "'", "''")) & "'" & _
                    " where TransferKeyIndex=" & gEmployeeTransferStructure.iKeyIndex

            ' The row to change is chosen by gEmployeeTransferStructure.iKeyIndex, which is
            ' appended unquoted as a number. Every column is rewritten from the controls, with the
            ' same quote doubling and one-space rule as the insert.
            cmdTransfer = CreateCommand(strSqlTransfer)
            If Not ExecuteCommand(cmdTransfer) Then Exit Sub

            '--- 重新显示所有的员工调动记录 ---
            Call formEmployeeTransferList.FillDataGridTransfer()

            ' The success message is shown only after the grid refresh, and the form is then
            ' disposed, so edit mode has no continue option.
            MsgBox("修改成功!", MsgBoxStyle.Information, "修改")
            Me.Dispose()
        End If
    End Sub

    '--- 获得所有的职位 ---
    Private Sub GetAllPosition()
        On Error Resume Next

        Dim cmdGetAllPosition As IDbCommand
        Dim drGetAllPosition As IDataReader
        Dim strSqlGetAllPosition As String

        strSqlGetAllPosition = "select * from ePosition"
        cmdGetAllPosition = CreateCommand(strSqlGetAllPosition)
        drGetAllPosition = cmdGetAllPosition.ExecuteReader

        '清空职位下拉框中的所有值。
        Me.cboOriginalPosition.Items.Clear()
        ' Both position combos get the same list, so the original and new positions are chosen
        ' from one set of names.
        Me.cboTransferPosition.Items.Clear()
        While drGetAllPosition.Read
            Me.cboOriginalPosition.Items.Add(drGetAllPosition("PositionName"))
            Me.cboTransferPosition.Items.Add(drGetAllPosition("PositionName"))
        End While

        ' With most ADO.NET providers, an open reader blocks other commands on its connection, so
        ' it is closed before the department query runs.
        drGetAllPosition.Close()
    End Sub

    '--- 获得所有的部门 ---
    Private Sub GetAllDepartment()
        On Error Resume Next

        Dim cmdGetAllDepartment As IDbCommand
        Dim drGetAllDepartment As IDataReader
        Dim strSqlGetAllDepartment As String

        strSqlGetAllDepartment = "select * from Department"
        cmdGetAllDepartment = CreateCommand(strSqlGetAllDepartment)
        drGetAllDepartment = cmdGetAllDepartment.ExecuteReader

        '清空部门下拉框中的所有值。
        Me.cboOriginalDepartment.Items.Clear()
        Me.cboTransferDepartment.Items.Clear()
        While drGetAllDepartment.Read
            Me.cboOriginalDepartment.Items.Add(drGetAllDepartment("DepartmentName"))
            Me.cboTransferDepartment.Items.Add(drGetAllDepartment("DepartmentName"))
        End While

        ' As with positions, the reader is closed so later commands can use the connection.
        drGetAllDepartment.Close()
    End Sub

    '--- 退出该窗体 ---
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Exiting discards any unsaved input; the Disposed handler still re-enables the list
        ' form's buttons.
        Me.Dispose()
    End Sub

    Private Sub cboEmployeeNumber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployeeNumber.SelectedIndexChanged
        On Error Resume Next

        '--- 员工编号改变的时候自动改变所选择的员工编号对应的员工姓名。
        Dim i As Integer
        ' The loop does not stop at the first match, so the last entry with this number wins.
        ' Typed text that matches no number leaves the name unchanged.
        For i = 0 To nowEmployeeNumberName.Length - 1
            If Me.cboEmployeeNumber.Text = nowEmployeeNumberName(i).strEmployeeNumber Then
                Me.cboEmployeeName.Text = nowEmployeeNumberName(i).strEmployeeName
            End If
        Next
    End Sub

    Private Sub cboEmployeeName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployeeName.SelectedIndexChanged
        On Error Resume Next

        '--- 员工姓名改变的时候自动改变所选择的员工姓名对应的员工编号。
        Dim i As Integer
        ' The number already chosen stays when it is this name's, as two employees may share a name.
        If cboEmployeeNumber.SelectedIndex > -1 AndAlso cboEmployeeName.Text = nowEmployeeNumberName(cboEmployeeNumber.SelectedIndex).strEmployeeName Then Exit Sub
        ' Otherwise the last entry with this name sets the number. For example, if the same name
        ' is stored at indexes 3 and 7, the number from index 7 is shown unless index 3 was
        ' already selected.
        For i = 0 To nowEmployeeNumberName.Length - 1
            If Me.cboEmployeeName.Text = nowEmployeeNumberName(i).strEmployeeName Then
                Me.cboEmployeeNumber.Text = nowEmployeeNumberName(i).strEmployeeNumber
            End If
        Next
    End Sub

    Private Sub frmEmployeeTransfer_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Runs whenever the form is disposed, whether by Save, Exit or the framework, so the list
        ' form's buttons are restored on every exit path.
        formEmployeeTransferList.EnableButton()
    End Sub

    Private Sub frmEmployeeTransfer_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Closing from the title bar also lands here, so the list form's buttons come back even
        ' when the form is closed without Save or Exit.
        formEmployeeTransferList.EnableButton()
    End Sub
End Class
