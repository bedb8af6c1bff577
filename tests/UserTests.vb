Imports System.Linq

Public Class UserTests
    ''' <summary>
    ''' Reads user names back in UserName order, so the tests compare ordered arrays. After a
    ''' refused save only Admin is present, so Admin is the one row the database starts with.
    ''' </summary>
    Private Shared Function Users() As String()
        Return Ui.Sql("select UserName from UserList order by UserName").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray()
    End Function

    <Fact>
    Public Sub ANewUserCanLogInAndAnEmptyNameAddsNobody()
        Ui.Run(Sub()
                   Dim newUser As New frmNewUser
                   newUser.Show()
                   Ui.Wait()
                   ' Only the password is filled, so the user name is still empty and the save
                   ' must be refused.
                   newUser.txtPassword.Text = "x"
                   newUser.btnSave.PerformClick()
                   Assert.Equal("用户名不能为空!", Ui.Messages.Last())
                   ' The table still holds only Admin, which shows the refused save inserted
                   ' nothing.
                   Assert.Equal({"Admin"}, Users())
                   newUser.txtUserName.Text = "张三"
                   newUser.txtPassword.Text = "secret"
                   newUser.btnSave.PerformClick()
                   ' A disposed form is how the test sees that the valid save went through and
                   ' closed the window.
                   Assert.True(newUser.IsDisposed)

                   Dim login As New frmLogin
                   Dim reached As Boolean
                   ' Both callbacks are registered before ShowDialog because ShowDialog blocks
                   ' until the login dialog closes. Each callback runs once its condition becomes
                   ' true: first the login is filled in, then the main window appears.
                   Ui.When(Function() login.Visible, Sub()
                                                         login.txtUserName.Text = "张三"
                                                         login.txtPassword.Text = "secret"
                                                         login.btnOK.PerformClick()
                                                     End Sub)
                   ' Closing the main window lets the run finish. The reached flag records that a
                   ' successful login opened it.
                   Ui.When(Function() formMain.Visible, Sub()
                                                            reached = True
                                                            formMain.Close()
                                                        End Sub)
                   login.ShowDialog()
                   Assert.True(reached)
                   ' The current user name must match the account that was just created.
                   Assert.Equal("张三", strCurUserName)
               End Sub)
    End Sub

    <Fact>
    Public Sub UsersAreListedAdminIsNotDeletedOthersAreAndAPasswordIsCleared()
        Ui.Run(Sub()
                   ' Two extra users are inserted straight into the table, so the form's list
                   ' starts with three entries.
                   Ui.Sql("insert into UserList values('张三','secret');insert into UserList values('李四','pw')")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuUser.PerformClick()
                                       Ui.Wait()
                                       Dim userForm As frmUser = formUser
                                       ' The combo box lists the names in the same order the query
                                       ' returns them.
                                       Assert.Equal({"Admin", "张三", "李四"}, userForm.cboUserName.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray())
                                       userForm.cboUserName.Text = "Admin"
                                       ' Deleting Admin is rejected with a message, and Admin
                                       ' stays in the list.
                                       userForm.btnDelete.PerformClick()
                                       Assert.Equal("管理员账号 Admin 不能被删除!", Ui.Messages.Last())
                                       userForm.cboUserName.Text = "李四"
                                       userForm.btnDelete.PerformClick()
                                       Assert.Equal({"Admin", "张三"}, Users())
                                       userForm.cboUserName.Text = "张三"
                                       userForm.btnDeletePWD.PerformClick()
                                       ' Clearing a password stores an empty string in ePassword
                                       ' and keeps the row.
                                       Assert.Equal("", Ui.Sql("select ePassword from UserList where UserName='张三'").Rows(0)(0))
                                       userForm.btnNew.PerformClick()
                                       Ui.Wait()
                                       ' The new-user button opens a frmNewUser window.
                                       Assert.NotNull(Ui.Shown(Of frmNewUser)())
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub AdminInAnyCaseIsKeptAndFailuresAreShownNotReportedAsDone()
        Ui.Run(Sub()
                   Ui.Sql("insert into UserList values('张三','secret')")
                   ' Updates and deletes on UserList are made to fail, so the delete and the
                   ' password clear below both end in errors.
                   Ui.Refuse("UserList", "update", "delete")
                   Ui.InMainWindow(Sub()
                                       formMain.mnuUser.PerformClick()
                                       Ui.Wait()
                                       Dim userForm As frmUser = formUser
                                       ' The upper-case spelling still matches the administrator
                                       ' account, since the same Admin message appears.
                                       userForm.cboUserName.Text = "ADMIN"
                                       userForm.btnDelete.PerformClick()
                                       Assert.Equal("管理员账号 Admin 不能被删除!", Ui.Messages.Last())
                                       userForm.cboUserName.Text = "张三"
                                       userForm.btnDelete.PerformClick()
                                       Assert.Contains("refused", Ui.Messages.Last())
                                       userForm.btnDeletePWD.PerformClick()
                                       Assert.Contains("refused", Ui.Messages.Last())
                                       Assert.Equal({"Admin", "张三"}, Users())
                                       ' There are exactly three messages: the Admin refusal and
                                       ' the two failures. No success message was added for the
                                       ' failed operations.
                                       Assert.Equal(3, Ui.Messages.Count)
                                       ' Renaming the table makes the reload query fail.
                                       ' FillUserList must then show an error that mentions
                                       ' UserList.
                                       Ui.Sql("alter table UserList rename to Gone")
                                       userForm.FillUserList()
                                       Assert.Contains("UserList", Ui.Messages.Last())
                                   End Sub)
               End Sub)
    End Sub
End Class
