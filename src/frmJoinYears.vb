''' <summary>
''' Shows a pie chart of employees grouped into service-length bands and can export the same counts
''' to a new Excel workbook. The band cut points are kept as a comma-separated system parameter.
''' Load reads the cut points, falling back to a default list, then ParseJoinYears turns them into
''' integers and DrawJoinYearsPie queries each band and fills the chart. The modify button checks
''' edited cut points, saves them and redraws. The parsed arrays, per-band counts and running total
''' are form fields shared by drawing and export, so an export reflects the most recent draw.
''' </summary>
Public Class frmJoinYears

    ''' <summary>
    ''' Raw comma-separated cut points; strParsedJoinYears keeps the text pieces for labels and
    ''' iParsedJoinYears their integer values.
    ''' </summary>
    Dim strJoinYears As String
    Dim strParsedJoinYears() As String
    Dim iParsedJoinYears() As Integer
    ''' <summary>
    ''' One employee count per band, so it has one more entry than there are cut points.
    ''' </summary>
    Dim iJoinYearsNumber() As Integer
    ''' <summary>
    ''' Summed across every band by DrawJoinYearsPie without being cleared there, so it must be
    ''' zeroed before any redraw.
    ''' </summary>
    Dim iJoinYearsAllEmployeeCount As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmJoinYears_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        strJoinYears = getSystemParam(SystemParameter.JoinYears)
        ' Falls back to the default when the stored value is empty or holds a non-numeric piece,
        ' and saves that default so later loads find it.
        If strJoinYears = "" Or ParseJoinYears() = False Then
            strJoinYears = "1,2,3,4,5"
            setSystemParam(SystemParameter.JoinYears, strJoinYears)
            ParseJoinYears()
        End If
        txtJoinYears.Text = strJoinYears
        DrawJoinYearsPie()
    End Sub

    ''' <summary>
    ''' Requires every comma-separated piece to be numeric and returns False at the first bad one,
    ''' leaving iParsedJoinYears partly filled; the order of the cut points is not checked.
    ''' </summary>
    Private Function ParseJoinYears() As Boolean
        On Error Resume Next
        strParsedJoinYears = Split(strJoinYears, ",")
        ReDim iParsedJoinYears(UBound(strParsedJoinYears))
        Dim i As Integer
        For i = 0 To UBound(iParsedJoinYears)
            If IsNumeric(strParsedJoinYears(i)) Then
                iParsedJoinYears(i) = CInt(strParsedJoinYears(i))
            Else
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub DrawJoinYearsPie()
        On Error Resume Next
        Dim i As Integer
        ' ReDim clears the counts. N cut points give N+1 bands, so 1,2,3,4,5 gives <1, 1-2, 2-3,
        ' 3-4, 4-5 and >=5.
        ReDim iJoinYearsNumber(UBound(iParsedJoinYears) + 1)
        If UBound(iParsedJoinYears) < 1 Then
            MsgBox("请输入两个以上工龄段！", MsgBoxStyle.Information Or MsgBoxStyle.OKOnly, "提示")
            Exit Sub
        End If
        Dim cmd As IDbCommand
        Dim sSqlText As String
        Dim reader As IDataReader
        With ChartJoinYears
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeRight
            .Title.Text = "员工工龄龄比例图"
            .Legend.Location.Visible = True
            ' Band 0 is below the first cut point and the last band is at or above the last one.
            ' Each middle band i runs from cut i-1 inclusive to cut i exclusive, measured in whole
            ' years by datediff.
            For i = 0 To UBound(iParsedJoinYears) + 1
                If i = 0 Then
                    sSqlText = "select * from Employee where Status='在职' and datediff('yyyy',ComeDate,Date())<" & iParsedJoinYears(i)
                ElseIf i = UBound(strParsedJoinYears) + 1 Then
                    sSqlText = "select * from Employee where Status='在职' and datediff('yyyy',ComeDate,Date())>=" & iParsedJoinYears(i - 1)
                Else
                    sSqlText = "select * from Employee where Status='在职' and datediff('yyyy',ComeDate,Date())>=" & iParsedJoinYears(i - 1) & " and datediff('yyyy',ComeDate,Date())<" & iParsedJoinYears(i)
                End If
                cmd = CreateCommand(sSqlText)
                reader = OpenReader(cmd)
                ' The band size is found by reading each matching row, not with a count query.
                While reader.Read
                    iJoinYearsNumber(i) += 1
                End While
                reader.Close()
                iJoinYearsAllEmployeeCount += iJoinYearsNumber(i)
            Next i
            .ChartData = iJoinYearsNumber
            .RowLabel = ""
            ' One chart column per band, N+1 in all.
            .ColumnCount = UBound(iParsedJoinYears) + 2
            ' Chart columns are 1-based, so column i shows band i-1 and a middle label reads cut
            ' i-2 to cut i-1. Each label gives the band's share of the total and its head count.
            For i = 1 To UBound(iJoinYearsNumber) + 1
                ChartJoinYears.Column = i
                If i = 1 Then
                    .ColumnLabel = "< " & strParsedJoinYears(i - 1) & " (" & FormatPercent(iJoinYearsNumber(i - 1) / iJoinYearsAllEmployeeCount) & ") " & iJoinYearsNumber(i - 1) & " 人"
                ElseIf i = UBound(iJoinYearsNumber) + 1 Then
                    .ColumnLabel = ">= " & strParsedJoinYears(i - 2) & " (" & FormatPercent(iJoinYearsNumber(i - 1) / iJoinYearsAllEmployeeCount) & ") " & iJoinYearsNumber(i - 1) & " 人"
                Else
                    .ColumnLabel = strParsedJoinYears(i - 2) & "-" & strParsedJoinYears(i - 1) & " (" & FormatPercent(iJoinYearsNumber(i - 1) / iJoinYearsAllEmployeeCount) & ") " & iJoinYearsNumber(i - 1) & " 人"
                End If
            Next

        End With
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        On Error Resume Next
        ' Without this reset the total would keep growing, and every band's percentage would
        ' shrink with each redraw.
        iJoinYearsAllEmployeeCount = 0
        strJoinYears = Trim(txtJoinYears.Text)
        ' A single cut point is not saved, as the chart needs two or more.
        If ParseJoinYears() And UBound(iParsedJoinYears) >= 1 Then
            ' Saves the untrimmed textbox text, while parsing used the trimmed copy.
            setSystemParam(SystemParameter.JoinYears, txtJoinYears.Text)

            DrawJoinYearsPie()
        Else
            MsgBox("工龄段应该输入以逗号隔开的数字!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "提示")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub frmJoinYears_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportJoinYearsStat()
    End Sub

    ''' <summary>
    ''' Writes labels to column A and values to column B, two rows per band (count, then
    ''' percentage), followed by a total row. With six bands the data fills A1:B13.
    ''' </summary>
    Private Sub ExportJoinYearsStat()
        On Error Resume Next
        Dim i, j, k As Integer
        Dim oExcel As Excel.Application = New Excel.ApplicationClass
        Dim oBook As Excel.Workbook
        oBook = oExcel.Workbooks.Add
        Dim objSheet As Excel.Worksheet
        objSheet = oBook.Worksheets.Item("sheet1")
        k = 0
        j = 0

        j = 1
        For i = 1 To UBound(iJoinYearsNumber) + 1
            If i = 1 Then
                k = k + 1
                oExcel.Cells(k, j) = "工龄< " & strParsedJoinYears(i - 1) & "年"
                k = k + 1
                oExcel.Cells(k, j) = "工龄< " & strParsedJoinYears(i - 1) & "年" & "比例"
            ElseIf i = UBound(iJoinYearsNumber) + 1 Then
                k = k + 1
                oExcel.Cells(k, j) = "工龄>= " & strParsedJoinYears(i - 2) & "年"
                k = k + 1
                oExcel.Cells(k, j) = "工龄>= " & strParsedJoinYears(i - 2) & "年" & "比例"
            Else
                k = k + 1
                oExcel.Cells(k, j) = "工龄介于" & strParsedJoinYears(i - 2) & "-" & strParsedJoinYears(i - 1) & "年"
                k = k + 1
                oExcel.Cells(k, j) = "工龄介于" & strParsedJoinYears(i - 2) & "-" & strParsedJoinYears(i - 1) & "年" & "比例"
            End If
        Next
        k = k + 1
        oExcel.Cells(k, j) = "员工总数"

        k = 0
        j = 2
        For i = 1 To UBound(iJoinYearsNumber) + 1
            k = k + 1
            oExcel.Cells(k, j) = iJoinYearsNumber(i - 1)
            k = k + 1
            oExcel.Cells(k, j) = FormatPercent(iJoinYearsNumber(i - 1) / iJoinYearsAllEmployeeCount)
        Next
        k = k + 1
        oExcel.Cells(k, j) = iJoinYearsAllEmployeeCount
        ' Because errors are suppressed, this single check after writing reports the most recent
        ' error raised while filling cells.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information Or MsgBoxStyle.OKOnly, "提示")
        With objSheet

            ' Formats the block from A1 to the last written cell, which runs only after the
            ' success message has been dismissed.
            .Range(.Cells(1, 1), .Cells(k, j)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(k, j)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ' Excel stays open and visible for the user; only the local reference is dropped.
        oExcel.Visible = True
        oExcel = Nothing
    End Sub

End Class
