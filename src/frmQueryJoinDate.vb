' Lists employed staff who joined within a picked date range. The query button writes the SQL into
' the shared strDataGridQuery, has formMain refill its grid from it, then closes. Escape or the
' exit button close without querying.
Partial Public Class frmQueryJoinDate

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmQueryJoinDate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        ' Any failing step is skipped, so the form still closes.
        On Error Resume Next
        ' .Date drops the time of day, so BETWEEN includes both end days.
        strDataGridQuery = "select KeyIndex,eNumber as 员工编号,pName as 姓名,EnglishName as 英文名,Sex as 性别,FirstBachelor as 学历,Department as 部门,thePosition as 职位,theTitle as 职称,ComeDate as 入职日期,Birthday as 生日,MobilePhone as 手机号码 from Employee where Status='在职' and ComeDate between #" & DatePickerStart.Value.Date & "# and #" & DatePickerEnd.Value.Date & "# ORDER BY eNumber"
        '再次执行指定的查询,填充题列表
        formMain.FillMainDataGrid()

        Me.Close()
    End Sub

    Private Sub frmQueryJoinDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
