Public Class ProbeTests
    <Fact>
    Public Sub Probe()
        Ui.Run(Sub()
                   Assert.Equal("zh-CN", Globalization.CultureInfo.CurrentCulture.Name)
                   MsgBox("hello", MsgBoxStyle.OkOnly, "t")
                   Assert.Equal("hello", Ui.Messages(0))
                   Dim login As New frmLogin
                   Dim reached As Boolean
                   Ui.Steps.Enqueue(Sub()
                                        login.txtUserName.Text = "Admin"
                                        login.btnOK.PerformClick()
                                    End Sub)
                   Ui.Steps.Enqueue(Sub()
                                        reached = formMain.Visible
                                        Console.WriteLine("TITLE " & formMain.Text)
                                        formMain.Close()
                                    End Sub)
                   login.ShowDialog()
                   Assert.True(reached)
                   Assert.Equal("29", Ui.Sql("select TryTimes from SystemOption").Rows(0)(0))
               End Sub)
    End Sub
End Class
