''' <summary>
''' Lists rows of the Training table in a DataGrid and lets the user filter them, delete one, open
''' one in the frmTraining dialog, or export them to Excel. The shared strTrainingQuery holds the
''' current SELECT: Load, Query and All set it and then call FillDataGridTraining, which rebinds the
''' grid and resets iTrainingCount. Delete, export and click handling read the key from hidden
''' column 0 of grid rows 0 to iTrainingCount - 1. The buttons are disabled before the dialog opens,
''' and EnableButton is public so code outside this class can turn them back on. Most methods run
''' under On Error Resume Next, so a failing statement is skipped and the next one still runs.
''' </summary>
Public Class frmTrainingList
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Row count from the last successful fill. It bounds every loop over grid rows, so it must be
    ''' refreshed whenever the grid is rebound.
    ''' </summary>
    Dim iTrainingCount As Integer

    Private Sub frmTrainingList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        cboQueryField.Text = "查询条件"
        cboQueryFieldValue.Text = "查询内容"
        ' The key column comes first and has no alias, so it becomes grid column 0, which
        ' FillDataGridTraining hides. The aliases become the visible column headers.
        strTrainingQuery = "select TrainingKeyIndex,TrainingName as 培训名称,TrainingProvider as 培训单位,TrainingContent as 培训内容,TrainingMode as 培训方式,TrainingStartDate as 开始日期,TrainingStopDate as 结束日期,TrainingFee as 培训费用,TrainingOther as 备注 from Training"
        FillDataGridTraining()
    End Sub

    ''' <summary>
    ''' Rebinds the grid to a fresh DataSet each time. DataAdapter.Fill names the first table
    ''' "Table", so Tables(0) and Tables("Table") are the same table. A table style with no column
    ''' styles is mapped to that name, and the grid generates one column style per result column.
    ''' That is what lets columns 0 to 4 be indexed here. Column 0 gets width 0 to hide the key, and
    ''' columns from 5 onward keep the default width.
    ''' </summary>
    Public Function FillDataGridTraining()
        On Error Resume Next
        Dim adapter As System.Data.IDataAdapter
        Dim dataset As New DataSet("dsTraining")
        Dim datatable As DataTable
        Dim gridcolumnstyle As DataGridColumnStyle
        Dim tablestyle As New DataGridTableStyle

        adapter = CreateAdapter(strTrainingQuery)
        adapter.Fill(dataset)
        ' If the fill fails, this assignment is skipped and the previous count remains.
        iTrainingCount = dataset.Tables(0).Rows.Count

        tablestyle.MappingName = dataset.Tables(0).TableName
        UnselectGridRows(DataGridTraining)
        DataGridTraining.TableStyles.Clear()
        DataGridTraining.TableStyles.Add(tablestyle)
        DataGridTraining.DataSource = dataset.Tables("Table")
        gridcolumnstyle = DataGridTraining.TableStyles(0).GridColumnStyles(0)
        gridcolumnstyle.Width = 0
        gridcolumnstyle = DataGridTraining.TableStyles(0).GridColumnStyles(1)
        gridcolumnstyle.Width = 102
        gridcolumnstyle = DataGridTraining.TableStyles(0).GridColumnStyles(2)
        gridcolumnstyle.Width = 105
        gridcolumnstyle = DataGridTraining.TableStyles(0).GridColumnStyles(3)
        gridcolumnstyle.Width = 105
        gridcolumnstyle = DataGridTraining.TableStyles(0).GridColumnStyles(4)
        gridcolumnstyle.Width = 105
    End Function

    Private Sub frmTrainingList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the shared status to the add value and reuses the dialog unless it was never created or
    ''' has been disposed. ShowDialog blocks until the dialog closes, and the buttons stay disabled
    ''' until EnableButton is called.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        EmployeeTrainingStatus = AddUpdateBrowseEmployee.AddEmployee
        If formTraining Is Nothing OrElse formTraining.IsDisposed Then
            formTraining = New frmTraining
        End If
        DisableButton()
        formTraining.ShowDialog()
    End Sub

    ''' <summary>
    ''' Scans the rows in order and acts on the first selected row the user confirms. Answering No
    ''' moves on to the next selected row. For example, with rows 1 and 3 selected, declining row 1
    ''' prompts for row 3. bExist is set for any selected row, even a declined one, so the "select
    ''' first" message appears only when nothing is selected.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        Dim strSQL As String
        Dim cmd As System.Data.IDbCommand
        Dim i As Integer
        Dim bExist As Boolean = False

        For i = 0 To iTrainingCount - 1
            If DataGridTraining.IsSelected(i) Then
                bExist = True
                If MsgBox("确定要删除该记录吗?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                    ' The Training row is deleted first, then the Trainee rows linked by
                    ' TrainingIndex. If either command reports failure, the method exits before
                    ' the grid is refilled.
                    strSQL = "delete * from Training where TrainingKeyIndex=" & DataGridTraining(i, 0)
                    cmd = CreateCommand(strSQL)
                    If Not ExecuteCommand(cmd) Then Exit Sub
                    strSQL = "delete * from Trainee where TrainingIndex=" & DataGridTraining(i, 0)
                    cmd = CreateCommand(strSQL)
                    If Not ExecuteCommand(cmd) Then Exit Sub
                    ' Refilling here updates iTrainingCount, and Exit For stops the loop from
                    ' reading row indexes that no longer match the rebound grid.
                    FillDataGridTraining()
                    MsgBox("培训记录已被删除!", MsgBoxStyle.Exclamation, "删除")
                    Exit For
                End If
            End If
        Next

        If bExist = False Then
            MsgBox("请先选中要删除的记录", MsgBoxStyle.Exclamation, "提示")
        End If
    End Sub

    ''' <summary>
    ''' Only clicks that land on a data cell open the dialog. Clicks on headers or empty space do
    ''' nothing.
    ''' </summary>
    Private Sub DataGridTraining_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridTraining.MouseDown
        On Error Resume Next
        Dim dg As DataGrid = sender
        Dim hti As DataGrid.HitTestInfo
        hti = dg.HitTest(e.X, e.Y)
        If hti.Type() = DataGrid.HitTestType.Cell Then
            ' The row check keeps the lookup to bound rows. A cell past them still opens the
            ' dialog in update mode, with gTrainingStructure as it was.
            If hti.Row < iTrainingCount Then
                GetTrainingRecord(DataGridTraining(hti.Row, 0))
            End If
            EmployeeTrainingStatus = AddUpdateBrowseEmployee.UpdateEmployee

            If formTraining Is Nothing OrElse formTraining.IsDisposed Then
                formTraining = New frmTraining
            End If
            DisableButton()
            formTraining.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Copies each column of the matching Training row into gTrainingStructure, turning NULL into a
    ''' single space. If several rows match, the last one wins. If none match, the structure is left
    ''' unchanged. No value is returned.
    ''' </summary>
    Private Function GetTrainingRecord(ByVal iTrainingKeyIndex) As Object
        On Error Resume Next
        Dim strSQL As String
        Dim reader As System.Data.IDataReader
        Dim cmd As System.Data.IDbCommand

        strSQL = "select * from Training where TrainingKeyIndex=" & iTrainingKeyIndex
        cmd = CreateCommand(strSQL)
        reader = cmd.ExecuteReader()
        Do While reader.Read
            gTrainingStructure.iKeyIndex = IIf(IsDBNull(reader.Item("TrainingKeyIndex")), Space(1), reader.Item("TrainingKeyIndex"))
            gTrainingStructure.strTrainingName = IIf(IsDBNull(reader.Item("TrainingName")), Space(1), reader.Item("TrainingName"))
            gTrainingStructure.strTrainingProvider = IIf(IsDBNull(reader.Item("TrainingProvider")), Space(1), reader.Item("TrainingProvider"))
            gTrainingStructure.strTrainingContent = IIf(IsDBNull(reader.Item("TrainingContent")), Space(1), reader.Item("TrainingContent"))
            gTrainingStructure.strTrainingMode = IIf(IsDBNull(reader.Item("TrainingMode")), Space(1), reader.Item("TrainingMode"))
            gTrainingStructure.strTrainingStartDate = IIf(IsDBNull(reader.Item("TrainingStartDate")), Space(1), reader.Item("TrainingStartDate"))
            gTrainingStructure.strTrainingStopDate = IIf(IsDBNull(reader.Item("TrainingStopDate")), Space(1), reader.Item("TrainingStopDate"))
            gTrainingStructure.strTrainingFee = IIf(IsDBNull(reader.Item("TrainingFee")), Space(1), reader.Item("TrainingFee"))
            gTrainingStructure.strTrainingOther = IIf(IsDBNull(reader.Item("TrainingOther")), Space(1), reader.Item("TrainingOther"))
        Loop
        reader.Close()
    End Function

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportToExcel()
    End Sub

    ''' <summary>
    ''' Writes the grid's records to a new Excel workbook: nine header columns in row 1, one record
    ''' per row from row 2, and the names of each training's trainees in column 8.
    ''' </summary>
    Private Sub ExportToExcel()
        On Error Resume Next
        Dim strSQL As String, strIndex As String = "("
        Dim iData As Integer = 0, iRow As Integer, iColumn As Integer, i As Integer
        Dim d As DataColumn, r As DataRow
        Dim adapter As System.Data.IDataAdapter
        Dim dataset As DataSet
        Dim cmd As System.Data.IDbCommand
        Dim reader As System.Data.IDataReader
        Dim sql As String
        Dim strTrainee As String

        ' Builds an IN list from the grid keys. For example, keys 5, 8 and 9 give "(5,8,9)". The
        ' comma is skipped after the last key.
        For i = 0 To iTrainingCount - 1
            strIndex = strIndex & DataGridTraining(i, 0)
            If i <> iTrainingCount - 1 Then
                strIndex = strIndex & ","
            End If
        Next
        strIndex = strIndex & ")"
        sql = "SELECT TrainingName,TrainingProvider,TrainingContent,TrainingMode,TrainingStartDate,TrainingStopDate,TrainingFee,TrainingOther FROM Training where TrainingKeyIndex in" & strIndex
        adapter = CreateAdapter(sql)
        dataset = New DataSet("dsEmployee")
        adapter.Fill(dataset)

        Dim oExcel As Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet

        oExcel = New Excel.Application
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.Worksheets("sheet1")

        iColumn = 0
        iRow = 0

        iRow = 1
        iColumn = iColumn + 1
        oExcel.Cells(1, iColumn) = "培训名称"
        iColumn = iColumn + 1
        oExcel.Cells(1, iColumn) = "培训单位"
        iColumn = iColumn + 1
        oExcel.Cells(1, iColumn) = "培训内容"
        iColumn = iColumn + 1
        oExcel.Cells(1, iColumn) = "培训方式"
        iColumn = iColumn + 1
        oExcel.Cells(1, iColumn) = "开始日期"
        iColumn = iColumn + 1
        oExcel.Cells(1, iColumn) = "结束日期"
        iColumn = iColumn + 1
        oExcel.Cells(1, iColumn) = "总培训费用"
        iColumn = iColumn + 1
        oExcel.Cells(1, iColumn) = "参加培训员工"
        iColumn = iColumn + 1
        oExcel.Cells(1, iColumn) = "备注"

        ' iProgressMax is set before the progress form is shown, and UpdateProgress is called once
        ' per exported record.
        iProgressMax = dataset.Tables("Table").Rows.Count
        If formProgress Is Nothing OrElse formProgress.IsDisposed Then
            formProgress = New frmProgress
        End If
        formProgress.Show()
        ' The SELECT returns eight columns, which land in sheet columns 1 to 7 and then 9.
        For Each r In dataset.Tables("Table").Rows
            iRow = iRow + 1
            iColumn = 0
            For Each d In dataset.Tables("Table").Columns
                iColumn = iColumn + 1
                ' Column 8 is left for the participants, so the remark lands in column 9 under 备注.
                If iColumn = 8 Then iColumn = 9
                oExcel.Cells(iRow, iColumn) = r(d.ColumnName)
            Next
            formProgress.UpdateProgress()
        Next

        'insert trainee
        iRow = 2
        ' Trainee names are written by grid row index: grid row 0 goes to sheet row 2, grid row 1
        ' to sheet row 3, and so on. After the loop, iRow equals iTrainingCount + 2.
        iColumn = 8
        Dim iGridRow As Integer
        For iGridRow = 0 To iTrainingCount - 1
            strSQL = "select * from Trainee where TrainingIndex=" & DataGridTraining(iGridRow, 0)
            cmd = CreateCommand(strSQL)
            reader = cmd.ExecuteReader()
            Do While reader.Read
                ' Names are joined with trailing spaces. strTrainee is cleared after each row so
                ' each row's names stay separate.
                strTrainee = strTrainee & reader.Item("EmployeeName") & Space(1)
            Loop
            reader.Close()
            oExcel.Cells(iRow, iColumn) = strTrainee
            iRow = iRow + 1
            strTrainee = ""
        Next

        formProgress.Close()
        ' Err.Number keeps the last error skipped under Resume Next. If any statement failed, its
        ' description is shown and Excel is left hidden and unformatted.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information Or MsgBoxStyle.OKOnly, "提示")

        ' Row 1 gets the header font, and borders cover rows 1 to iRow across all nine columns.
        ' For example, three records give iRow 5, so borders span rows 1 to 5.
        With oSheet
            .Range(.Cells(1, 1), .Cells(1, 9)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(iRow, 9)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        oExcel.Visible = True

        ' Only the reference is dropped. The workbook stays open in the now-visible Excel window.
        oExcel = Nothing

    End Sub

    Private Sub cboQueryField_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboQueryField.SelectedIndexChanged
        FillQueryFieldValue()
    End Sub

    ''' <summary>
    ''' Refills the value list with the distinct non-null, non-blank values of the column chosen in
    ''' cboQueryField, after clearing both the items and the typed text. An unrecognised field label
    ''' leaves the list empty.
    ''' </summary>
    Private Sub FillQueryFieldValue()
        On Error Resume Next
        Dim strSQL As String
        Dim reader As System.Data.IDataReader
        Dim i As Integer = 0
        Dim cmd As System.Data.IDbCommand
        cboQueryFieldValue.Items.Clear()
        cboQueryFieldValue.Text = ""

        Select Case cboQueryField.Text
            Case "培训名称"
                strSQL = "select DISTINCT(TrainingName) from Training"
                cmd = CreateCommand(strSQL)
                reader = cmd.ExecuteReader()
                Do While reader.Read
                    If Not IsDBNull(reader.Item("TrainingName")) Then
                        If Trim(reader.Item("TrainingName")) <> "" Then
                            cboQueryFieldValue.Items.Add(reader.Item("TrainingName"))
                        End If
                    End If
                Loop
                reader.Close()
            Case "培训单位"
                strSQL = "select DISTINCT(TrainingProvider) from Training"
                cmd = CreateCommand(strSQL)
                reader = cmd.ExecuteReader()
                Do While reader.Read
                    If Not IsDBNull(reader.Item("TrainingProvider")) Then
                        If Trim(reader.Item("TrainingProvider")) <> "" Then
                            cboQueryFieldValue.Items.Add(reader.Item("TrainingProvider"))
                        End If
                    End If
                Loop
                reader.Close()
            ' The date filter uses the start date only.
            Case "培训日期"
                strSQL = "select DISTINCT(TrainingStartDate) from Training"
                cmd = CreateCommand(strSQL)
                reader = cmd.ExecuteReader()
                Do While reader.Read
                    If Not IsDBNull(reader.Item("TrainingStartDate")) Then
                        If Trim(reader.Item("TrainingStartDate")) <> "" Then
                            cboQueryFieldValue.Items.Add(reader.Item("TrainingStartDate"))
                        End If
                    End If
                Loop
                reader.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Each mouse press on the value box reloads its list and clears any text already typed there.
    ''' </summary>
    Private Sub cboQueryFieldValue_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboQueryFieldValue.MouseDown
        FillQueryFieldValue()
    End Sub

    ''' <summary>
    ''' Needs both boxes filled and a recognised field label. Otherwise the query and grid are left
    ''' unchanged, so the placeholder text set at load runs no query.
    ''' </summary>
    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        On Error Resume Next
        If cboQueryField.Text = "" Or cboQueryFieldValue.Text = "" Then
            Return
        Else
            Dim strField As String
            Select Case cboQueryField.Text
                Case "培训名称"
                    strField = "TrainingName"
                Case "培训单位"
                    strField = "TrainingProvider"
                Case "培训日期"
                    strField = "TrainingStartDate"
                Case Else
                    Return
            End Select
            ' Doubling single quotes keeps the value inside the SQL literal. For example, O'Neil
            ' becomes 'O''Neil'. The value is compared as text, including for the start date.
            strTrainingQuery = "select TrainingKeyIndex,TrainingName as 培训名称,TrainingProvider as 培训单位,TrainingContent as 培训内容,TrainingMode as 培训方式,TrainingStartDate as 开始日期,TrainingStopDate as 结束日期,TrainingFee as 培训费用,TrainingOther as 备注 from Training where " & strField & "='" & Replace(cboQueryFieldValue.Text, "'", "''") & "'"
            FillDataGridTraining()
        End If
    End Sub

    ''' <summary>
    ''' Restores the unfiltered query used at load.
    ''' </summary>
    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        On Error Resume Next
        strTrainingQuery = "select TrainingKeyIndex,TrainingName as 培训名称,TrainingProvider as 培训单位,TrainingContent as 培训内容,TrainingMode as 培训方式,TrainingStartDate as 开始日期,TrainingStopDate as 结束日期,TrainingFee as 培训费用,TrainingOther as 备注 from Training"
        FillDataGridTraining()
    End Sub

    ''' <summary>
    ''' Turns back on the same six buttons that DisableButton turns off. Nothing in this class calls
    ''' it.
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
        Me.btnExit.Enabled = False
    End Sub

    Private Sub DataGridTraining_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGridTraining.Navigate

    End Sub
End Class
