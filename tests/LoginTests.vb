''' <summary>
''' Runs the login dialog modally and scripts it with conditions and actions handed to Ui.When
''' before ShowDialog, because ShowDialog does not return until the dialog closes. The tests cover a
''' trial start with a wrong then right password, and the register dialog when no trial starts are
''' left. They also cover leaving through the exit menu after another dialog closed, and a deleted
''' database file. Afterwards each reads back SystemOption, the messages or the globals
''' strCurUserName and blnRegister.
''' </summary>
Public Class LoginTests
    <Fact>
    Public Sub AdminLogsInOnATrialStartAndAWrongPasswordIsRefused()
        Ui.Run(Sub()
                   Dim login As New frmLogin
                   ' Starting True makes the assertion fail unless the second step really ran and
                   ' found the main window hidden.
                   Dim mainAfterWrongPassword As Boolean = True
                   Dim mainAfterRightPassword As Boolean
                   Ui.When(Function() login.Visible, Sub()
                                        login.txtUserName.Text = "Admin"
                                        login.txtPassword.Text = "wrong"
                                        login.btnOK.PerformClick()
                                    End Sub)
                   ' This second step is set for the moment the login is visible again after the
                   ' wrong password. Clearing the password then is expected to be accepted for
                   ' Admin.
                   Ui.When(Function() login.Visible, Sub()
                                        mainAfterWrongPassword = formMain.Visible
                                        login.txtPassword.Text = ""
                                        login.btnOK.PerformClick()
                                    End Sub)
                   Ui.When(Function() formMain.Visible, Sub()
                                        mainAfterRightPassword = formMain.Visible
                                        formMain.Close()
                                    End Sub)
                   login.ShowDialog()
                   Assert.False(mainAfterWrongPassword)
                   Assert.Contains("用户名或密码不正确!", Ui.Messages)
                   Assert.True(mainAfterRightPassword)
                   Assert.Equal("Admin", strCurUserName)
                   ' The first rows allow 30 trial starts: this one leaves 29, and the title says so.
                   Assert.Equal("29", Ui.Sql("select TryTimes from SystemOption").Rows(0)(0))
                   Assert.Contains("未注册", formMain.Text)
                   Assert.Contains("29", formMain.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub WithNoTrialLeftTheRegisterDialogRefusesAWrongCodeAndTheMainWindowIsNotReached()
        Ui.Run(Sub()
                   ' TryTimes at 0 is what is expected to send the login to the register dialog
                   ' instead of the main window.
                   Ui.Sql("update SystemOption set TryTimes='0'")
                   Dim registerShown As Boolean
                   Dim mainShown As Boolean
                   AddHandler formMain.Shown, Sub() mainShown = True
                   Ui.When(Function() formSoftwareRegister.Visible, Sub()
                                        registerShown = formSoftwareRegister.Visible
                                        ' Any code the register check rejects will do; only the
                                        ' refusal message matters here.
                                        formSoftwareRegister.txtRegisterCode.Text = "123456"
                                        formSoftwareRegister.btnReg.PerformClick()
                                    End Sub)
                   ' Once the wrong code was refused, not inside that message's own loop.
                   Ui.When(Function() formSoftwareRegister.Visible AndAlso Ui.Messages.Contains("注册码不正确!"), Sub() formSoftwareRegister.btnExit.PerformClick())
                   Dim login As New frmLogin
                   login.ShowDialog()
                   Assert.True(registerShown)
                   Assert.Contains("注册码不正确!", Ui.Messages)
                   ' The refused code must not be stored, blnRegister must stay False and TryTimes
                   ' must stay 0, so a refused registration changes nothing.
                   Assert.Equal("", Ui.Sql("select RegisterCode from SystemOption").Rows(0)(0))
                   Assert.False(blnRegister)
                   Assert.False(mainShown)
                   Assert.Equal("0", Ui.Sql("select TryTimes from SystemOption").Rows(0)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheExitMenuEndsTheProgramAfterADialogClosedItself()
        Ui.Run(Sub()
                   Dim login As New frmLogin
                   Ui.When(Function() login.Visible, Sub()
                                                         login.txtUserName.Text = "Admin"
                                                         login.btnOK.PerformClick()
                                                     End Sub)
                   Ui.When(Function() formMain.Visible, Sub() formMain.mnuQueryContract.PerformClick())
                   Ui.InDialog(Of frmQueryContract)(Sub(q) q.btnQuery.PerformClick())
                   ' The Is Nothing condition holds only after the query dialog has closed, so
                   ' Exit is chosen from the main window with no dialog left open.
                   Ui.When(Function() formMain.Visible AndAlso Ui.Shown(Of frmQueryContract)() Is Nothing, Sub() formMain.mnuExit.PerformClick())
                   ' The login dialog returns, so modMain.main returns and the program ends.
                   login.ShowDialog()
                   Assert.False(login.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ADatabaseThatCannotBeOpenedIsSaidSo()
        Ui.Run(Sub()
                   ' The connection is closed first so the .mdb file is not held open when it is
                   ' deleted.
                   CloseDatabase()
                   System.IO.File.Delete(System.IO.Path.Combine(Application.StartupPath, "NORROLIA.mdb"))
                   ' In case the register dialog appears, its Exit is clicked so ShowDialog can
                   ' return.
                   Ui.When(Function() formSoftwareRegister.Visible, Sub() formSoftwareRegister.btnExit.PerformClick())
                   Dim login As New frmLogin
                   login.ShowDialog()
                   ' The failure to open is expected to be the first message, ahead of anything
                   ' else the login shows.
                   Assert.Contains("Unable to open the database", Ui.Messages.First())
               End Sub)
    End Sub
End Class
