''' <summary>
''' Exercises the employee and system-parameter routines directly, with no window involved, each
''' test running its body inside Ui.Run. The first test fills curEmployee, adds it, reads the new
''' KeyIndex back, reloads by that key, and points currentList at it so the update knows its target.
''' It then deletes by key, checking the Employee table after each step. The second test writes one
''' parameter and expects it read back, along with two parameters it never set.
''' </summary>
Public Class DatabaseTests
    <Fact>
    Public Sub AnEmployeeIsAddedReadUpdatedAndDeletedAndBlankDatesStayEmpty()
        Ui.Run(Sub()
                   curEmployee.clearAllField(curEmployee)
                   curEmployee.strNumber = "E1"
                   curEmployee.strName = "甲"
                   curEmployee.strBirthday = "1990/3/5"
                   curEmployee.strEmployeeOther = "末列"
                   AddNewEmployeeToDatabase()
                   Dim key As Integer = CInt(Ui.Sql("select KeyIndex from Employee").Rows(0)(0))
                   ' ComeDate was cleared and never filled, so the stored column is expected to be
                   ' DBNull rather than text. When it is read back into curEmployee below, it is
                   ' expected as a single space.
                   Assert.True(IsDBNull(Ui.Sql("select ComeDate from Employee").Rows(0)(0)))

                   curEmployee.clearAllField(curEmployee)
                   GetEmployee(key)
                   Assert.Equal({"E1", "甲", "1990/3/5", " ", "末列"}, {curEmployee.strNumber, curEmployee.strName, curEmployee.strBirthday, curEmployee.strComeDate, curEmployee.strEmployeeOther})

                   ' UpdateEmployeeToDatabase takes no key argument, so it is aimed through
                   ' currentList. A one-entry key list with CurrentIndex 0 points it at the row
                   ' just added.
                   currentList.Count = 1
                   currentList.iEmployeeKeyIndex = {key}
                   currentList.CurrentIndex = 0
                   curEmployee.strName = "乙"
                   curEmployee.strComeDate = "2020/7/1"
                   UpdateEmployeeToDatabase()
                   Dim row As DataRow = Ui.Sql("select pName,ComeDate,Birthday,EmployeeOther from Employee").Rows(0)
                   ' Birthday and EmployeeOther were not touched after GetEmployee, so the update
                   ' is expected to write them back unchanged alongside the two edited fields.
                   Assert.Equal({"乙", "2020/7/1", "1990/3/5", "末列"}, {row(0), row(1), row(2), row(3)})

                   DeleteEmployee(key)
                   Assert.Equal(0, Ui.Sql("select * from Employee").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ASystemParameterIsWrittenAndReadBack()
        Ui.Run(Sub()
                   setSystemParam(SystemParameter.CompanyName, "新天公司")
                   Assert.Equal("新天公司", getSystemParam(SystemParameter.CompanyName))
                   Assert.Equal("", getSystemParam(SystemParameter.LicenseCode))
                   Assert.Equal("30", getSystemParam(SystemParameter.TryTimes))
               End Sub)
    End Sub
End Class
