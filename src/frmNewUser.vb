''' <summary>
''' 新建一个本软件用户。
''' </summary>
Public Class frmNewUser
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Statement errors here are skipped instead of raised, so a failure while building the
        ' insert does not stop the handler.
        On Error Resume Next
        Dim cmd As IDbCommand
        If txtUserName.Text = "" Then
            MsgBox("用户名不能为空!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
            txtUserName.Focus()
            Exit Sub
        End If
        ' Only the name is checked; an empty password is stored as entered.
        cmd = CreateCommand("insert into UserList(UserName,ePassword) values(?,?)")
        AddParameter(cmd, txtUserName.Text)
        AddParameter(cmd, txtPassword.Text)
        ' Only a True result shows the message and closes the form; otherwise the form stays open
        ' with the entries kept.
        If Not ExecuteCommand(cmd) Then Exit Sub
        MsgBox("用户 " & txtUserName.Text & " 已添加!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "提示")
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmNewUser_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
