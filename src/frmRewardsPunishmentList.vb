' Lists the records of the RewardsPunishment table in a DataGrid, lets the user filter, add, edit,
' delete and export them to Excel. The shared field strRewardsQuery holds the SQL to show, and
' Load, Query and All set it before calling FillDataGridRewards, which rebinds the grid and
' refreshes iRewardsCount. Delete and export both walk the grid up to that count and read each
' record's key from the hidden first column. Add and a cell click set EmployeeRewardsStatus and
' open one reused editor form. They also disable the buttons, and the public EnableButton turns
' them back on.
Option Strict Off
Option Explicit On
Public Class frmRewardsPunishmentList
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' SQL the grid shows; its first selected column must be RewardsKeyIndex, because column 0 is
    ''' hidden and used as the record key elsewhere.
    ''' </summary>
    Private strRewardsQuery As String
    Private iRewardsKeyIndex As Integer
    ''' <summary>
    ''' Row count from the last fill; bounds the row loops in delete and export, so it must be
    ''' refreshed whenever the grid is rebound.
    ''' </summary>
    Private iRewardsCount As Integer
    ''' <summary>
    ''' One editor instance is kept and reused; the handlers recreate it only once it has been
    ''' disposed.
    ''' </summary>
    Private formRewardsPunishment As New frmRewardsPunishment

    Private Sub frmRewardsPunishmentList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under Resume Next a failing step is skipped and the next line still runs.
        On Error Resume Next
        cboQueryField.Text = "查询条件"
        cboQueryFieldValue.Text = "查询内容"
        ' The initial query is sorted by key; the filter and All queries are not.
        strRewardsQuery = "select RewardsKeyIndex,RewardsDate as 日期," & _
                            "EmployeeNumber as 员工编号," & _
                            "pName as 姓名," & _
                            "WhyRewards as 奖惩事由," & _
                            "HowRewards as 奖惩方式," & _
                            "Other as 备注 " & _
                            "from RewardsPunishment ORDER BY RewardsKeyIndex"
        FillDataGridRewards()
    End Sub

    Private Sub frmRewardsPunishmentList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Dispose()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        On Error Resume Next
        ' The mode flag is set to add before the editor is shown, whereas a cell click sets update
        ' mode.
        EmployeeRewardsStatus = AddUpdateBrowseEmployee.AddEmployee
        If formRewardsPunishment Is Nothing OrElse formRewardsPunishment.IsDisposed Then
            formRewardsPunishment = New frmRewardsPunishment
        End If
        DisableButton()
        ' Shown modeless, so this form stays responsive while its buttons are disabled.
        formRewardsPunishment.Show()
    End Sub

    ''' <summary>
    ''' Runs strRewardsQuery, binds the result and replaces the table style, so column widths are
    ''' reapplied after every refresh. Returns no value.
    ''' </summary>
    Public Function FillDataGridRewards()
        On Error Resume Next

        Dim adRewards As IDataAdapter
        Dim dsRewards As New DataSet("dsRewards")
        Dim TableStyle As New DataGridTableStyle
        Dim GridColumnStyle As DataGridColumnStyle

        adRewards = CreateAdapter(strRewardsQuery)

        adRewards.Fill(dsRewards)
        iRewardsCount = dsRewards.Tables(0).Rows.Count()

        ' DataAdapter.Fill names its first table "Table", which is the name the DataSource line
        ' and this style mapping rely on.
        TableStyle.MappingName = dsRewards.Tables(0).TableName
        UnselectGridRows(DataGridRewards)
        DataGridRewards.TableStyles.Clear()
        DataGridRewards.TableStyles.Add(TableStyle)
        DataGridRewards.DataSource = dsRewards.Tables("Table")

        ' Width 0 hides the key column, but it stays in the grid, so Item(row, 0) still returns
        ' RewardsKeyIndex.
        GridColumnStyle = DataGridRewards.TableStyles(0).GridColumnStyles(0)
        GridColumnStyle.Width = 0

        ' Columns 4 to 6 are the reason, method and remark fields, following the column order of
        ' the SELECT.
        GridColumnStyle = DataGridRewards.TableStyles(0).GridColumnStyles(4)
        GridColumnStyle.Width = 146

        GridColumnStyle = DataGridRewards.TableStyles(0).GridColumnStyles(5)
        GridColumnStyle.Width = 146

        GridColumnStyle = DataGridRewards.TableStyles(0).GridColumnStyles(6)
        GridColumnStyle.Width = 148

    End Function

    ''' <summary>
    ''' Copies the row with the given key into the global gRewardsStructure, turning nulls into a
    ''' single space. If no row matches, the structure keeps its previous values.
    ''' </summary>
    Private Function GetRewardsRecord(ByVal iRewardsKeyIndex)
        On Error Resume Next
        Dim strSql As String
        Dim myCmd As IDbCommand
        Dim Reader As IDataReader

        strSql = "select * from RewardsPunishment where RewardsKeyIndex=" & iRewardsKeyIndex
        myCmd = CreateCommand(strSql)
        ' The loop assigns each matching row in turn, so only the last one is kept.
        Reader = myCmd.ExecuteReader

        While Reader.Read()
            gRewardsStructure.iKeyIndex = IIf(IsDBNull(Reader("RewardsKeyIndex")), Space(1), Reader("RewardsKeyIndex"))
            gRewardsStructure.strEmployeeNumber = IIf(IsDBNull(Reader("EmployeeNumber")), Space(1), Reader("EmployeeNumber"))
            gRewardsStructure.strEmployeeName = IIf(IsDBNull(Reader("pName")), Space(1), Reader("pName"))
            gRewardsStructure.strRewardsDate = IIf(IsDBNull(Reader("RewardsDate")), Space(1), Reader("RewardsDate"))
            gRewardsStructure.strRewardsReason = IIf(IsDBNull(Reader("WhyRewards")), Space(1), Reader("WhyRewards"))
            gRewardsStructure.strRewardsHow = IIf(IsDBNull(Reader("HowRewards")), Space(1), Reader("HowRewards"))
            gRewardsStructure.strOther = IIf(IsDBNull(Reader("Other")), Space(1), Reader("Other"))
        End While

        Reader.Close()

    End Function

    Private Sub DataGridRewards_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridRewards.MouseDown
        On Error Resume Next
        ' Only a click on a data cell opens the editor; clicks on headers or empty grid space fall
        ' through.
        Dim dgRewards As System.Windows.Forms.DataGrid
        Dim dgtHitTest As DataGrid.HitTestInfo

        dgRewards = sender
        dgtHitTest = dgRewards.HitTest(e.X, e.Y)
        If dgtHitTest.Type = DataGrid.HitTestType.Cell Then
            ' The key comes from hidden column 0 of the clicked row and is loaded before the
            ' editor opens, so the editor finds the record in gRewardsStructure.
            GetRewardsRecord(DataGridRewards.Item(dgtHitTest.Row, 0))
            EmployeeRewardsStatus = AddUpdateBrowseEmployee.UpdateEmployee

            If formRewardsPunishment Is Nothing OrElse formRewardsPunishment.IsDisposed Then
                formRewardsPunishment = New frmRewardsPunishment
            End If
            DisableButton()
            ' ShowDialog blocks here until the editor closes, unlike the modeless Show used for
            ' adding.
            formRewardsPunishment.ShowDialog()
        End If

    End Sub

    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        On Error Resume Next

        ' Both the field and the value must be non-empty, otherwise the grid is left as it is.
        If cboQueryField.Text <> "" And cboQueryFieldValue.Text <> "" Then
            Dim strQueryField As String
            Select Case cboQueryField.Text
                Case "员工编号"
                    strQueryField = "EmployeeNumber"
                Case "姓名"
                    strQueryField = "pName"
                Case "奖惩日期"
                    strQueryField = "RewardsDate"
                Case Else
                    ' An unrecognised field name leaves the query and the grid unchanged.
                    Exit Sub
            End Select


            ' Builds an exact-match filter on the chosen column. Single quotes in the value are
            ' doubled, so O'Neil becomes 'O''Neil' inside the literal.
            strRewardsQuery = "select RewardsKeyIndex,RewardsDate as 日期," & _
                                        "EmployeeNumber as 员工编号," & _
                                        "pName as 姓名," & _
                                        "WhyRewards as 奖惩事由," & _
                                        "HowRewards as 奖惩方式," & _
                                        "Other as 备注 " & _
                                        "from RewardsPunishment where " & strQueryField & _
                                        "='" & Replace(cboQueryFieldValue.Text, "'", "''") & "'"

            FillDataGridRewards()

        End If

    End Sub

    ''' <summary>
    ''' The value list is rebuilt both when the field changes and on each mouse press in the value
    ''' box.
    ''' </summary>
    Private Sub cboQueryField_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboQueryField.SelectedIndexChanged
        FillQueryFieldValue()
    End Sub

    ''' <summary>
    ''' Clears the value box, then fills it from nowEmployeeNumberName after
    ''' GetAllEmployeeNumberAndName, or from the table's distinct dates.
    ''' </summary>
    Private Sub FillQueryFieldValue()
        On Error Resume Next
        Dim iIndex As Integer
        iIndex = 0
        cboQueryFieldValue.Items.Clear()
        cboQueryFieldValue.Text = ""

        Select Case cboQueryField.Text
            Case "员工编号"
                GetAllEmployeeNumberAndName()
                For iIndex = 0 To nowEmployeeNumberName.Length - 1
                    cboQueryFieldValue.Items.Add(nowEmployeeNumberName(iIndex).strEmployeeNumber)
                Next
            Case "姓名"
                GetAllEmployeeNumberAndName()
                For iIndex = 0 To nowEmployeeNumberName.Length - 1
                    cboQueryFieldValue.Items.Add(nowEmployeeNumberName(iIndex).strEmployeeName)
                Next
            Case "奖惩日期"
                Dim myCmd As IDbCommand
                Dim Reader As IDataReader
                Dim strSql As String

                strSql = "select DISTINCT(RewardsDate) from RewardsPunishment"
                myCmd = CreateCommand(strSql)
                Reader = myCmd.ExecuteReader
                While Reader.Read()
                    ' Null dates and dates that are only whitespace are left out of the list.
                    If Not (IsDBNull(Reader("RewardsDate"))) Then
                        If Trim(Reader("RewardsDate")) <> "" Then
                            cboQueryFieldValue.Items.Add(Reader("RewardsDate"))
                        End If
                    End If

                End While
                Reader.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Finds the first selected row and asks for confirmation. On Yes it deletes that key,
    ''' refreshes and stops, so one click deletes at most one record. On No it moves on to the next
    ''' selected row.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        Dim bState As Boolean = False
        Dim iLoop As Integer
        Dim strSql As String
        Dim myCmd As IDbCommand

        For iLoop = 0 To iRewardsCount - 1
            If DataGridRewards.IsSelected(iLoop) Then
                ' Set for any selected row, even a declined one, so the select-first message
                ' appears only when nothing is selected.
                bState = True
                If MsgBox("确定要删除该记录吗?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "提示") = MsgBoxResult.Yes Then
                    strSql = "delete * from RewardsPunishment where RewardsKeyIndex=" & _
                    DataGridRewards.Item(iLoop, 0)
                    myCmd = CreateCommand(strSql)
                    ' If the delete fails, the handler exits without refreshing or confirming.
                    If Not ExecuteCommand(myCmd) Then Exit Sub

                    FillDataGridRewards()
                    MsgBox("该奖惩记录已被删除!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "删除")

                    Exit For
                End If
            End If
        Next

        If bState = False Then
            MsgBox("请先选中要删除的奖惩记录", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "提示")
        End If

    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportToExcel()
    End Sub
    ''' <summary>
    ''' Re-queries the grid's rows by key, writes them to a new Excel workbook under a header row
    ''' and shows a progress form meanwhile.
    ''' </summary>
    Private Sub ExportToExcel()
        On Error Resume Next
        Dim adRewards As IDataAdapter
        Dim dsRewards As DataSet
        Dim dcColumn As DataColumn
        Dim iColumn As Integer
        ' Collects every grid key into an IN list: keys 3, 7 and 9 give "(3,7,9)".
        Dim strKeyIndexList As String = "("
        Dim i As Integer = 0
        For i = 0 To iRewardsCount - 1
            strKeyIndexList = strKeyIndexList & DataGridRewards.Item(i, 0)
            If i <> iRewardsCount - 1 Then
                strKeyIndexList = strKeyIndexList & ","
            End If
        Next
        strKeyIndexList = strKeyIndexList & ")"

        Dim iRow As Integer = 0
        Dim drRewards As DataRow
        ' The key is not exported, and the column order here matches the six headers written
        ' below.
        Dim strSql As String = "SELECT RewardsDate,EmployeeNumber,pName,WhyRewards,HowRewards,Other FROM RewardsPunishment where RewardsKeyIndex in" & strKeyIndexList

        adRewards = CreateAdapter(strSql)
        dsRewards = New DataSet("dsEmployee")
        adRewards.Fill(dsRewards)

        Dim ExcelApp As Excel.Application
        Dim ExcelWorkBook As Excel.Workbook
        Dim ExcelWorkSheet As Excel.Worksheet
        ExcelApp = New Excel.Application

        ExcelWorkBook = ExcelApp.Workbooks.Add

        ExcelWorkSheet = ExcelWorkBook.Worksheets("sheet1")

        iColumn = 0
        iRow = 0

        iRow = iRow + 1
        iColumn = iColumn + 1
        ' Row 1 holds the headers in columns 1 to 6.
        ExcelApp.Cells(1, iColumn) = "奖惩日期"
        iColumn = iColumn + 1
        ExcelApp.Cells(1, iColumn) = "员工编号"
        iColumn = iColumn + 1
        ExcelApp.Cells(1, iColumn) = "员工姓名"
        iColumn = iColumn + 1
        ExcelApp.Cells(1, iColumn) = "奖惩事由"
        iColumn = iColumn + 1
        ExcelApp.Cells(1, iColumn) = "奖惩方式"
        iColumn = iColumn + 1
        ExcelApp.Cells(1, iColumn) = "备注"

        ' The progress maximum is set to the row count before the form is shown; UpdateProgress is
        ' called once per row.
        iProgressMax = dsRewards.Tables("Table").Rows.Count

        If formProgress Is Nothing OrElse formProgress.IsDisposed Then
            formProgress = New frmProgress
        End If
        formProgress.Show()

        ' When the loop ends, iRow is the last data row and iColumn is 6. With 10 records, the
        ' borders cover A1:F11.
        For Each drRewards In dsRewards.Tables("Table").Rows
            iRow = iRow + 1
            iColumn = 0
            For Each dcColumn In dsRewards.Tables("Table").Columns
                iColumn = iColumn + 1
                ' Cells are filled in the dataset's column order, which lines up with the headers.
                ExcelApp.Cells(iRow, iColumn) = drRewards.Item(dcColumn.ColumnName)
            Next
            formProgress.UpdateProgress()
        Next
        formProgress.Close()
        ' With Resume Next, any error raised earlier in this method shows up here, and the method
        ' returns before formatting and before Excel is made visible.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "提示")
        With ExcelWorkSheet
            ' Only the header row gets the font; the borders span the headers and all data rows.
            .Range(.Cells(1, 1), .Cells(1, iColumn)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(iRow, iColumn)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ' Excel is left running for the user, and only this form's reference to it is dropped.
        ExcelApp.Visible = True
        ExcelApp = Nothing
    End Sub

    Private Sub cboQueryFieldValue_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboQueryFieldValue.MouseDown
        FillQueryFieldValue()
    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        On Error Resume Next
        ' Same columns as the initial query but without a filter or ORDER BY.
        strRewardsQuery = "select RewardsKeyIndex,RewardsDate as 日期," & _
                            "EmployeeNumber as 员工编号," & _
                            "pName as 姓名," & _
                            "WhyRewards as 奖惩事由," & _
                            "HowRewards as 奖惩方式," & _
                            "Other as 备注 " & _
                            "from RewardsPunishment"

        FillDataGridRewards()
    End Sub

    ''' <summary>
    ''' Public so other code can turn back on the buttons that DisableButton switched off when the
    ''' editor opened.
    ''' </summary>
    Public Sub EnableButton()
        btnQuery.Enabled = True
        btnAll.Enabled = True
        btnAdd.Enabled = True
        btnDelete.Enabled = True
        btnExport.Enabled = True
        btnExit.Enabled = True
    End Sub
    ''' <summary>
    ''' All six buttons are disabled, Exit included, so this form cannot be closed through its
    ''' button while the editor is open.
    ''' </summary>
    Private Sub DisableButton()
        btnQuery.Enabled = False
        btnAll.Enabled = False
        btnAdd.Enabled = False
        btnDelete.Enabled = False
        btnExport.Enabled = False
        btnExit.Enabled = False
    End Sub
End Class
