' Shows the age mix of employees whose Status is 在职 as a pie chart, with band boundaries taken
' from a comma-separated system parameter, and can export the same figures to Excel. On load and
' on Modify, the boundary text is parsed into integers. DrawAgePie then runs one query per band
' and counts the rows into iAgesEmployeeNumber, adding them to the running total
' iAgesAllEmployeeCount. The chart labels and ExportAgesStat both read these arrays, so the export
' shows whatever the last drawing counted.
Option Explicit On
Partial Public Class frmAgeStat

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

    ''' <summary>
    ''' The boundary list as text; it is both saved and shown in txtAge.
    ''' </summary>
    Dim strAgeClass As String
    Dim strParsedAgeClass() As String
    ''' <summary>
    ''' Parsed boundaries. N boundaries give N+1 bands, so iAgesEmployeeNumber holds UBound+2
    ''' counts.
    ''' </summary>
    Dim iParsedAgeClass() As Integer
    Dim iAgesEmployeeNumber() As Integer
    ''' <summary>
    ''' DrawAgePie only adds to this total, so it must be reset before each redraw, as btnModify
    ''' does.
    ''' </summary>
    Dim iAgesAllEmployeeCount As Integer = 0
    Private Sub frmAgeStat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        strAgeClass = getSystemParam(SystemParameter.AgeClass)
        ' A stored list that does not parse is replaced by the default, written back and parsed.
        If Not ParseAgeClass() Then '可能未初始化过
            strAgeClass = "30,35,40,45,50,55,60"
            setSystemParam(SystemParameter.AgeClass, strAgeClass)
            ParseAgeClass()
        End If
        txtAge.Text = strAgeClass
        DrawAgePie()
    End Sub
    Private Function ParseAgeClass() As Boolean
        On Error Resume Next
        ' Split gives one piece per comma-separated entry, and the integer array is sized to
        ' match, so both arrays share indices.
        strParsedAgeClass = Split(strAgeClass, ",")
        ReDim iParsedAgeClass(UBound(strParsedAgeClass))
        Dim i As Integer
        For i = 0 To UBound(iParsedAgeClass) Step 1
            If IsNumeric(strParsedAgeClass(i)) Then
                iParsedAgeClass(i) = CType(strParsedAgeClass(i), Integer)
            Else
                ' If any entry is not numeric, the result is False. Entries before it are already
                ' converted and stay in the array.
                Return False
            End If
        Next
        Return True
    End Function '成功返回true
    Private Sub DrawAgePie()
        On Error Resume Next
        Dim dbCommand As IDbCommand
        Dim dbReader As IDataReader
        Dim strSQL As String
        Dim i As Integer
        ' ReDim without Preserve sets every band count to zero before counting starts. For
        ' "30,35,40" the upper bound is 2, so four counts are made: <30, 30-35, 35-40 and >=40.
        ReDim iAgesEmployeeNumber(UBound(iParsedAgeClass) + 1)
        If UBound(iParsedAgeClass) < 1 Then
            MsgBox("请输入两个以上年龄段！", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        With ChartAge
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeRight
            .Title.Text = "员工年龄比例图"
            .Legend.Location.Visible = True
            ' Band 0 is open below the first boundary and the last band is open above the last
            ' one. Each band in between runs from boundary i-1 (included) to boundary i
            ' (excluded), so each band ends where the next begins.
            For i = 0 To UBound(iParsedAgeClass) + 1 Step 1
                If i = 0 Then
                    strSQL = "select * from Employee where Status='在职' and datediff('yyyy',Birthday,Date())<" & _
                            CType(iParsedAgeClass(i), String)
                Else
                    If i = UBound(strParsedAgeClass) + 1 Then
                        strSQL = "select * from Employee where Status='在职' and datediff('yyyy',Birthday,Date())>=" & CType(iParsedAgeClass(i - 1), String)
                    Else
                        strSQL = "select * from Employee where Status='在职' and datediff('yyyy',Birthday,Date())>=" & CType(iParsedAgeClass(i - 1), String) & _
                             " and datediff('yyyy',Birthday,Date())<" & CType(iParsedAgeClass(i), String)
                    End If
                End If
                dbCommand = CreateCommand(strSQL)
                dbReader = OpenReader(dbCommand)
                ' The query selects whole rows, and the band count is taken by reading and
                ' counting each returned row.
                While dbReader.Read
                    iAgesEmployeeNumber(i) = iAgesEmployeeNumber(i) + 1
                End While
                dbReader.Close()
                iAgesAllEmployeeCount = iAgesAllEmployeeCount + iAgesEmployeeNumber(i)
            Next
            ' The counts array becomes the chart data, one value per band.
            .ChartData = iAgesEmployeeNumber
            .RowLabel = ""
            ' One chart column per band: the number of boundaries plus one.
            .ColumnCount = CShort(UBound(iParsedAgeClass) + 2)
            ' Chart columns start at 1 and counts at 0, so column i shows count i-1. Its
            ' boundaries are i-2 and i-1, which matches the ranges used in the queries. The
            ' percentage is that count divided by the running total.
            For i = 1 To UBound(iAgesEmployeeNumber) + 1 Step 1
                .Column = CShort(i)
                If i = 1 Then
                    .ColumnLabel = "< " & strParsedAgeClass(i - 1) & " (" & _
                        FormatPercent(iAgesEmployeeNumber(i - 1) / iAgesAllEmployeeCount) & ") " & CType(iAgesEmployeeNumber(i - 1), String) & " 人"
                Else
                    If i = UBound(iAgesEmployeeNumber) + 1 Then
                        .ColumnLabel = ">= " & strParsedAgeClass(i - 2) & " (" & _
                        FormatPercent(iAgesEmployeeNumber(i - 1) / iAgesAllEmployeeCount) & ") " & CType(iAgesEmployeeNumber(i - 1), String) & " 人"

                    Else
                        .ColumnLabel = strParsedAgeClass(i - 2) & "-" & strParsedAgeClass(i - 1) & " (" & _
                        FormatPercent(iAgesEmployeeNumber(i - 1) / iAgesAllEmployeeCount) & ") " & CType(iAgesEmployeeNumber(i - 1), String) & " 人"

                    End If
                End If
            Next
        End With
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        On Error Resume Next
        ' The total is cleared here because DrawAgePie adds to it rather than replacing it.
        iAgesAllEmployeeCount = 0
        strAgeClass = Trim(txtAge.Text)
        ' A single age is not saved, as the chart needs two or more.
        If ParseAgeClass() And UBound(iParsedAgeClass) >= 1 Then
            setSystemParam(SystemParameter.AgeClass, txtAge.Text)
            DrawAgePie()
        Else
            MsgBox("年龄段应该输入以逗号隔开的数字!", MsgBoxStyle.Exclamation, "提示")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmAgeStat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Call ExportAgesStat()
    End Sub
#Region "Excel接口"
    ''' <summary>
    ''' Writes two rows per band to column A: the count row, then the percentage row. A final row
    ''' holds the employee total. Column B holds the values in the same order. With four bands the
    ''' data fills rows 1 to 9, and the last Row and Col give the range that is formatted.
    ''' </summary>
    Private Sub ExportAgesStat()
        '将统计结果导入到Excel文件
        Dim j, Row, Col As Integer
        Dim xlApp As New Excel.Application
        Dim xlBook As Excel.Workbook
        Dim xlSheet1 As Excel.Worksheet
        On Error Resume Next
        xlBook = xlApp.Workbooks.Add
        xlSheet1 = xlBook.Worksheets("sheet1")
        Row = 0
        Col = 0
        Col = 1
        For j = 1 To UBound(iAgesEmployeeNumber) + 1 Step 1
            If j = 1 Then
                Row = Row + 1
                xlApp.Cells(Row, Col) = "年龄< " & strParsedAgeClass(j - 1)
                Row = Row + 1
                xlApp.Cells(Row, Col) = "年龄< " & strParsedAgeClass(j - 1) & "比例"
            Else
                If j = UBound(iAgesEmployeeNumber) + 1 Then
                    Row = Row + 1
                    xlApp.Cells(Row, Col) = "年龄>= " & strParsedAgeClass(j - 2)
                    Row = Row + 1
                    xlApp.Cells(Row, Col) = "年龄>= " & strParsedAgeClass(j - 2) & "比例"
                Else
                    Row = Row + 1
                    xlApp.Cells(Row, Col) = "年龄介于" & strParsedAgeClass(j - 2) & "-" & strParsedAgeClass(j - 1)
                    Row = Row + 1
                    xlApp.Cells(Row, Col) = "年龄介于" & strParsedAgeClass(j - 2) & "-" & strParsedAgeClass(j - 1) & "比例"
                End If
            End If
        Next
        Row = Row + 1
        xlApp.Cells(Row, Col) = "员工总数"
        Row = 0
        Col = 2
        For j = 1 To UBound(iAgesEmployeeNumber) + 1 Step 1
            Row = Row + 1
            xlApp.Cells(Row, Col) = iAgesEmployeeNumber(j - 1)
            Row = Row + 1
            xlApp.Cells(Row, Col) = FormatPercent(iAgesEmployeeNumber(j - 1) / iAgesAllEmployeeCount)
        Next
        Row = Row + 1
        xlApp.Cells(Row, Col) = iAgesAllEmployeeCount

        ' Because of On Error Resume Next, any error raised during the export is shown here. The
        ' routine then stops before formatting the sheet and making Excel visible.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information, "提示")
        With xlSheet1
            .Range(.Cells(1, 1), .Cells(Row, Col)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(Row, Col)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With

        xlApp.Visible = True
        xlApp = Nothing

    End Sub

#End Region

End Class
