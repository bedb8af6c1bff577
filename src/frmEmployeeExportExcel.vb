''' <summary>
''' Lets the user pick employee fields with checkboxes and exports the chosen fields for the
''' employees listed in currentList.iEmployeeKeyIndex to a new, visible Excel workbook.
''' ExportToExcel builds a SELECT statement from the checked boxes, fills a DataSet through
''' CreateAdapter, writes a header row and then one worksheet row per record, and formats the used
''' range. The order of fields in the SELECT list must match the order of the header block, because
''' data cells are placed by column position. A shared progress form, sized by iProgressMax, is
''' stepped once per exported row. The select-all button toggles every checkbox on and off in turn.
''' </summary>
Public Class frmEmployeeExportExcel

    ''' <summary>
    ''' Closes the form without exporting anything.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' The form stays open when the export returns False, either because no field was checked
        ' or because an error was caught, so the user can change the selection and try again.
        If ExportToExcel() Then Me.Dispose()
    End Sub

    Private Function ExportToExcel() As Boolean
        ' With Resume Next, a failing statement does not stop the method. Execution continues, and
        ' Err is tested only after the data rows are written. A failure in the query or in Excel
        ' automation is therefore reported there, and the function then returns False.
        On Error Resume Next
        Dim sAllColumns As String, sSql As String
        Dim iFields As Integer
        Dim dsEmployee As DataSet
        Dim daEmployee As IDataAdapter
        Dim excelApp As Excel.Application
        Dim workBook As Excel.Workbook
        Dim workSheet As Excel.Worksheet
        Dim i As Integer, j As Integer
        Dim dr As DataRow
        Dim dc As DataColumn
        Dim strKeyIndex As String

        sAllColumns = IIf(chkEmployeeNumber.Checked = True, "eNumber,", "") & _
         IIf(chkName.Checked = True, "pName,", "") & _
         IIf(chkEnglishName.Checked = True, "EnglishName,", "") & _
         IIf(chkSex.Checked = True, "Sex,", "") & _
         IIf(chkBirthday.Checked = True, "Birthday,", "") & _
         IIf(chkMarried.Checked = True, "Married,", "") & _
         IIf(chkBachelor.Checked = True, "FirstBachelor,", "") & _
         IIf(chkForeignLanguage.Checked = True, "ForeignLanguage,", "") & _
         IIf(chkPolitical.Checked = True, "Political,", "") & _
         IIf(chkPersonalID.Checked = True, "PersonalID,", "") & _
         IIf(chkPassport.Checked = True, "PassportID,", "") & _
         IIf(chkPassportDate.Checked = True, "PassportDate,", "") & _
         IIf(chkNationality.Checked = True, "Nationality,", "") & _
         IIf(chkHuKou.Checked = True, "Hukou,", "") & _
         IIf(chkHomeAddress.Checked = True, "HomeAddress,", "") & _
         IIf(chkMobilePhone.Checked = True, "MobilePhone,", "") & _
         IIf(chkEmail.Checked = True, "EmployeeEmail,", "") & _
         IIf(chkHomePhone.Checked = True, "HomePhone,", "") & _
         IIf(chkDepartment.Checked = True, "Department,", "") & _
         IIf(chkPosition.Checked = True, "thePosition,", "") & _
         IIf(chkTitle.Checked = True, "theTitle,", "") & _
         IIf(chkComeDate.Checked = True, "ComeDate,", "") & _
         IIf(chkStatus.Checked = True, "Status,", "") & _
         IIf(chkStrongSuit.Checked = True, "StrongSuit,", "") & _
         IIf(chkContractNumber.Checked = True, "ContractNumber,", "") & _
         IIf(chkContractStartDate.Checked = True, "ContractStartDate,", "") & _
         IIf(chkContractStopDate.Checked = True, "ContractEndDate,", "") & _
         IIf(chkSalaryBank.Checked = True, "SalaryBankNumber,", "") & _
         IIf(chkSocietyNumber.Checked = True, "SocietyNumber,", "") & _
         IIf(chkMedicalNumber.Checked = True, "MedicalNumber,", "") & _
         IIf(chkHouseFundNumber.Checked = True, "HouseFundNumber", "")

        ' The empty string means no checkbox is ticked, so there is no column list to select.
        If sAllColumns = "" Then
            MsgBox("请选中要导出到Excel表的员工信息!", MsgBoxStyle.Exclamation, "提示")
            Return False
        End If

        Dim sColumnNames As String

        ' Each field except the last carries a trailing comma. When the house fund box is
        ' unchecked, the string ends in a comma, and this loop copies everything except the final
        ' character. For example, "eNumber,pName," has 14 characters, so indices 0 to 12 are
        ' copied, giving "eNumber,pName".
        If chkHouseFundNumber.Checked = False Then
            For iFields = 0 To sAllColumns.Length - 2
                sColumnNames = sColumnNames & sAllColumns.Chars(iFields)
            Next iFields
        Else
            sColumnNames = sAllColumns
        End If

        ' Joins the employee keys into a parenthesised list. For example, the keys 3, 7 and 9 give
        ' "(3,7,9)".
        strKeyIndex = "("
        For i = 0 To currentList.iEmployeeKeyIndex.Length - 1
            strKeyIndex = strKeyIndex & currentList.iEmployeeKeyIndex(i)
            If i <> currentList.iEmployeeKeyIndex.Length - 1 Then
                strKeyIndex = strKeyIndex & ","
            End If
        Next
        strKeyIndex = strKeyIndex & ")"

        ' With the sample values above, the statement reads "SELECT eNumber,pName FROM Employee
        ' where KeyIndex in(3,7,9)".
        sSql = "SELECT " & sColumnNames & " FROM Employee where KeyIndex in" & strKeyIndex
        daEmployee = CreateAdapter(sSql)
        dsEmployee = New DataSet("dsEmployee")
        ' An adapter fills its first result set into a table named "Table", which is the name used
        ' in the row loop below.
        daEmployee.Fill(dsEmployee)

        excelApp = New Excel.Application()
        workBook = excelApp.Workbooks.Add()
        ' Cells are written through excelApp.Cells, which targets the active sheet of the new
        ' workbook. The workSheet reference is used only for the formatting at the end.
        workSheet = workBook.Worksheets("sheet1")
        '生成标题行字段 
        j = 0
        ' Each checked field takes the next column number, and the order follows the column list
        ' built above. If a field is added or moved, both lists must change together, or the
        ' headers will not line up with the data.
        If chkEmployeeNumber.Checked Then j += 1
        If chkEmployeeNumber.Checked Then excelApp.Cells(1, j) = "员工编号"
        If chkName.Checked Then j += 1
        If chkName.Checked Then excelApp.Cells(1, j) = "姓名"
        If chkEnglishName.Checked Then j += 1
        If chkEnglishName.Checked Then excelApp.Cells(1, j) = "英文名"
        If chkSex.Checked Then j += 1
        If chkSex.Checked Then excelApp.Cells(1, j) = "性别"
        If chkBirthday.Checked Then j += 1
        If chkBirthday.Checked Then excelApp.Cells(1, j) = "出生日期"
        If chkMarried.Checked Then j += 1
        If chkMarried.Checked Then excelApp.Cells(1, j) = "婚姻状况"
        If chkBachelor.Checked Then j += 1
        If chkBachelor.Checked Then excelApp.Cells(1, j) = "学历"
        If chkForeignLanguage.Checked Then j += 1
        If chkForeignLanguage.Checked Then excelApp.Cells(1, j) = "外语水平"
        If chkPolitical.Checked Then j += 1
        If chkPolitical.Checked Then excelApp.Cells(1, j) = "政治面貌"
        If chkPersonalID.Checked Then j += 1
        If chkPersonalID.Checked Then excelApp.Cells(1, j) = "身份证号码"
        If chkPassport.Checked Then j += 1
        If chkPassport.Checked Then excelApp.Cells(1, j) = "护照号码"
        If chkPassportDate.Checked Then j += 1
        If chkPassportDate.Checked Then excelApp.Cells(1, j) = "护照有效期"
        If chkNationality.Checked Then j += 1
        If chkNationality.Checked Then excelApp.Cells(1, j) = "籍贯"
        If chkHuKou.Checked Then j += 1
        If chkHuKou.Checked Then excelApp.Cells(1, j) = "户口所在地"
        If chkHomeAddress.Checked Then j += 1
        If chkHomeAddress.Checked Then excelApp.Cells(1, j) = "家庭住址"
        If chkMobilePhone.Checked Then j += 1
        If chkMobilePhone.Checked Then excelApp.Cells(1, j) = "移动电话"
        If chkEmail.Checked Then j += 1
        If chkEmail.Checked Then excelApp.Cells(1, j) = "电子邮件"
        If chkHomePhone.Checked Then j += 1
        If chkHomePhone.Checked Then excelApp.Cells(1, j) = "家庭电话"
        If chkDepartment.Checked Then j += 1
        If chkDepartment.Checked Then excelApp.Cells(1, j) = "部门"
        If chkPosition.Checked Then j += 1
        If chkPosition.Checked Then excelApp.Cells(1, j) = "职位"
        If chkTitle.Checked Then j += 1
        If chkTitle.Checked Then excelApp.Cells(1, j) = "职称"
        If chkComeDate.Checked Then j += 1
        If chkComeDate.Checked Then excelApp.Cells(1, j) = "入职日期"
        If chkStatus.Checked Then j += 1
        If chkStatus.Checked Then excelApp.Cells(1, j) = "在职状态"
        If chkStrongSuit.Checked Then j += 1
        If chkStrongSuit.Checked Then excelApp.Cells(1, j) = "专长"
        If chkContractNumber.Checked Then j += 1
        If chkContractNumber.Checked Then excelApp.Cells(1, j) = "合同编号"
        If chkContractStartDate.Checked Then j += 1
        If chkContractStartDate.Checked Then excelApp.Cells(1, j) = "合同开始日期"
        If chkContractStopDate.Checked Then j += 1
        If chkContractStopDate.Checked Then excelApp.Cells(1, j) = "合同终止日期"
        If chkSalaryBank.Checked Then j += 1
        If chkSalaryBank.Checked Then excelApp.Cells(1, j) = "代发工资账号"
        If chkSocietyNumber.Checked Then j += 1
        If chkSocietyNumber.Checked Then excelApp.Cells(1, j) = "社保账号"
        If chkMedicalNumber.Checked Then j += 1
        If chkMedicalNumber.Checked Then excelApp.Cells(1, j) = "医保账号"
        If chkHouseFundNumber.Checked Then j += 1
        If chkHouseFundNumber.Checked Then excelApp.Cells(1, j) = "公积金账号"

        'iRow为行号
        Dim iRow As Integer
        ' Row 1 holds the headers.
        iRow = 1
        '逐行处理记录 
        iProgressMax = dsEmployee.Tables("Table").Rows.Count
        ' The progress form is shared across exports. A new one is created only when there is none
        ' yet or the previous one was disposed. iProgressMax is set to the row count just before
        ' the form is shown.
        If formProgress Is Nothing OrElse formProgress.IsDisposed Then
            formProgress = New frmProgress
        End If
        formProgress.Show()
        ' Data starts at row 2 because row 1 holds the headers. iRow ends as the last row written.
        For Each dr In dsEmployee.Tables("Table").Rows
            iRow = iRow + 1
            ' j is reset per row and ends equal to the column count, which the formatting below
            ' relies on. If there are no rows, j keeps its value from the header block and iRow
            ' stays 1.
            j = 0
            '逐个字段处理当前行记录 
            For Each dc In dsEmployee.Tables("Table").Columns
                j = j + 1
                ' Values are read in the DataSet's column order, which follows the SELECT list.
                ' This keeps each value under its matching header.
                excelApp.Cells(iRow, j) = dr(dc.ColumnName)
            Next
            ' Advances the progress form once per exported employee.
            formProgress.UpdateProgress()
        Next
        formProgress.Close()
        ' This check covers every statement since the start of the method. On an error the success
        ' message and the formatting below are skipped, and the function returns its default
        ' value, False, so the form stays open.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Function
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information, "提示")

        With workSheet
            ' Sets the header font on row 1 and draws borders over the block from A1 to (iRow, j).
            ' For example, 3 employees and 4 fields give a bordered range of 4 rows by 4 columns.
            .Range(.Cells(1, 1), .Cells(1, j)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(iRow, j)).Borders.LineStyle = 1
            ' Sizes every row and column of the sheet to its contents.
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ' Releases the local references. Excel is left running and visible so the user can view
        ' and save the workbook.
        workSheet = Nothing
        '把Excel的可见性设置为true
        excelApp.Visible = True
        '这样你把excel呼出的时候，弹出的excel会是可见的。 
        excelApp = Nothing
        ' A True result makes btnExport_Click close the form.
        Return True
    End Function

    ''' <summary>
    ''' Decides which way the next click of btnAll goes. It starts True, so the first click checks
    ''' every box. It changes only on btnAll clicks, so ticking boxes by hand does not affect it.
    ''' </summary>
    Private blnSelectAll As Boolean = True

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        ' Sets all checkboxes to the same state, so a mixed selection becomes all checked or all
        ' cleared, depending on the flag.
        If blnSelectAll Then
            Me.chkEmployeeNumber.Checked = True
            Me.chkName.Checked = True
            Me.chkEnglishName.Checked = True
            Me.chkSex.Checked = True
            Me.chkBirthday.Checked = True
            Me.chkMarried.Checked = True
            Me.chkBachelor.Checked = True
            Me.chkForeignLanguage.Checked = True
            Me.chkPolitical.Checked = True
            Me.chkPersonalID.Checked = True
            Me.chkPassport.Checked = True
            Me.chkPassportDate.Checked = True
            Me.chkNationality.Checked = True
            Me.chkHuKou.Checked = True
            Me.chkHomeAddress.Checked = True
            Me.chkMobilePhone.Checked = True
            Me.chkEmail.Checked = True
            Me.chkHomePhone.Checked = True
            Me.chkDepartment.Checked = True
            Me.chkPosition.Checked = True
            Me.chkTitle.Checked = True
            Me.chkComeDate.Checked = True
            Me.chkStatus.Checked = True
            Me.chkStrongSuit.Checked = True
            Me.chkContractNumber.Checked = True
            Me.chkContractStartDate.Checked = True
            Me.chkContractStopDate.Checked = True
            Me.chkSalaryBank.Checked = True
            Me.chkSocietyNumber.Checked = True
            Me.chkMedicalNumber.Checked = True
            Me.chkHouseFundNumber.Checked = True
        Else
            Me.chkEmployeeNumber.Checked = False
            Me.chkName.Checked = False
            Me.chkEnglishName.Checked = False
            Me.chkSex.Checked = False
            Me.chkBirthday.Checked = False
            Me.chkMarried.Checked = False
            Me.chkBachelor.Checked = False
            Me.chkForeignLanguage.Checked = False
            Me.chkPolitical.Checked = False
            Me.chkPersonalID.Checked = False
            Me.chkPassport.Checked = False
            Me.chkPassportDate.Checked = False
            Me.chkNationality.Checked = False
            Me.chkHuKou.Checked = False
            Me.chkHomeAddress.Checked = False
            Me.chkMobilePhone.Checked = False
            Me.chkEmail.Checked = False
            Me.chkHomePhone.Checked = False
            Me.chkDepartment.Checked = False
            Me.chkPosition.Checked = False
            Me.chkTitle.Checked = False
            Me.chkComeDate.Checked = False
            Me.chkStatus.Checked = False
            Me.chkStrongSuit.Checked = False
            Me.chkContractNumber.Checked = False
            Me.chkContractStartDate.Checked = False
            Me.chkContractStopDate.Checked = False
            Me.chkSalaryBank.Checked = False
            Me.chkSocietyNumber.Checked = False
            Me.chkMedicalNumber.Checked = False
            Me.chkHouseFundNumber.Checked = False
        End If

        ' Flips the flag so the next click does the opposite.
        blnSelectAll = Not blnSelectAll
    End Sub

End Class
