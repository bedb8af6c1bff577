''' <summary>
''' Lets the user pick a birthday date range for active employees and turns it into a query on the
''' main window's grid. The radio buttons fill the start and end date boxes. The query button builds
''' the SQL into the shared strDataGridQuery string, closes this window and asks the main form to
''' refill its grid.
''' </summary>
Public Class frmQueryBirthday

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

#End Region

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmQueryBirthday_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Escape Then Me.Close()
    End Sub

    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        On Error Resume Next
        ' The month comes from the start date only, and the day bounds come from both dates; for
        ' example, 2024-3-1 to 2024-3-31 gives month 3 and days 1 to 31.
        strDataGridQuery = "select KeyIndex,eNumber as 员工编号,pName as 姓名,EnglishName as 英文名,Sex as 性别,FirstBachelor as 学历,Department as 部门,thePosition as 职位,theTitle as 职称,ComeDate as 入职日期,Birthday as 生日,MobilePhone as 手机号码 from Employee where Status='在职' and (DatePart('m',Birthday)='" & CDate(txtStartDate.Text).Month & "' And (DatePart('d',Birthday) between '" & CDate(txtStartDate.Text).Day & "' and '" & CDate(txtEndDate.Text).Day & "')) ORDER BY eNumber"
        ' A date that cannot be read is said, and the window stays for it to be put right.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Exit Sub
        ' The query string is set before the main form is asked to refill its grid.
        Me.Close()
        formMain.FillMainDataGrid()
    End Sub

    Private Sub RadioToday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioToday.CheckedChanged
        txtStartDate.Text = Now.Date
        txtEndDate.Text = Now.Date
    End Sub

    Private Sub RadioThisMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioThisMonth.CheckedChanged
        txtStartDate.Text = Now.Year & "-" & Now().Month & "-" & "1"
        ' The end day is the month's real length; for example, February 2024 gives 29.
        txtEndDate.Text = Now.Year & "-" & Now().Month & "-" & Date.DaysInMonth(Now.Year, Now.Month)
    End Sub

    Private Sub RadioNextMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioNextMonth.CheckedChanged
        On Error Resume Next
        ' December wraps to January of the next year, because month 13 would make DaysInMonth
        ' throw.
        If Now.Month = 12 Then
            txtStartDate.Text = Now.Year + 1 & "-" & "1" & "-" & "1"
            txtEndDate.Text = Now.Year + 1 & "-" & "1" & "-" & Date.DaysInMonth(Now.Year + 1, 1)
        Else
            txtStartDate.Text = Now.Year & "-" & (Now.Month + 1) & "-" & "1"
            txtEndDate.Text = Now.Year & "-" & (Now.Month + 1) & "-" & Date.DaysInMonth(Now.Year, Now.Month + 1)
        End If
    End Sub

    Private Sub frmQueryBirthday_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking this box raises its CheckedChanged event, so both boxes start with today's
        ' date.
        RadioToday.Checked = True
    End Sub

End Class
