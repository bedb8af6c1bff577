''' <summary>
''' Lists records of the Demission table in a DataGrid and lets the user filter them by one field,
''' delete a selected record, export the listed rows to Excel, or open frmDemission to add or edit a
''' record. strDemissionQuery holds the current SELECT. FillDataGridDemission reruns that query and
''' sets iDemissionCount, and the delete and export loops rely on both. For add or edit, the
''' handlers set the global EmployeeDemissionStatus, and edit also loads gDemissionStructure through
''' GetDemissionRecord. They then disable every button with DisableButton before showing the dialog
''' modally; the public EnableButton turns them back on. Closing the form with Escape or the exit
''' button disposes it and refreshes formMain's grid.
''' </summary>
Public Class frmDemissionList
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared dialog for add and edit, created again when it has been disposed so it can be shown
    ''' once more.
    ''' </summary>
    Public formDemission As New frmDemission
    ''' <summary>
    ''' Current grid query; its first column, DemissionKeyIndex, becomes grid column 0, which is
    ''' hidden but read as the record key.
    ''' </summary>
    Private strDemissionQuery As String
    ''' <summary>
    ''' Row count of the last fill; it bounds the row loops in delete and export.
    ''' </summary>
    Private iDemissionCount As Integer
#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

#End Region

    Private Sub frmDemissionList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' These placeholder texts match no case in btnQuery_Click, so querying before picking a
        ' field does nothing.
        cboQueryField.Text = "查询条件"
        cboQueryFieldValue.Text = "查询内容"
        strDemissionQuery = "select DemissionKeyIndex,EmployeeNumber as 员工编号,pName as 姓名,DemissionDate as 离职日期,DemissionReason as 离职类型 ,Other as 备注 from Demission"
        FillDataGridDemission()
    End Sub

    Private Sub frmDemissionList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If (e.KeyCode = Keys.Escape) Then
            ' The form is disposed first, and then the main form's grid is refilled.
            Me.Dispose()
            formMain.FillMainDataGrid()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
        formMain.FillMainDataGrid()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Add mode does not load gDemissionStructure; only the grid click path fills it.
        EmployeeDemissionStatus = AddUpdateBrowseEmployee.AddEmployee
        ' Calling ShowDialog on a disposed form throws, so a closed dialog is replaced with a
        ' fresh instance.
        If formDemission Is Nothing OrElse formDemission.IsDisposed Then
            formDemission = New frmDemission
        End If
        ' The buttons stay disabled after ShowDialog returns; this method never re-enables them.
        DisableButton()
        formDemission.ShowDialog()
    End Sub

    Private Sub DataGridDemission_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridDemission.MouseDown
        On Error Resume Next
        Dim MyGrid As DataGrid
        Dim MyHitInfo As DataGrid.HitTestInfo

        MyGrid = CType(sender, DataGrid)
        MyHitInfo = MyGrid.HitTest(e.X, e.Y)

        ' Only clicks on a cell open the editor; clicks on headers or empty space are ignored.
        If MyHitInfo.Type = DataGrid.HitTestType.Cell Then
            ' Column 0 is the hidden DemissionKeyIndex, so the clicked row's key goes to
            ' GetDemissionRecord.
            GetDemissionRecord(DataGridDemission.Item(MyHitInfo.Row, 0))
            EmployeeDemissionStatus = AddUpdateBrowseEmployee.UpdateEmployee
            If formDemission Is Nothing OrElse formDemission.IsDisposed Then
                formDemission = New frmDemission
            End If
            DisableButton()
            formDemission.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Copies the matching row into the global gDemissionStructure and never assigns a return
    ''' value. The key is placed unquoted into the SQL as a number. If no row matches, the structure
    ''' keeps its earlier contents.
    ''' </summary>
    Private Function GetDemissionRecord(ByVal iDemissionKeyIndex) As Object
        On Error Resume Next
        Dim strSQL As String = "select * from Demission" & " where DemissionKeyIndex=" & iDemissionKeyIndex
        Dim dbCommand As IDbCommand
        dbCommand = CreateCommand(strSQL)
        Dim dbReader As IDataReader = dbCommand.ExecuteReader()
        While dbReader.Read
            ' A DBNull column is stored as a single space rather than as an empty value.
            gDemissionStructure.iKeyIndex = IIf(IsDBNull(dbReader.Item("DemissionKeyIndex")), Space(1), dbReader.Item("DemissionKeyIndex"))
            gDemissionStructure.strEmployeeNumber = IIf(IsDBNull(dbReader.Item("EmployeeNumber")), Space(1), dbReader.Item("EmployeeNumber"))
            gDemissionStructure.strEmployeeName = IIf(IsDBNull(dbReader.Item("pName")), Space(1), dbReader.Item("pName"))
            gDemissionStructure.strDemissionDate = IIf(IsDBNull(dbReader.Item("DemissionDate")), Space(1), dbReader.Item("DemissionDate"))
            gDemissionStructure.strDemissionReason = IIf(IsDBNull(dbReader.Item("DemissionReason")), Space(1), dbReader.Item("DemissionReason"))
            gDemissionStructure.strOther = IIf(IsDBNull(dbReader.Item("Other")), Space(1), dbReader.Item("Other"))
        End While
        dbReader.Close()
    End Function

    Public Function FillDataGridDemission()
        On Error Resume Next
        Dim DgCmdDemission As IDataAdapter
        Dim dsDemission As DataSet = New DataSet("dsRewards")
        Dim datagridstyle0 As New DataGridTableStyle
        Dim MyColumnStyle As DataGridColumnStyle
        ' Fill names its first table "Table", so Tables(0) and Tables("Table") below are the same
        ' table.
        DgCmdDemission = CreateAdapter(strDemissionQuery)
        DgCmdDemission.Fill(dsDemission)
        iDemissionCount = dsDemission.Tables(0).Rows.Count
        ' With a matching MappingName and no column styles, the grid generates one column style
        ' per query column, in SELECT order, which the indexes 0 to 5 below rely on.
        datagridstyle0.MappingName = dsDemission.Tables(0).TableName
        UnselectGridRows(DataGridDemission)
        DataGridDemission.TableStyles.Clear()
        DataGridDemission.TableStyles.Add(datagridstyle0)
        DataGridDemission.DataSource = dsDemission.Tables("Table")

        MyColumnStyle = DataGridDemission.TableStyles(0).GridColumnStyles(0)
        ' A width of zero hides the key column while Item(row, 0) can still read it.
        MyColumnStyle.Width = 0

        MyColumnStyle = DataGridDemission.TableStyles(0).GridColumnStyles(1)
        MyColumnStyle.Width = 90

        MyColumnStyle = DataGridDemission.TableStyles(0).GridColumnStyles(2)
        MyColumnStyle.Width = 90

        MyColumnStyle = DataGridDemission.TableStyles(0).GridColumnStyles(3)
        MyColumnStyle.Width = 90

        MyColumnStyle = DataGridDemission.TableStyles(0).GridColumnStyles(4)
        MyColumnStyle.Width = 90

        MyColumnStyle = DataGridDemission.TableStyles(0).GridColumnStyles(5)
        MyColumnStyle.Width = 234
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        Dim strSQL As String
        Dim dbCommand As IDbCommand
        Dim i As Integer
        Dim bIsSelected As Boolean = False
        ' The loop stops at the first selected row the user confirms. For example, if rows 2 and 5
        ' are selected and the user answers No for row 2, the prompt repeats for row 5. Each click
        ' deletes at most one record.
        For i = 0 To iDemissionCount - 1
            If DataGridDemission.IsSelected(i) = True Then
                bIsSelected = True
                If MsgBox("确定要删除该记录吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "提示") = MsgBoxResult.Yes Then
                    strSQL = "delete * from Demission" & " where DemissionKeyIndex=" & DataGridDemission.Item(i, 0)
                    dbCommand = CreateCommand(strSQL)
                    ' If the delete fails, the method returns without refreshing the grid.
                    If Not ExecuteCommand(dbCommand) Then Exit Sub
                    ' The refill reuses strDemissionQuery, so an active filter survives the
                    ' delete.
                    FillDataGridDemission()
                    MsgBox("该记录已被删除!", MsgBoxStyle.Exclamation, "删除")
                    Exit Sub
                End If
            End If
        Next
        ' The message appears only when no row was selected, not when the user declined every
        ' prompt.
        If Not bIsSelected Then
            MsgBox("请先选中要删除的员工离职记录", MsgBoxStyle.Exclamation, "提示")
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportToExcel()
    End Sub

    ''' <summary>
    ''' Builds an IN list from the hidden key column of every grid row, so the export follows the
    ''' current filter. It then re-queries the five columns without their display aliases and writes
    ''' them to a new Excel workbook.
    ''' </summary>
    Private Sub ExportToExcel()
        On Error Resume Next
        Dim MyAdapter As IDataAdapter
        Dim MyColumn As DataColumn

        Dim iTotalField As Integer
        Dim dsDemission As DataSet
        Dim strKeyIndexList As String = "("
        Dim i As Integer
        For i = 0 To iDemissionCount - 1
            strKeyIndexList = strKeyIndexList & DataGridDemission.Item(i, 0)
            ' The comma is skipped after the last key; keys 4, 7 and 9 give "(4,7,9)".
            If i <> iDemissionCount - 1 Then
                strKeyIndexList = strKeyIndexList & ","
            End If
        Next
        strKeyIndexList = strKeyIndexList & ")"
        'Query string
        Dim queryString As String = "SELECT EmployeeNumber,pName,DemissionDate,DemissionReason,Other FROM Demission where DemissionKeyIndex in" & strKeyIndexList
        Dim row As DataRow

        MyAdapter = CreateAdapter(queryString)
        dsDemission = New DataSet("dsEmployee")

        MyAdapter.Fill(dsDemission)
        Dim xlApp As Excel.Application
        Dim xlBook As Excel.Workbook
        Dim xlSheet As Excel.Worksheet
        xlApp = New Excel.ApplicationClass
        xlBook = xlApp.Workbooks.Add()
        xlSheet = xlBook.Worksheets("sheet1")
        iTotalField = 0
        Dim iRowNum As Integer = 0
        ' Row 1 holds the headers, so data rows start at row 2.
        iRowNum = iRowNum + 1
        iTotalField = iTotalField + 1
        ' The header order matches the column order of queryString.
        xlApp.Cells(1, iTotalField) = "员工编号"
        iTotalField = iTotalField + 1
        xlApp.Cells(1, iTotalField) = "员工姓名"
        iTotalField = iTotalField + 1
        xlApp.Cells(1, iTotalField) = "离职日期"
        iTotalField = iTotalField + 1
        xlApp.Cells(1, iTotalField) = "离职类型"
        iTotalField = iTotalField + 1
        xlApp.Cells(1, iTotalField) = "备注"
        ' iProgressMax is set before the progress form is shown; UpdateProgress is called once per
        ' data row.
        iProgressMax = dsDemission.Tables("Table").Rows.Count
        If formProgress Is Nothing OrElse formProgress.IsDisposed Then
            formProgress = New frmProgress
        End If
        formProgress.Show()

        For Each row In dsDemission.Tables("Table").Rows
            iRowNum = iRowNum + 1
            ' The column counter resets for each row and ends at 5, which the formatting below
            ' uses as the last column.
            iTotalField = 0
            For Each MyColumn In dsDemission.Tables("Table").Columns
                iTotalField = iTotalField + 1
                xlApp.Cells(iRowNum, iTotalField) = row.Item(MyColumn.ColumnName)
            Next
            formProgress.UpdateProgress()
        Next
        formProgress.Close()
        ' Because errors were suppressed, Err still holds any failure raised since the start; on
        ' failure the method returns before formatting and before making Excel visible.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information, "提示")

        With xlSheet
            .Range(.Cells(1, 1), .Cells(1, iTotalField)).Font.Name = "黑体"
            ' Borders cover everything from the header row through the last data row.
            .Range(.Cells(1, 1), .Cells(iRowNum, iTotalField)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        xlApp.Visible = True
        ' Only this variable is cleared here; Excel itself remains open and visible for the user.
        xlApp = Nothing
    End Sub

    Private Sub cboQueryField_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboQueryField.SelectedIndexChanged
        FillComboFieldValue()
    End Sub

    ''' <summary>
    ''' Refills the value list for the chosen field. Number and name options come from
    ''' GetAllEmployeeNumberAndName's nowEmployeeNumberName array. Date options are the distinct
    ''' non-blank dates in Demission, and type options are three fixed entries. Any other field text
    ''' leaves the list empty.
    ''' </summary>
    Private Sub FillComboFieldValue()
        On Error Resume Next
        Dim i As Integer
        Dim strSQL As String
        Dim dbReader As IDataReader
        Dim dbCommand As IDbCommand
        i = 0
        cboQueryFieldValue.Items.Clear()
        ' Clearing the text also erases a typed value, and this runs on every mouse down in the
        ' value box.
        cboQueryFieldValue.Text = ""
        Select Case cboQueryField.Text
            Case "员工编号"
                GetAllEmployeeNumberAndName()
                For i = 0 To nowEmployeeNumberName.Length - 1
                    cboQueryFieldValue.Items.Add(nowEmployeeNumberName(i).strEmployeeNumber)
                Next
            Case "姓名"
                GetAllEmployeeNumberAndName()
                For i = 0 To nowEmployeeNumberName.Length - 1
                    cboQueryFieldValue.Items.Add(nowEmployeeNumberName(i).strEmployeeName)
                Next
            Case "离职日期"
                strSQL = "select DISTINCT(DemissionDate) from Demission"
                dbCommand = CreateCommand(strSQL)
                dbReader = dbCommand.ExecuteReader()
                While dbReader.Read
                    If Not IsDBNull(dbReader.Item("DemissionDate")) Then
                        ' Dates that are only whitespace are skipped, as well as nulls.
                        If Trim(dbReader.Item("DemissionDate")) <> "" Then
                            cboQueryFieldValue.Items.Add(dbReader.Item("DemissionDate"))
                        End If
                    End If
                End While
                dbReader.Close()
            Case "离职类型"
                    cboQueryFieldValue.Items.Add("辞职")
                    cboQueryFieldValue.Items.Add("解雇")
                    cboQueryFieldValue.Items.Add("其它")
        End Select
    End Sub

    Private Sub cboQueryFieldValue_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboQueryFieldValue.MouseDown
        ' Refilling on each click keeps the list current with the table.
        FillComboFieldValue()
    End Sub

    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        On Error Resume Next
        Dim strFieldName As String
        ' A blank field or a blank value leaves the current grid unchanged.
        If cboQueryField.Text = "" Or cboQueryFieldValue.Text = "" Then
            Exit Sub
        End If

        Select Case cboQueryField.Text
            Case "员工编号"
                strFieldName = "EmployeeNumber"
            Case "姓名"
                strFieldName = "pName"
            Case "离职日期"
                strFieldName = "DemissionDate"
            Case "离职类型"
                strFieldName = "DemissionReason"
            ' Any text other than the four labels, including the placeholder, aborts the query.
            Case Else
                Exit Sub
        End Select
        ' Single quotes are doubled so the value stays inside one string literal, for example a'b
        ' becomes 'a''b'. The result is stored so later refreshes keep this filter.
        strDemissionQuery = "select DemissionKeyIndex,EmployeeNumber as 员工编号,pName as 姓名,DemissionDate as 离职日期,DemissionReason as 离职类型 ,Other as 备注 from Demission" & " where " & strFieldName & "='" & Replace(cboQueryFieldValue.Text, "'", "''") & "'"
        FillDataGridDemission()

    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        On Error Resume Next
        ' Restores the same unfiltered query that Load uses.
        strDemissionQuery = "select DemissionKeyIndex,EmployeeNumber as 员工编号,pName as 姓名,DemissionDate as 离职日期,DemissionReason as 离职类型 ,Other as 备注 from Demission"
        FillDataGridDemission()
    End Sub

    ''' <summary>
    ''' Public counterpart of DisableButton; it re-enables all six buttons.
    ''' </summary>
    Public Sub EnableButton()
        btnQuery.Enabled = True
        btnAll.Enabled = True
        btnAdd.Enabled = True
        btnDelete.Enabled = True
        btnExport.Enabled = True
        btnExit.Enabled = True
    End Sub

    Private Sub DisableButton()
        btnQuery.Enabled = False
        btnAll.Enabled = False
        btnAdd.Enabled = False
        btnDelete.Enabled = False
        btnExport.Enabled = False
        btnExit.Enabled = False
    End Sub
End Class
