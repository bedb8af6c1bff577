''' <summary>
''' Manages accounts in the UserList table through one editable combo box of user names. It loads
''' the names when the form opens, deletes a chosen user, clears a user's password, and opens a
''' separate form for adding a user. Each action builds SQL text, gets a command from CreateCommand
''' and runs it. A deletion then reloads the list through FillUserList.
''' </summary>
Public Class frmUser
    Inherits System.Windows.Forms.Form

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Show opens the new-user form without waiting, so this form stays usable while that one
        ' is open.
        Dim f As New frmNewUser
        f.Show()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmUser_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Escape closes the form, just as the Exit button does.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillUserList()
    End Sub
    Public Sub FillUserList()
        ' A failed query is shown, and the list stays empty.
        On Error Resume Next
        Dim Sql As String
        Dim Cmd As IDbCommand
        Dim r As IDataReader
        Sql = "select * from UserList"
        Cmd = CreateCommand(Sql)
        r = Cmd.ExecuteReader
        ' This check runs right after ExecuteReader, so a failed query exits before the old items
        ' are cleared; errors after this point are passed over silently.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        ' Clearing first lets the method run again, as after a deletion, without listing any name
        ' twice.
        cboUserName.Items.Clear()
        Do While r.Read
            cboUserName.Items.Add(r("UserName"))
        Loop
        r.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        ' The combo box is editable, so this tests the typed text, not only a listed name, in any
        ' letter case, as the database matches names.
        If LCase(cboUserName.Text) = "admin" Then
            MsgBox("管理员账号 Admin 不能被删除!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        If cboUserName.Text <> "" Then
            Dim Sql As String
            Dim Cmd As IDbCommand
            ' Doubling each apostrophe keeps a name that contains one inside the quoted SQL
            ' string.
            Sql = "delete * from UserList where UserName='" & Replace(cboUserName.Text, "'", "''") & "'"
            Cmd = CreateCommand(Sql)
            If Not ExecuteCommand(Cmd) Then Exit Sub
            ' The name is read here before the box is cleared, then the reload drops the deleted
            ' user from the list.
            MsgBox("用户 " & cboUserName.Text & " 已被删除!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "删除")
            cboUserName.Text = ""
            Call FillUserList()
        Else
            MsgBox("请选择要删除的用户名", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
        End If
    End Sub

    Private Sub btnDeletePWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePWD.Click
        On Error Resume Next
        If cboUserName.Text <> "" Then
            Dim Sql As String
            Dim Cmd As IDbCommand
            ' Unlike deletion, this matches the name with its surrounding spaces trimmed, and it
            ' sets the password to an empty string.
            Sql = "update UserList set ePassword='' where UserName='" & Replace(Trim(cboUserName.Text), "'", "''") & "'"
            Cmd = CreateCommand(Sql)
            If Not ExecuteCommand(Cmd) Then Exit Sub
            MsgBox("用户 " & cboUserName.Text & " 的密码已被清空!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "提示")
        Else
            MsgBox("请选择要清空密码的用户名", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
        End If
    End Sub
End Class
