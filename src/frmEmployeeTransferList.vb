''' <summary>
''' Lists employee transfer records in a DataGrid, filters them by a chosen field and value, deletes
''' a selected record and exports the rows currently shown to Excel. The field strTransferQuery
''' holds the active query: Load, btnQuery and btnAll set it, and FillDataGridTransfer rebinds the
''' grid from it and stores the row count in iTransferCount, which the delete and export loops
''' depend on. Adding, or clicking a grid cell, sets the shared EmployeeTransferStatus, disables the
''' buttons and opens frmEmployeeTransfer modally; a cell click first copies that record into
''' gEmployeeTransferStructure. Grid column 0 is the zero-width TransferKeyIndex, the key used by
''' edit, delete and export.
''' </summary>
Public Class frmEmployeeTransferList
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Created with the list form and reused for every add or edit; the handlers replace it only
    ''' after it has been disposed.
    ''' </summary>
    Dim formEmployeeTransfer As New frmEmployeeTransfer
    ''' <summary>
    ''' Read by FillDataGridTransfer, so it must be set before each fill; a filter stays in it until
    ''' btnAll resets it, so refills after a delete keep the current filter.
    ''' </summary>
    Dim strTransferQuery As String
    ''' <summary>
    ''' Row count from the last fill; the delete and export loops run from 0 to this minus 1, so
    ''' with zero rows neither loop runs.
    ''' </summary>
    Dim iTransferCount As Integer

    Private Sub frmEmployeeTransferList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With On Error Resume Next a failed fill skips ahead silently, leaving the grid as it was
        ' with no message.
        On Error Resume Next
        ' Placeholder texts are not empty, so btnQuery passes its empty checks, but "查询条件" matches
        ' no Case there and the query exits.
        Me.cboQueryField.Text = "查询条件"
        Me.cboQueryFieldValue.Text = "查询内容"
        ' TransferKeyIndex comes first and has no alias, so it becomes grid column 0, which
        ' FillDataGridTransfer hides; the aliases become the visible column headers.
        strTransferQuery = "select TransferKeyIndex,EmployeeNumber as 员工编号,pName as 姓名,TransferDate as 调动日期,TransferReason as 调动原因 ,OriginalDepartment as 调动前部门,TransferDepartment as 调动后部门,OriginalPosition as 调动前职位,TransferPosition as 调动后职位,Other as 备注 from EmployeeTransfer"
        FillDataGridTransfer()
    End Sub

    Private Sub frmEmployeeTransferList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.Dispose()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        On Error Resume Next
        ' The add mode is stored before ShowDialog, so it is already set when the dialog opens.
        EmployeeTransferStatus = AddUpdateBrowseEmployee.AddEmployee
        ' A disposed form cannot be shown again, so a new instance replaces it; a form that was
        ' only closed is reused.
        If Me.formEmployeeTransfer Is Nothing OrElse Me.formEmployeeTransfer.IsDisposed Then
            Me.formEmployeeTransfer = New frmEmployeeTransfer
        End If
        ' The buttons stay disabled after the dialog returns, because nothing in this class calls
        ' EnableButton.
        DisableButton()
        Me.formEmployeeTransfer.ShowDialog()
    End Sub

    Private Sub DataGridTransfer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridTransfer.MouseDown
        On Error Resume Next
        Dim myDataGrid As DataGrid = sender
        ' HitTest maps the mouse point to a grid part; only a cell opens the editor, so clicks on
        ' headers or empty space do nothing.
        Dim hti As DataGrid.HitTestInfo = myDataGrid.HitTest(e.X, e.Y)
        If hti.Type = DataGrid.HitTestType.Cell Then
            EmployeeTransferStatus = AddUpdateBrowseEmployee.UpdateEmployee
            ' Reads the hidden key column of the clicked row, e.g. a click in the third row passes
            ' DataGridTransfer(2, 0).
            GetTransferRecord(DataGridTransfer(hti.Row, 0))
            If Me.formEmployeeTransfer Is Nothing OrElse Me.formEmployeeTransfer.IsDisposed Then
                Me.formEmployeeTransfer = New frmEmployeeTransfer
            End If
            DisableButton()
            Me.formEmployeeTransfer.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Appends the key to the SQL text and copies every column of each matching row into the shared
    ''' structure. If several rows match, the last one's values stay; if none match, the structure
    ''' keeps whatever it held before. The function returns no value.
    ''' </summary>
    Private Function GetTransferRecord(ByVal iTransferKeyIndex)
        On Error Resume Next
        Dim strSQL As String
        Dim myDataReader As IDataReader
        Dim mycommand As IDbCommand
        strSQL = "select * from EmployeeTransfer where TransferKeyIndex=" & iTransferKeyIndex
        mycommand = CreateCommand(strSQL)
        myDataReader = mycommand.ExecuteReader
        While myDataReader.Read
            ' IIf evaluates both branches, so Item is read even for a null column; a null in any
            ' column, the key included, is stored as a single space.
            gEmployeeTransferStructure.iKeyIndex = IIf(IsDBNull(myDataReader.Item("TransferKeyIndex")) = True, Space(1), myDataReader.Item("TransferKeyIndex"))
            gEmployeeTransferStructure.strEmployeeNumber = IIf(IsDBNull(myDataReader.Item("EmployeeNumber")) = True, Space(1), myDataReader.Item("EmployeeNumber"))
            gEmployeeTransferStructure.strEmployeeName = IIf(IsDBNull(myDataReader.Item("pName")) = True, Space(1), myDataReader.Item("pName"))
            gEmployeeTransferStructure.strTransferDate = IIf(IsDBNull(myDataReader.Item("TransferDate")) = True, Space(1), myDataReader.Item("TransferDate"))
            gEmployeeTransferStructure.strTransferReason = IIf(IsDBNull(myDataReader.Item("TransferReason")) = True, Space(1), myDataReader.Item("TransferReason"))
            gEmployeeTransferStructure.strOriginalDepartment = IIf(IsDBNull(myDataReader.Item("OriginalDepartment")) = True, Space(1), myDataReader.Item("OriginalDepartment"))
            gEmployeeTransferStructure.strTransferDepartment = IIf(IsDBNull(myDataReader.Item("TransferDepartment")) = True, Space(1), myDataReader.Item("TransferDepartment"))
            gEmployeeTransferStructure.strOriginalPosition = IIf(IsDBNull(myDataReader.Item("OriginalPosition")) = True, Space(1), myDataReader.Item("OriginalPosition"))
            gEmployeeTransferStructure.strTransferPosition = IIf(IsDBNull(myDataReader.Item("TransferPosition")) = True, Space(1), myDataReader.Item("TransferPosition"))
            gEmployeeTransferStructure.strOther = IIf(IsDBNull(myDataReader.Item("Other")) = True, Space(1), myDataReader.Item("Other"))
        End While
        myDataReader.Close()
    End Function


    Public Function FillDataGridTransfer()
        On Error Resume Next
        Dim ds As New DataSet("dsTransfer")
        Dim mycolumn As DataGridColumnStyle
        Dim myDataAdapter As IDataAdapter
        ' The adapter is built from strTransferQuery as it stands at the moment of this call.
        myDataAdapter = CreateAdapter(strTransferQuery)
        Dim myDataGridTableStyle As New DataGridTableStyle
        myDataAdapter.Fill(ds)
        ' The count is saved before binding, so delete and export see exactly the rows of this
        ' fill.
        iTransferCount = ds.Tables(0).Rows.Count
        myDataGridTableStyle.MappingName = ds.Tables(0).TableName
        UnselectGridRows(Me.DataGridTransfer)
        Me.DataGridTransfer.TableStyles.Clear()
        ' The table style has no columns of its own, so binding the table produces one default
        ' column style per query column, in SELECT order.
        Me.DataGridTransfer.TableStyles.Add(myDataGridTableStyle)
        ' "Table" is the name Fill gives the first table when none is given, so it is the same
        ' table whose name set MappingName.
        Me.DataGridTransfer.DataSource = ds.Tables.Item("Table")
        mycolumn = Me.DataGridTransfer.TableStyles(0).GridColumnStyles(0)
        ' Index 0 is TransferKeyIndex, hidden by zero width yet still readable through
        ' DataGridTransfer(row, 0).
        mycolumn.Width = 0
        mycolumn = Me.DataGridTransfer.TableStyles(0).GridColumnStyles(4)
        ' Index 4 is the transfer reason column in the query's column order.
        mycolumn.Width = 93
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        Dim myCommand As IDbCommand
        Dim strdelete As String
        Dim bDelete As Boolean
        Dim i As Integer
        ' Assigning Nothing to a Boolean gives False.
        bDelete = Nothing
        For i = 0 To iTransferCount - 1
            ' Scans rows in order; the first selected row is offered for deletion. Answering No
            ' moves on to the next selected row, and after one Yes the loop stops.
            If Me.DataGridTransfer.IsSelected(i) Then
                bDelete = True
                If MsgBox("确定要删除该记录吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "提示") = MsgBoxResult.Yes Then
                    strdelete = "delete * from EmployeeTransfer where TransferKeyIndex=" & DataGridTransfer(i, 0)
                    myCommand = CreateCommand(strdelete)
                    ' When ExecuteCommand returns False the handler ends without refreshing the
                    ' grid or confirming.
                    If Not ExecuteCommand(myCommand) Then Exit Sub
                    ' Refilling changes iTransferCount and the row positions, which is why the
                    ' loop exits right after.
                    FillDataGridTransfer()
                    MsgBox("该调动记录已被删除!", MsgBoxStyle.Exclamation, "删除")
                    Exit For
                End If
            End If
        Next
        ' bDelete turns True as soon as any selected row is found, even if every prompt is
        ' answered No, so this message appears only when no row was selected.
        If bDelete = False Then
            MsgBox("请先选中要删除的员工调动记录", MsgBoxStyle.Exclamation, "提示")
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportToExcel()
    End Sub

    Private Sub ExportToExcel()
        On Error Resume Next
        Dim strIndexID As String = "("
        Dim i As Integer = 0
        ' Builds an IN list from the hidden keys of all rows now in the grid, so an export follows
        ' the current filter; keys 5, 9 and 12 give "(5,9,12)".
        For i = 0 To iTransferCount - 1
            strIndexID = strIndexID & DataGridTransfer(i, 0)
            ' A comma follows every key except the last.
            If i <> iTransferCount - 1 Then
                strIndexID = strIndexID & ","
            End If
        Next
        strIndexID = strIndexID & ")"
        Dim strsql As String = "SELECT EmployeeNumber,pName,TransferDate,TransferReason,OriginalDepartment,TransferDepartment,OriginalPosition,TransferPosition,Other FROM EmployeeTransfer where TransferKeyIndex in" & strIndexID
        Dim myDataAdapter As IDataAdapter
        myDataAdapter = CreateAdapter(strsql)
        Dim myDataset As New DataSet("dsEmployee")
        myDataAdapter.Fill(myDataset)
        ' Starts a new Excel instance through the interop library; it stays hidden until Visible
        ' is set below.
        Dim xlsMExcel As New Excel.Application
        Dim xlsMBook As Excel.Workbook
        Dim xlsMSheet As Excel.Worksheet
        Dim mycolumn As DataColumn
        Dim myrow As DataRow
        Dim row As Integer
        xlsMBook = xlsMExcel.Workbooks.Add
        xlsMSheet = xlsMBook.Worksheets("sheet1")
        Dim col As Integer
        col = 0
        row = 0
        ' Row 1 is the header row; col rises before each write, so the nine headers fill columns 1
        ' to 9 in the same order as the nine SELECT columns.
        row = 1
        col = col + 1
        xlsMExcel.Cells(1, col) = "员工编号"
        col = col + 1
        xlsMExcel.Cells(1, col) = "员工姓名"
        col = col + 1
        xlsMExcel.Cells(1, col) = "调动日期"
        col = col + 1
        xlsMExcel.Cells(1, col) = "调动原因"
        col = col + 1
        xlsMExcel.Cells(1, col) = "调动前部门"
        col = col + 1
        xlsMExcel.Cells(1, col) = "调动后部门"
        col = col + 1
        xlsMExcel.Cells(1, col) = "调动前职位"
        col = col + 1
        xlsMExcel.Cells(1, col) = "调动后职位"
        col = col + 1
        xlsMExcel.Cells(1, col) = "备注"
        ' The progress maximum is set before the progress form is shown or created.
        iProgressMax = myDataset.Tables("Table").Rows.Count
        If formProgress Is Nothing OrElse formProgress.IsDisposed Then
            formProgress = New frmProgress
        End If
        formProgress.Show()
        ' Data starts on row 2; each DataRow writes its columns in DataTable order into columns 1
        ' to 9 and then advances the progress form once.
        For Each myrow In myDataset.Tables("Table").Rows
            row = row + 1
            col = 0
            For Each mycolumn In myDataset.Tables("Table").Columns
                col = col + 1
                xlsMExcel.Cells(row, col) = myrow(mycolumn.ColumnName)
            Next
            formProgress.UpdateProgress()
        Next
        formProgress.Close()
        ' Under On Error Resume Next an error raised anywhere above is still held in Err here, so
        ' it is shown and the method ends before formatting and before Excel is made visible.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information, "提示")
        With xlsMSheet
            .Range(.Cells(1, 1), .Cells(1, col)).Font.Name = "黑体"
            ' After the loop, row is the last written row and col is 9, e.g. three records give a
            ' bordered range A1 to I4; with no records only the header row is bordered.
            .Range(.Cells(1, 1), .Cells(row, col)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ' Excel is shown with the unsaved workbook, then this reference is released.
        xlsMExcel.Visible = True
        xlsMExcel = Nothing
    End Sub

    Private Sub cboQueryField_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboQueryField.SelectedIndexChanged
        FillComboFieldValue()
    End Sub

    ''' <summary>
    ''' Clears the value list and its text, then loads candidates for the chosen field: employee
    ''' numbers or names from the shared array, distinct transfer dates, or department and position
    ''' names for both the before and after fields. Null or blank database values are skipped, and
    ''' an unknown field leaves the list empty.
    ''' </summary>
    Private Sub FillComboFieldValue()
        On Error Resume Next
        Dim strQuery As String
        Dim mycommand As IDbCommand
        Dim myDataReader As IDataReader
        Dim i As Integer = 0
        Me.cboQueryFieldValue.Items.Clear()
        ' Clearing the text as well means any value typed earlier is lost on every reload.
        Me.cboQueryFieldValue.Text = ""
        Select Case Me.cboQueryField.Text
            Case "员工编号"
                GetAllEmployeeNumberAndName()
                For i = 0 To nowEmployeeNumberName.Length - 1
                    Me.cboQueryFieldValue.Items.Add(nowEmployeeNumberName(i).strEmployeeNumber)
                Next
            Case "姓名"
                GetAllEmployeeNumberAndName()
                For i = 0 To nowEmployeeNumberName.Length - 1
                    Me.cboQueryFieldValue.Items.Add(nowEmployeeNumberName(i).strEmployeeName)
                Next
            Case "调动日期"
                strQuery = "select DISTINCT(TransferDate) from EmployeeTransfer"
                mycommand = CreateCommand(strQuery)
                myDataReader = mycommand.ExecuteReader
                While myDataReader.Read
                    If IsDBNull(myDataReader.Item("TransferDate")) = False Then
                        If Trim(myDataReader.Item("TransferDate")) <> "" Then
                            Me.cboQueryFieldValue.Items.Add(myDataReader.Item("TransferDate"))
                        End If
                    End If
                End While
                myDataReader.Close()

            Case "调动前部门"
                strQuery = "select * from Department"
                mycommand = CreateCommand(strQuery)
                myDataReader = mycommand.ExecuteReader
                While myDataReader.Read
                    If IsDBNull(myDataReader.Item("DepartmentName")) = False Then
                        If Trim(myDataReader.Item("DepartmentName")) <> "" Then
                            Me.cboQueryFieldValue.Items.Add(myDataReader.Item("DepartmentName"))
                        End If
                    End If
                End While
                myDataReader.Close()
            Case "调动后部门"
                strQuery = "select * from Department"
                mycommand = CreateCommand(strQuery)
                myDataReader = mycommand.ExecuteReader
                While myDataReader.Read
                    If IsDBNull(myDataReader.Item("DepartmentName")) = False Then
                        If Trim(myDataReader.Item("DepartmentName")) <> "" Then
                            Me.cboQueryFieldValue.Items.Add(myDataReader.Item("DepartmentName"))
                        End If
                    End If
                End While
                myDataReader.Close()
            Case "调动前职位"
                strQuery = "select * from ePosition"
                mycommand = CreateCommand(strQuery)
                myDataReader = mycommand.ExecuteReader
                While myDataReader.Read
                    If IsDBNull(myDataReader.Item("PositionName")) = False Then
                        If Trim(myDataReader.Item("PositionName")) <> "" Then
                            Me.cboQueryFieldValue.Items.Add(myDataReader.Item("PositionName"))
                        End If
                    End If
                End While
                myDataReader.Close()
            Case "调动后职位"
                strQuery = "select * from ePosition"
                mycommand = CreateCommand(strQuery)
                myDataReader = mycommand.ExecuteReader
                While myDataReader.Read
                    If IsDBNull(myDataReader.Item("PositionName")) = False Then
                        If Trim(myDataReader.Item("PositionName")) <> "" Then
                            Me.cboQueryFieldValue.Items.Add(myDataReader.Item("PositionName"))
                        End If
                    End If
                End While
                myDataReader.Close()
        End Select
    End Sub

    Private Sub cboQueryFieldValue_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboQueryFieldValue.MouseDown
        ' Each mouse press on the value box reloads the list and empties its text, so the choices
        ' always come from the database as it is now.
        FillComboFieldValue()
    End Sub

    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        On Error Resume Next
        Dim strQueryField As String
        ' Both boxes must have text; an unknown field text is stopped by Case Else below.
        If Me.cboQueryField.Text = "" Then Exit Sub
        If Me.cboQueryFieldValue.Text = "" Then Exit Sub
        Select Case Me.cboQueryField.Text
            Case "员工编号"
                strQueryField = "EmployeeNumber"
            Case "姓名"
                strQueryField = "pName"
            Case "调动日期"
                strQueryField = "TransferDate"
            Case "调动前部门"
                strQueryField = "OriginalDepartment"
            Case "调动后部门"
                strQueryField = "TransferDepartment"
            Case "调动前职位"
                strQueryField = "OriginalPosition"
            Case "调动后职位"
                strQueryField = "TransferPosition"
            Case Else
                Exit Sub
        End Select
        ' Quotes in the value are doubled, so O'Neil is sent as 'O''Neil'; e.g. field 调动后部门 with
        ' value X filters on TransferDepartment='X'.
        strTransferQuery = "select TransferKeyIndex,EmployeeNumber as 员工编号,pName as 姓名,TransferDate as 调动日期,TransferReason as 调动原因 ,OriginalDepartment as 调动前部门,TransferDepartment as 调动后部门,OriginalPosition as 调动前职位,TransferPosition as 调动后职位,Other as 备注 from EmployeeTransfer where " & strQueryField & "='" & Replace(Me.cboQueryFieldValue.Text, "'", "''") & "'"
        FillDataGridTransfer()
    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        On Error Resume Next
        ' Resets to the same unfiltered query as Load.
        strTransferQuery = "select TransferKeyIndex,EmployeeNumber as 员工编号,pName as 姓名,TransferDate as 调动日期,TransferReason as 调动原因 ,OriginalDepartment as 调动前部门,TransferDepartment as 调动后部门,OriginalPosition as 调动前职位,TransferPosition as 调动后职位,Other as 备注 from EmployeeTransfer"
        FillDataGridTransfer()
    End Sub
    ''' <summary>
    ''' Public, and nothing in this class calls it.
    ''' </summary>
    Public Sub EnableButton()
        Me.btnQuery.Enabled = True
        Me.btnAll.Enabled = True
        Me.btnAdd.Enabled = True
        Me.btnDelete.Enabled = True
        Me.btnExport.Enabled = True
        Me.btnExit.Enabled = True
    End Sub
    Private Sub DisableButton()
        Me.btnQuery.Enabled = False
        Me.btnAll.Enabled = False
        Me.btnAdd.Enabled = False
        Me.btnDelete.Enabled = False
        Me.btnExport.Enabled = False
        ' The exit button is disabled too, but the Escape key still disposes the form.
        Me.btnExit.Enabled = False
    End Sub

End Class
