''' <summary>
''' Exports the employees listed under one department. Selecting the second department's node in the
''' main tree narrows the list to that department's employee. The export window must first refuse to
''' run with no field checked and stay open. Once three fields are checked, the workbook is expected
''' to hold a header row then one row per listed employee, and the window closes.
''' </summary>
Public Class ExportEmployeesTests
    <Fact>
    Public Sub TheListedEmployeesChosenFieldsAreExported()
        Ui.Run(Sub()
                   Ui.Sql("insert into Department values('0','研发部');insert into Department values('1','销售部')")
                   Ui.AddEmployee("E1", "甲", "研发部", more:="MobilePhone='13900000001'")
                   Ui.AddEmployee("E2", "乙", "销售部", more:="MobilePhone='13900000002'")
                   Ui.InMainWindow(Sub()
                                       ' Nodes(0) is the root and its second child is the
                                       ' department inserted second. Only E2 belongs to it, so E1
                                       ' must not appear in the export.
                                       formMain.TreeViewDepartment.SelectedNode = formMain.TreeViewDepartment.Nodes(0).Nodes(1)
                                       formMain.mnuExportExcel.PerformClick()
                                       Ui.Wait()
                                       Dim export As frmEmployeeExportExcel = formEmployeeExportExcel
                                       export.btnExport.PerformClick()
                                       Assert.Equal("请选中要导出到Excel表的员工信息!", Ui.Messages(0))
                                       Assert.False(export.IsDisposed)
                                       export.chkEmployeeNumber.Checked = True
                                       export.chkName.Checked = True
                                       export.chkMobilePhone.Checked = True
                                       export.btnExport.PerformClick()
                                       Dim book = Ui.LastBook()
                                       ' Two rows are a header plus E2, so the other department's
                                       ' employee was left out.
                                       Assert.Equal(2, book.Length)
                                       Assert.Equal({"员工编号", "姓名", "移动电话"}, book(0))
                                       Assert.Equal({"E2", "乙", "13900000002"}, book(1))
                                       Assert.True(export.IsDisposed)
                                   End Sub)
               End Sub)
    End Sub
End Class
