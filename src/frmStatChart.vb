' Shows one pie chart of statistics on Employee rows whose Status is '在职', chosen by the shared
' eStatClass value, and can export the same figures to a new Excel workbook. On load, one Draw
' routine queries Employee. For department, position and title it also queries that category's
' lookup table. It counts matching rows into this form's fields, fills the MSChart control and
' labels each slice with its share and head count. The Export routines read those same fields
' without querying again, so an export needs the Draw routine for the same eStatClass value to
' have run first. Every Draw and Export routine runs under On Error Resume Next, so a failing
' query or Excel call skips that statement instead of stopping the routine.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Public Class frmStatChart
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Head counts by Sex, filled by DrawSexPie and read back by ExportSexStat. Like every counter
    ''' here they start at zero and are only incremented, so they are right only if the draw routine
    ''' runs once per form instance.
    ''' </summary>
    Dim iManNumber As Integer = 0
    Dim iWomanNumber As Integer = 0

    ''' <summary>
    ''' Counts for the four Married values. DrawMarriedPie fills them and ExportMarriedStat reads
    ''' them.
    ''' </summary>
    Dim iUnMarriedNumber As Integer = 0
    Dim iMarriedNumber As Integer = 0
    Dim iDivorceNumber As Integer = 0
    Dim iLostLoverNumber As Integer = 0

    ''' <summary>
    ''' Ten FirstBachelor counts. The chart and the export both list them from the highest level
    ''' down.
    ''' </summary>
    Dim iIlliteracy As Integer = 0
    Dim iPrimary As Integer = 0
    Dim iMiddleSchool As Integer = 0
    Dim iHighSchool As Integer = 0
    Dim iTechnicalSchool As Integer = 0
    Dim iMajor As Integer = 0
    Dim iBachelor As Integer = 0
    Dim iMaster As Integer = 0
    Dim iSavant As Integer = 0
    Dim iErudition As Integer = 0

    ''' <summary>
    ''' Counts for the four Political values. An employee with any other value falls into none of
    ''' them and so into no total.
    ''' </summary>
    Dim iCommunistMember As Integer = 0
    Dim iLeagueMember As Integer = 0
    Dim iDemocrat As Integer = 0
    Dim iOther As Integer = 0

    ''' <summary>
    ''' Names read from the Department table. After the ReDim there is one more slot than
    ''' iDepartmentNumber, and only indexes 0 to iDepartmentNumber - 1 are used.
    ''' </summary>
    Dim strDepartmentName() As String
    Dim iDepartmentNumber As Integer = 0
    ''' <summary>
    ''' Per-department counts, indexed like strDepartmentName. Their sum goes into
    ''' iAllDepartmentEmployee, the percentage base for both chart and export.
    ''' </summary>
    Dim iDepartmentManNumber() As Integer
    Dim iAllDepartmentEmployee As Integer = 0

    ''' <summary>
    ''' Position names plus one extra '无' entry. Once DrawPositionPie has run, iPositionNumber
    ''' includes that extra entry.
    ''' </summary>
    Dim strPositionName() As String
    Dim iPositionNumber As Integer = 0
    Dim iPositionManNumber() As Integer
    Dim iAllPositionEmployee As Integer = 0

    ''' <summary>
    ''' Same layout as the position fields, built from the Title table with its own extra '无' entry.
    ''' </summary>
    Dim strTitleName() As String
    Dim iTitleNumber As Integer = 0
    Dim iTitleManNumber() As Integer
    Dim iAllTitleEmployee As Integer = 0
    ''' <summary>
    ''' Only the routine matching eStatClass runs, so only that category's fields get filled. A
    ''' value matching no case leaves the chart unset.
    ''' </summary>
    Private Sub frmStatChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Select Case eStatClass
            Case StatClass.Sex
                Call DrawSexPie()
            Case StatClass.Married
                Call DrawMarriedPie()
            Case StatClass.Bachelor
                Call DrawBachelorPie()
            Case StatClass.Political
                Call DrawPoliticalPie()
            Case StatClass.Department
                Call DrawDepartmentPie()
            Case StatClass.Position
                Call DrawPositionPie()
            Case StatClass.Title
                Call DrawTitlePie()
        End Select
    End Sub
    ''' <summary>
    ''' Counts men and women with one query each, stepping through every returned row instead of
    ''' asking the database for a count, then feeds the two numbers to the chart.
    ''' </summary>
    Private Sub DrawSexPie()
        Dim cmd As IDbCommand
        Dim dr As IDataReader
        Dim strSQLString As String
        ' VB array bounds are upper bounds, so this holds indexes 0 to 2. Only 0 and 1 are filled,
        ' and ColumnCount is then set to 2.
        Dim arrRows(2) As Integer
        On Error Resume Next

        ' Every Employee query in this form carries the Status='在职' filter, so no count includes
        ' rows with another Status.
        strSQLString = "select * from Employee where Status='在职' and Sex='男'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        ' Each Read advances one row, so the counter ends at the number of rows the query
        ' returned.
        While (dr.Read())
            iManNumber = iManNumber + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and Sex='女'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iWomanNumber = iWomanNumber + 1
        End While
        dr.Close()

        ' Index 0 is charted as column 1, so women come first. The labels set below follow the
        ' same order.
        arrRows(0) = iWomanNumber
        arrRows(1) = iManNumber

        With MSChart
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeRight
            .Title.Text = "员工性别比例图"
            .Legend.Location.Visible = True
            .ChartData() = arrRows
            .RowLabel = ""
            ' Each label is written by first selecting its column through Column and then setting
            ' ColumnLabel. Each pair of lines must stay together and in this order.
            .ColumnCount = 2
            .Column = 1
            ' The / operator on two Integers yields a Double, so 30 women and 70 men pass 0.3 to
            ' FormatPercent. With no matching employees at all, the division is zero by zero,
            ' which gives NaN instead of raising there.
            .ColumnLabel = "女性员工(" & FormatPercent(iWomanNumber / (iWomanNumber + iManNumber)) & "): " & iWomanNumber & " 人"
            .Column = 2
            .ColumnLabel = "男性员工(" & FormatPercent(iManNumber / (iWomanNumber + iManNumber)) & "): " & iManNumber & " 人"
        End With
    End Sub

    ''' <summary>
    ''' Same counting pattern as DrawSexPie, for the four Married values. Rows with any other
    ''' Married value are not counted anywhere.
    ''' </summary>
    Private Sub DrawMarriedPie()
        Dim cmd As IDbCommand
        Dim dr As IDataReader
        Dim strSQLString As String
        ' The four-group total, used as the percentage base.
        Dim iAllEmployee As Integer = 0
        Dim arrRows(4) As Integer
        On Error Resume Next

        strSQLString = "select * from Employee where Status='在职' and Married='未婚'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iUnMarriedNumber = iUnMarriedNumber + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and Married='已婚'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iMarriedNumber = iMarriedNumber + 1
        End While
        dr.Close()


        strSQLString = "select * from Employee where Status='在职' and Married='离异'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iDivorceNumber = iDivorceNumber + 1
        End While
        dr.Close()


        strSQLString = "select * from Employee where Status='在职' and Married='丧偶'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iLostLoverNumber = iLostLoverNumber + 1
        End While
        dr.Close()

        arrRows(0) = iUnMarriedNumber
        arrRows(1) = iMarriedNumber
        arrRows(2) = iDivorceNumber
        arrRows(3) = iLostLoverNumber

        ' Sum of the four groups only, not of all employees. For 10, 25, 3 and 2 it is 40, so the
        ' married slice is labelled from 25/40 = 0.625.
        iAllEmployee = iUnMarriedNumber + iMarriedNumber + iDivorceNumber + iLostLoverNumber

        With MSChart
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeRight
            .Title.Text = "员工婚姻状况比例图"
            .Legend.Location.Visible = True
            .ChartData() = arrRows
            .RowLabel = ""
            .ColumnCount = 4
            .Column = 1
            .ColumnLabel = "未婚(" & FormatPercent(iUnMarriedNumber / iAllEmployee) & "): " & iUnMarriedNumber & " 人"
            .Column = 2
            .ColumnLabel = "已婚(" & FormatPercent(iMarriedNumber / iAllEmployee) & "): " & iMarriedNumber & " 人"
            .Column = 3
            .ColumnLabel = "离异(" & FormatPercent(iDivorceNumber / iAllEmployee) & "): " & iDivorceNumber & " 人"
            .Column = 4
            .ColumnLabel = "丧偶(" & FormatPercent(iLostLoverNumber / iAllEmployee) & "): " & iLostLoverNumber & " 人"
        End With
    End Sub
    ''' <summary>
    ''' Counts employees for each of ten FirstBachelor values, one query per value, in order from
    ''' the lowest level to the highest.
    ''' </summary>
    Private Sub DrawBachelorPie()
        Dim cmd As IDbCommand
        Dim dr As IDataReader
        Dim strSQLString As String
        ' The sum of all levels, used as the percentage base.
        Dim iAllEmployee As Integer = 0
        ' Indexes 0 to 10 exist. The ten counts fill 0 to 9, highest level at index 0.
        Dim arrRows(10) As Integer
        On Error Resume Next

        strSQLString = "select * from Employee where Status='在职' and FirstBachelor='文盲'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iIlliteracy = iIlliteracy + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and FirstBachelor='小学'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iPrimary = iPrimary + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and FirstBachelor='初中'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iMiddleSchool = iMiddleSchool + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and FirstBachelor='高中'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iHighSchool = iHighSchool + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and FirstBachelor='中专/技校'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iTechnicalSchool = iTechnicalSchool + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and FirstBachelor='大专'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iMajor = iMajor + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and FirstBachelor='本科'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iBachelor = iBachelor + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and FirstBachelor='硕士'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iMaster = iMaster + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and FirstBachelor='博士'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iSavant = iSavant + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and FirstBachelor='博士后'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iErudition = iErudition + 1
        End While
        dr.Close()

        ' Filled in reverse of the query order. Index k is charted as column k+1, so iErudition
        ' becomes column 1 and iIlliteracy column 10. This matches the labels below and the row
        ' order of ExportBachelorStat.
        arrRows(9) = iIlliteracy
        arrRows(8) = iPrimary
        arrRows(7) = iMiddleSchool
        arrRows(6) = iHighSchool
        arrRows(5) = iTechnicalSchool
        arrRows(4) = iMajor
        arrRows(3) = iBachelor
        arrRows(2) = iMaster
        arrRows(1) = iSavant
        arrRows(0) = iErudition

        iAllEmployee = iIlliteracy + iPrimary + iMiddleSchool + iHighSchool + iTechnicalSchool + iMajor + iBachelor + iMaster + iSavant + iErudition
        With MSChart
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeRight
            .Title.Text = "员工学历分布图"
            .Legend.Location.Visible = True
            .ChartData() = arrRows
            .RowLabel = ""
            .ColumnCount = 10
            ' Column numbers run from 10 down to 1, so each label lands on the column whose data
            ' index is one less. Swapping a pair would attach a label to the wrong slice.
            .Column = 10
            .ColumnLabel = "文盲(" & FormatPercent(iIlliteracy / iAllEmployee) & "): " & iIlliteracy & " 人"
            .Column = 9
            .ColumnLabel = "小学(" & FormatPercent(iPrimary / iAllEmployee) & "): " & iPrimary & " 人"
            .Column = 8
            .ColumnLabel = "初中(" & FormatPercent(iMiddleSchool / iAllEmployee) & "): " & iMiddleSchool & " 人"
            .Column = 7
            .ColumnLabel = "高中(" & FormatPercent(iHighSchool / iAllEmployee) & "): " & iHighSchool & " 人"
            .Column = 6
            .ColumnLabel = "中专/技校(" & FormatPercent(iTechnicalSchool / iAllEmployee) & "): " & iTechnicalSchool & " 人"
            .Column = 5
            .ColumnLabel = "大专(" & FormatPercent(iMajor / iAllEmployee) & "): " & iMajor & " 人"
            .Column = 4
            .ColumnLabel = "本科(" & FormatPercent(iBachelor / iAllEmployee) & "): " & iBachelor & " 人"
            .Column = 3
            .ColumnLabel = "硕士(" & FormatPercent(iMaster / iAllEmployee) & "): " & iMaster & " 人"
            .Column = 2
            .ColumnLabel = "博士(" & FormatPercent(iSavant / iAllEmployee) & "): " & iSavant & " 人"
            .Column = 1
            .ColumnLabel = "博士后(" & FormatPercent(iErudition / iAllEmployee) & "): " & iErudition & " 人"
        End With
    End Sub
    ''' <summary>
    ''' Same pattern as DrawMarriedPie for the Political column. Chart columns 1 to 4 follow the
    ''' order of arrRows.
    ''' </summary>
    Private Sub DrawPoliticalPie()
        Dim cmd As IDbCommand
        Dim dr As IDataReader
        Dim strSQLString As String
        ' The four-group total, used as the percentage base.
        Dim iAllEmployee As Integer = 0
        Dim arrRows(4) As Integer
        On Error Resume Next

        strSQLString = "select * from Employee where Status='在职' and Political='党员'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iCommunistMember = iCommunistMember + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and Political='团员'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iLeagueMember = iLeagueMember + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and Political='民主党派'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iDemocrat = iDemocrat + 1
        End While
        dr.Close()

        strSQLString = "select * from Employee where Status='在职' and Political='其他'"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iOther = iOther + 1
        End While
        dr.Close()

        arrRows(0) = iCommunistMember
        arrRows(1) = iLeagueMember
        arrRows(2) = iDemocrat
        arrRows(3) = iOther

        ' The percentage base covers only these four values. With 12, 30, 1 and 7 it is 50, so the
        ' first slice is labelled from 12/50 = 0.24.
        iAllEmployee = iCommunistMember + iLeagueMember + iDemocrat + iOther
        With MSChart
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeRight
            .Title.Text = "员工政治面貌比例图"
            .Legend.Location.Visible = True
            .ChartData() = arrRows
            .RowLabel = ""
            .ColumnCount = 4
            .Column = 1
            .ColumnLabel = "党员(" & FormatPercent(iCommunistMember / iAllEmployee) & "): " & iCommunistMember & " 人"
            .Column = 2
            .ColumnLabel = "团员(" & FormatPercent(iLeagueMember / iAllEmployee) & "): " & iLeagueMember & " 人"
            .Column = 3
            .ColumnLabel = "民主党派(" & FormatPercent(iDemocrat / iAllEmployee) & "): " & iDemocrat & " 人"
            .Column = 4
            .ColumnLabel = "其他(" & FormatPercent(iOther / iAllEmployee) & "): " & iOther & " 人"
        End With
    End Sub
    ''' <summary>
    ''' Builds the chart from the Department table. It reads that table twice, once to size the
    ''' arrays and once to fill the names, then runs one Employee query per department name.
    ''' </summary>
    Private Sub DrawDepartmentPie()
        On Error Resume Next

        Dim cmd As IDbCommand
        Dim dr As IDataReader
        Dim i As Integer
        Dim strSQLString As String

        ' Counting pass only. The rows are read again below because a data reader moves forward
        ' only.
        strSQLString = "select * from Department"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iDepartmentNumber = iDepartmentNumber + 1
        End While
        dr.Close()

        ' ReDim(n) gives indexes 0 to n, one more slot than the n names read by the second pass.
        ReDim strDepartmentName(iDepartmentNumber)
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        i = 0
        While (dr.Read())
            ' dr(...) returns Object. Option Strict Off lets it be stored in the String array
            ' without an explicit conversion.
            strDepartmentName(i) = dr("DepartmentName")
            i = i + 1
        End While
        dr.Close()

        ReDim iDepartmentManNumber(iDepartmentNumber)
        For i = 0 To iDepartmentNumber - 1
            ' Single quotes inside the name are doubled so a name containing an apostrophe stays
            ' one SQL string literal. The Department column must equal the Department table's name
            ' exactly to be counted.
            strSQLString = "select * from Employee where Status='在职' and Department='" & Replace(strDepartmentName(i), "'", "''") & "'"
            cmd = CreateCommand(strSQLString)
            dr = OpenReader(cmd)
            While (dr.Read())
                iDepartmentManNumber(i) = iDepartmentManNumber(i) + 1
            End While
            dr.Close()
            ' Only employees whose Department text equals one of the listed names are summed. The
            ' total can therefore be lower than the number of employees with Status '在职'.
            iAllDepartmentEmployee = iAllDepartmentEmployee + iDepartmentManNumber(i)
        Next
        With MSChart
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeRight
            .Title.Text = "部门员工分布图"
            .Legend.Location.Visible = True
            ' The whole count array is charted. Columns 1 to iDepartmentNumber correspond to
            ' indexes 0 to iDepartmentNumber - 1, as the label loop below assumes.
            .ChartData() = iDepartmentManNumber
            .RowLabel = ""
            .ColumnCount = iDepartmentNumber
            ' Column is 1-based while the arrays are 0-based, hence i + 1. With three departments,
            ' columns 1, 2 and 3 get labels from indexes 0, 1 and 2.
            For i = 0 To iDepartmentNumber - 1
                .Column = i + 1
                .ColumnLabel = strDepartmentName(i) & "(" & FormatPercent(iDepartmentManNumber(i) / iAllDepartmentEmployee) & "): " & iDepartmentManNumber(i) & " 人"
            Next
        End With
    End Sub
    ''' <summary>
    ''' Same two-pass pattern as DrawDepartmentPie, on the ePosition table. It adds one more
    ''' category for employees whose thePosition is '无'.
    ''' </summary>
    Private Sub DrawPositionPie()
        On Error Resume Next

        Dim cmd As IDbCommand
        Dim dr As IDataReader
        Dim i As Integer
        Dim strSQLString As String

        strSQLString = "select * from ePosition"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iPositionNumber = iPositionNumber + 1
        End While
        dr.Close()

        ' Reserves the slot for '无'. With 5 rows in ePosition, iPositionNumber becomes 6, and the
        ' counting loop and the chart cover six categories.
        iPositionNumber = iPositionNumber + 1
        ReDim strPositionName(iPositionNumber)
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        i = 0
        While (dr.Read())
            strPositionName(i) = dr("PositionName")
            i = i + 1
        End While
        dr.Close()
        ' After the read loop, i equals the number of rows read. "无" lands just after
        ' the last name only if ePosition still has the row count seen by the first query.
        strPositionName(i) = "无"

        ' In that example ReDim(6) gives indexes 0 to 6. The loop below fills 0 to 5.
        ReDim iPositionManNumber(iPositionNumber)
        For i = 0 To iPositionNumber - 1
            ' Same quoting and exact-text match as the department query, here on thePosition.
            strSQLString = "select * from Employee where Status='在职' and thePosition='" & Replace(strPositionName(i), "'", "''") & "'"
            cmd = CreateCommand(strSQLString)
            dr = OpenReader(cmd)
            While (dr.Read())
                iPositionManNumber(i) = iPositionManNumber(i) + 1
            End While
            dr.Close()
            iAllPositionEmployee = iAllPositionEmployee + iPositionManNumber(i)
        Next
        With MSChart
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeRight
            .Title.Text = "员工职位分布图"
            .Legend.Location.Visible = True
            .ChartData() = iPositionManNumber
            .RowLabel = ""
            ' Chart columns equal iPositionNumber, so the '无' category is the last slice.
            .ColumnCount = iPositionNumber
            For i = 0 To iPositionNumber - 1
                .Column = i + 1
                .ColumnLabel = strPositionName(i) & "(" & FormatPercent(iPositionManNumber(i) / iAllPositionEmployee) & "): " & iPositionManNumber(i) & " 人"
            Next
        End With
    End Sub
    ''' <summary>
    ''' Same steps as DrawPositionPie, reading the Title table and matching on theTitle.
    ''' </summary>
    Private Sub DrawTitlePie()
        On Error Resume Next

        Dim cmd As IDbCommand
        Dim dr As IDataReader
        Dim i As Integer
        Dim strSQLString As String

        strSQLString = "select * from Title"
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        While (dr.Read())
            iTitleNumber = iTitleNumber + 1
        End While
        dr.Close()

        ' Reserves one extra category after the last title name. It is filled with '无' below.
        iTitleNumber = iTitleNumber + 1
        ReDim strTitleName(iTitleNumber)
        cmd = CreateCommand(strSQLString)
        dr = OpenReader(cmd)
        i = 0
        While (dr.Read())
            strTitleName(i) = dr("TitleName")
            i = i + 1
        End While
        dr.Close()
        ' Takes the reserved slot, so employees whose theTitle is '无' get their own slice.
        strTitleName(i) = "无"

        ReDim iTitleManNumber(iTitleNumber)
        For i = 0 To iTitleNumber - 1
            strSQLString = "select * from Employee where Status='在职' and theTitle='" & Replace(strTitleName(i), "'", "''") & "'"
            cmd = CreateCommand(strSQLString)
            dr = OpenReader(cmd)
            While (dr.Read())
                iTitleManNumber(i) = iTitleManNumber(i) + 1
            End While
            dr.Close()
            iAllTitleEmployee = iAllTitleEmployee + iTitleManNumber(i)
        Next
        With MSChart
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeRight
            .Title.Text = "员工职称分布图"
            .Legend.Location.Visible = True
            .ChartData() = iTitleManNumber
            .RowLabel = ""
            ' The extra '无' category makes this one more than the Title row count.
            .ColumnCount = iTitleNumber
            For i = 0 To iTitleNumber - 1
                .Column = i + 1
                .ColumnLabel = strTitleName(i) & "(" & FormatPercent(iTitleManNumber(i) / iAllTitleEmployee) & "): " & iTitleManNumber(i) & " 人"
            Next
        End With
    End Sub
    ''' <summary>
    ''' Dispose closes the form, and the counters are discarded with this instance.
    ''' </summary>
    Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Escape closes the form the same way as the exit button.
    ''' </summary>
    Private Sub frmStatChart_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on eStatClass like the Load handler. The chosen export reads the fields the
    ''' matching draw routine filled, so both must see the same eStatClass value.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Select Case eStatClass
            Case StatClass.Sex
                Call ExportSexStat()
            Case StatClass.Married
                Call ExportMarriedStat()
            Case StatClass.Bachelor
                Call ExportBachelorStat()
            Case StatClass.Political
                Call ExportPoliticalStat()
            Case StatClass.Department
                Call ExportDepartmentStat()
            Case StatClass.Position
                Call ExportPositionStat()
            Case StatClass.Title
                Call ExportTitleStat()
        End Select
    End Sub
    ''' <summary>
    ''' Writes a two-column table to a new Excel workbook. Column 1 holds labels and column 2 holds
    ''' values, one row each for men, men's share, women, women's share and the total.
    ''' </summary>
    Private Sub ExportSexStat()
        Dim I As Integer
        Dim J As Integer

        ' Excel is driven through COM, so it must be installed for this creation to succeed. This
        ' line comes before On Error Resume Next, so a failure here is not skipped.
        Dim ExcelApp As Excel.Application
        ExcelApp = New Excel.ApplicationClass
        Dim ExcelBook As Excel.Workbook
        Dim mySheet As Excel.Worksheet

        On Error Resume Next
        ExcelBook = ExcelApp.Workbooks.Add
        ' The sheet is looked up by name for formatting. Application.Cells addresses the active
        ' sheet, so the writes below assume the active sheet is this one.
        mySheet = CType(ExcelBook.Worksheets.Item("sheet1"), Excel.Worksheet)

        I = 0 : J = 0

        J = 1
        I = I + 1
        ExcelApp.Cells(I, J) = "男性员工"

        I = I + 1
        ExcelApp.Cells(I, J) = "男性员工比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "女性员工"

        I = I + 1
        ExcelApp.Cells(I, J) = "女性员工比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "员工总数"

        ' Restarts at row 1 in column 2 so each value sits beside its label. Both passes must keep
        ' the same row order.
        I = 0 : J = 2
        I = I + 1
        ExcelApp.Cells(I, J) = iManNumber

        I = I + 1
        ' With 70 men and 30 women this writes FormatPercent(0.7), which is a string, so the cell
        ' gets text and not a number.
        ExcelApp.Cells(I, J) = FormatPercent(iManNumber / (iManNumber + iWomanNumber))

        I = I + 1
        ExcelApp.Cells(I, J) = iWomanNumber

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iWomanNumber / (iManNumber + iWomanNumber))

        I = I + 1
        ExcelApp.Cells(I, J) = iManNumber + iWomanNumber

        ' Err keeps the last error raised since On Error Resume Next took effect. Any failed write
        ' above stops here with its message before Excel is made visible.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        ' The success message appears before the formatting steps below, whose errors are skipped
        ' without notice.
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "提示")

        With mySheet
            .Range(.Cells(1, 1), .Cells(I, 1)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(I, J)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ' Showing Excel hands the workbook to the user. Dropping the reference afterwards does not
        ' close Excel.
        ExcelApp.Visible = True
        ExcelApp = Nothing

    End Sub
    ''' <summary>
    ''' Same layout as ExportSexStat for the four marital groups, nine rows in all. Each share is
    ''' computed against the four-group sum, the same base DrawMarriedPie used.
    ''' </summary>
    Private Sub ExportMarriedStat()
        Dim I As Integer
        Dim J As Integer

        Dim ExcelApp As Excel.Application
        ExcelApp = New Excel.ApplicationClass
        Dim ExcelBook As Excel.Workbook
        Dim mySheet As Excel.Worksheet

        On Error Resume Next
        ExcelBook = ExcelApp.Workbooks.Add
        mySheet = CType(ExcelBook.Worksheets.Item("sheet1"), Excel.Worksheet)

        I = 0 : J = 0

        J = 1
        I = I + 1
        ExcelApp.Cells(I, J) = "未婚员工"

        I = I + 1
        ExcelApp.Cells(I, J) = "未婚员工比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "已婚员工"

        I = I + 1
        ExcelApp.Cells(I, J) = "已婚员工比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "离异员工"

        I = I + 1
        ExcelApp.Cells(I, J) = "离异员工比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "丧偶员工"

        I = I + 1
        ExcelApp.Cells(I, J) = "丧偶员工比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "员工总数"

        I = 0 : J = 2
        I = I + 1
        ExcelApp.Cells(I, J) = iUnMarriedNumber

        I = I + 1
        ' Example: 10 unmarried out of a four-group sum of 40 writes FormatPercent(0.25).
        ExcelApp.Cells(I, J) = FormatPercent(iUnMarriedNumber / (iUnMarriedNumber + iMarriedNumber + iDivorceNumber + iLostLoverNumber))

        I = I + 1
        ExcelApp.Cells(I, J) = iMarriedNumber

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iMarriedNumber / (iUnMarriedNumber + iMarriedNumber + iDivorceNumber + iLostLoverNumber))

        I = I + 1
        ExcelApp.Cells(I, J) = iDivorceNumber

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iDivorceNumber / (iUnMarriedNumber + iMarriedNumber + iDivorceNumber + iLostLoverNumber))

        I = I + 1
        ExcelApp.Cells(I, J) = iLostLoverNumber

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iLostLoverNumber / (iUnMarriedNumber + iMarriedNumber + iDivorceNumber + iLostLoverNumber))

        I = I + 1
        ExcelApp.Cells(I, J) = iUnMarriedNumber + iMarriedNumber + iDivorceNumber + iLostLoverNumber

        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "提示")

        With mySheet
            ' Unlike ExportSexStat, the font covers both columns of the nine-row block.
            .Range(.Cells(1, 1), .Cells(I, J)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(I, J)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ExcelApp.Visible = True
        ExcelApp = Nothing

    End Sub
    ''' <summary>
    ''' Exports the ten education counts from the highest level to the lowest, the order of the
    ''' chart's columns. Each level gets a count row and a share row, followed by a total row, 21
    ''' rows in all.
    ''' </summary>
    Private Sub ExportBachelorStat()
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer

        Dim ExcelApp As Excel.Application
        ExcelApp = New Excel.ApplicationClass
        Dim ExcelBook As Excel.Workbook
        Dim mySheet As Excel.Worksheet

        On Error Resume Next
        ExcelBook = ExcelApp.Workbooks.Add
        mySheet = CType(ExcelBook.Worksheets.Item("sheet1"), Excel.Worksheet)

        I = 0 : J = 0

        J = 1
        I = I + 1
        ExcelApp.Cells(I, J) = "博士后"

        I = I + 1
        ExcelApp.Cells(I, J) = "博士后比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "博士"

        I = I + 1
        ExcelApp.Cells(I, J) = "博士比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "硕士"

        I = I + 1
        ExcelApp.Cells(I, J) = "硕士比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "本科"

        I = I + 1
        ExcelApp.Cells(I, J) = "本科比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "大专"

        I = I + 1
        ExcelApp.Cells(I, J) = "大专比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "中专/技校"

        I = I + 1
        ExcelApp.Cells(I, J) = "中专/技校比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "高中"

        I = I + 1
        ExcelApp.Cells(I, J) = "高中比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "初中"

        I = I + 1
        ExcelApp.Cells(I, J) = "初中比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "小学"

        I = I + 1
        ExcelApp.Cells(I, J) = "小学比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "文盲"

        I = I + 1
        ExcelApp.Cells(I, J) = "文盲比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "员工总数"

        ' K is the percentage base, the same ten-level sum DrawBachelorPie used. Computing it once
        ' keeps every share below on one base.
        K = iErudition + iSavant + iMaster + iBachelor + iMajor + iTechnicalSchool + iHighSchool + iMiddleSchool + iPrimary + iIlliteracy
        I = 0 : J = 2

        I = I + 1
        ExcelApp.Cells(I, J) = iErudition

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iErudition / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iSavant

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iSavant / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iMaster

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iMaster / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iBachelor

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iBachelor / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iMajor

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iMajor / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iTechnicalSchool

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iTechnicalSchool / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iHighSchool

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iHighSchool / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iMiddleSchool

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iMiddleSchool / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iPrimary

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iPrimary / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iIlliteracy

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iIlliteracy / K)

        I = I + 1
        ExcelApp.Cells(I, J) = K

        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "提示")

        With mySheet
            .Range(.Cells(1, 1), .Cells(I, J)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(I, J)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ExcelApp.Visible = True
        ExcelApp = Nothing
    End Sub
    ''' <summary>
    ''' Nine rows for the four Political groups and the total. K is the same four-value sum the
    ''' chart used.
    ''' </summary>
    Private Sub ExportPoliticalStat()
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer

        Dim ExcelApp As Excel.Application
        ExcelApp = New Excel.ApplicationClass
        Dim ExcelBook As Excel.Workbook
        Dim mySheet As Excel.Worksheet

        On Error Resume Next
        ExcelBook = ExcelApp.Workbooks.Add
        mySheet = CType(ExcelBook.Worksheets.Item("sheet1"), Excel.Worksheet)

        I = 0 : J = 0

        J = 1
        I = I + 1
        ExcelApp.Cells(I, J) = "党员"

        I = I + 1
        ExcelApp.Cells(I, J) = "党员比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "团员"

        I = I + 1
        ExcelApp.Cells(I, J) = "团员比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "民主党派"

        I = I + 1
        ExcelApp.Cells(I, J) = "民主党派比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "其他"

        I = I + 1
        ExcelApp.Cells(I, J) = "其他比例"

        I = I + 1
        ExcelApp.Cells(I, J) = "员工总数"

        ' With 12, 30, 1 and 7, K is 50 and the first share written is FormatPercent(0.24).
        K = iCommunistMember + iLeagueMember + iDemocrat + iOther
        I = 0 : J = 2
        I = I + 1
        ExcelApp.Cells(I, J) = iCommunistMember

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iCommunistMember / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iLeagueMember

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iLeagueMember / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iDemocrat

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iDemocrat / K)

        I = I + 1
        ExcelApp.Cells(I, J) = iOther

        I = I + 1
        ExcelApp.Cells(I, J) = FormatPercent(iOther / K)

        I = I + 1
        ExcelApp.Cells(I, J) = K

        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "提示")

        With mySheet
            .Range(.Cells(1, 1), .Cells(I, J)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(I, J)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ExcelApp.Visible = True
        ExcelApp = Nothing
    End Sub
    ''' <summary>
    ''' Builds the table from the department arrays filled by DrawDepartmentPie: two rows per
    ''' department, then a final total row.
    ''' </summary>
    Private Sub ExportDepartmentStat()
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer

        Dim ExcelApp As Excel.Application
        ExcelApp = New Excel.ApplicationClass
        Dim ExcelBook As Excel.Workbook
        Dim mySheet As Excel.Worksheet

        On Error Resume Next
        ExcelBook = ExcelApp.Workbooks.Add
        mySheet = CType(ExcelBook.Worksheets.Item("sheet1"), Excel.Worksheet)

        I = 0 : J = 0
        J = 1
        ' With 3 departments the labels take rows 1 to 6 and the total label lands in row 7. The
        ' value pass below must produce the same 7 rows.
        For K = 0 To iDepartmentNumber - 1
            I = I + 1
            ExcelApp.Cells(I, J) = strDepartmentName(K)
            I = I + 1
            ExcelApp.Cells(I, J) = strDepartmentName(K) & "比例"
        Next
        I = I + 1
        ExcelApp.Cells(I, J) = "员工总数"

        I = 0 : J = 2
        ' Row order matches the label pass: count, then share, for each K.
        For K = 0 To iDepartmentNumber - 1
            I = I + 1
            ExcelApp.Cells(I, J) = iDepartmentManNumber(K)

            I = I + 1
            ExcelApp.Cells(I, J) = FormatPercent(iDepartmentManNumber(K) / iAllDepartmentEmployee)
        Next
        I = I + 1
        ' The total is the sum kept by DrawDepartmentPie, so it covers only employees matched to a
        ' listed department.
        ExcelApp.Cells(I, J) = iAllDepartmentEmployee

        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "提示")

        With mySheet
            .Range(.Cells(1, 1), .Cells(I, J)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(I, J)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ExcelApp.Visible = True
        ExcelApp = Nothing
    End Sub
    ''' <summary>
    ''' Same as ExportDepartmentStat for positions. The loop runs to iPositionNumber - 1, so the '无'
    ''' category gets its own pair of rows just before the total.
    ''' </summary>
    Private Sub ExportPositionStat()
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer

        Dim ExcelApp As Excel.Application
        ExcelApp = New Excel.ApplicationClass
        Dim ExcelBook As Excel.Workbook
        Dim mySheet As Excel.Worksheet

        On Error Resume Next
        ExcelBook = ExcelApp.Workbooks.Add
        mySheet = CType(ExcelBook.Worksheets.Item("sheet1"), Excel.Worksheet)

        I = 0 : J = 0
        J = 1
        For K = 0 To iPositionNumber - 1
            I = I + 1
            ExcelApp.Cells(I, J) = strPositionName(K)
            I = I + 1
            ExcelApp.Cells(I, J) = strPositionName(K) & "比例"
        Next
        I = I + 1
        ExcelApp.Cells(I, J) = "员工总数"

        I = 0 : J = 2
        For K = 0 To iPositionNumber - 1
            I = I + 1
            ExcelApp.Cells(I, J) = iPositionManNumber(K)

            I = I + 1
            ExcelApp.Cells(I, J) = FormatPercent(iPositionManNumber(K) / iAllPositionEmployee)
        Next
        I = I + 1
        ExcelApp.Cells(I, J) = iAllPositionEmployee

        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "提示")

        With mySheet
            .Range(.Cells(1, 1), .Cells(I, J)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(I, J)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ExcelApp.Visible = True
        ExcelApp = Nothing
    End Sub
    ''' <summary>
    ''' Same as ExportPositionStat for titles, including the extra '无' category.
    ''' </summary>
    Private Sub ExportTitleStat()
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer

        Dim ExcelApp As Excel.Application
        ExcelApp = New Excel.ApplicationClass
        Dim ExcelBook As Excel.Workbook
        Dim mySheet As Excel.Worksheet

        On Error Resume Next
        ExcelBook = ExcelApp.Workbooks.Add
        mySheet = CType(ExcelBook.Worksheets.Item("sheet1"), Excel.Worksheet)

        I = 0 : J = 0
        J = 1
        For K = 0 To iTitleNumber - 1
            I = I + 1
            ExcelApp.Cells(I, J) = strTitleName(K)
            I = I + 1
            ExcelApp.Cells(I, J) = strTitleName(K) & "比例"
        Next
        I = I + 1
        ExcelApp.Cells(I, J) = "员工总数"

        I = 0 : J = 2
        For K = 0 To iTitleNumber - 1
            I = I + 1
            ExcelApp.Cells(I, J) = iTitleManNumber(K)

            I = I + 1
            ExcelApp.Cells(I, J) = FormatPercent(iTitleManNumber(K) / iAllTitleEmployee)
        Next
        I = I + 1
        ExcelApp.Cells(I, J) = iAllTitleEmployee

        ' Reached with J = 2 and I = 2 * iTitleNumber + 1, the extent the formatting range below
        ' relies on.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        MsgBox("数据已成功导出到Excel文件", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "提示")

        With mySheet
            .Range(.Cells(1, 1), .Cells(I, J)).Font.Name = "黑体"
            .Range(.Cells(1, 1), .Cells(I, J)).Borders.LineStyle = 1
            .Cells.Select()
            .Rows.AutoFit()
            .Columns.AutoFit()
        End With
        ExcelApp.Visible = True
        ExcelApp = Nothing
    End Sub
End Class
