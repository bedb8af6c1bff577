''' <summary>
''' 启动窗体：打开数据库，检查注册与试用次数，验证用户后显示主窗口。
''' 主窗口关闭后本窗体也关闭，程序随之结束。
''' </summary>
Public Class frmLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing on this form can be read from the database until the connection string is built here
    ''' and the connection opened on the next line.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '打开程序目录下的数据库
        connStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
            System.IO.Path.Combine(Application.StartupPath, "NORROLIA.mdb") & _
            ";Jet OLEDB:Database Password=" & strDatabasePassword
        CreateDataConnection()

        '注册码须与硬盘序列号算出的注册码一致
        strHardDiskSerialNumber = GetDriveSerial("C:")
        strRegisterCode = getSystemParam(SystemParameter.LicenseCode)
        ' Registration holds only when the stored code equals the one derived from the serial of
        ' drive C:, so the same database on another disk counts as unregistered.
        blnRegister = (strRegisterCode = CalculateRegisterCode(strHardDiskSerialNumber))

        '未注册：还有试用次数则减一次，否则必须先注册
        If Not blnRegister Then
            ' Val turns a missing or non-numeric value into 0, which sends the run to the expired
            ' branch below.
            iTryTimes = Val(getSystemParam(SystemParameter.TryTimes))
            If iTryTimes > 0 Then
                MinusTryTimes()
                ' iTryTimes still holds the count read before this run's try was taken, hence the
                ' minus one; for example, a stored 3 shows 2 tries left.
                formMain.Text = "新天通用人力资源管理系统 (未注册，还可试用 " & (iTryTimes - 1) & " 次)"
            Else
                MsgBox("试用次数已用完，请注册后使用!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
                formSoftwareRegister.ShowDialog()
                '未注册则关闭登录窗体，程序随之结束
                If Not blnRegister Then
                    Me.DialogResult = DialogResult.Cancel
                End If
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cmd As IDbCommand
        Dim rs As IDataReader
        Dim blnFound As Boolean
        If txtUserName.Text = "" Then
            MsgBox("请输入用户名!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
            txtUserName.Focus()
            Exit Sub
        End If
        ' The two ? placeholders are positional, so the name must be added before the password.
        ' Only whether a matching row exists is checked; none of its columns are read.
        cmd = CreateCommand("select * from UserList where UserName=? and ePassword=?")
        AddParameter(cmd, txtUserName.Text)
        AddParameter(cmd, txtPassword.Text)
        rs = cmd.ExecuteReader()
        blnFound = rs.Read()
        rs.Close()
        If Not blnFound Then
            MsgBox("用户名或密码不正确!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
            txtPassword.Text = ""
            txtPassword.Focus()
            Exit Sub
        End If
        strCurUserName = txtUserName.Text
        Me.Hide()
        ' ShowDialog blocks here until the main window closes, and only then does this hidden form
        ' close.
        formMain.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmLogin_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
