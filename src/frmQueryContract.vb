''' <summary>
''' Lets the user pick a contract date filter with radio buttons, then builds a SQL query over
''' active employees and hands it to the main form. Each radio handler either presets or unlocks the
''' two date pickers, and sets the group box caption to say whether the dates are contract start or
''' end dates. On load the next-month option is checked, which runs its handler and fills the
''' pickers. The query button writes the SQL into strDataGridQuery, calls formMain.FillMainDataGrid
''' and disposes the form, so the string is set before that call.
''' </summary>
Public Class frmQueryContract

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    '******************************************************************************
    ' 过程名     ：btnExit_Click()
    ' 功能      ：放弃查询
    ' 输入参数  ：sender,e
    '******************************************************************************
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Disposing closes the form without assigning strDataGridQuery, so the main grid is not
        ' refreshed from here.
        Me.Dispose()
    End Sub

    '******************************************************************************
    ' 过程名     ：frmQueryContract_KeyUp()
    ' 功能      ：按Esc键退出窗口
    ' 输入参数  ：sender,e
    '******************************************************************************
    Private Sub frmQueryContract_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' KeyPreview is True, so the form sees the key even when a child control has focus.
        Select Case e.KeyCode
            ' Escape does the same as the exit button; every other key is ignored.
            Case Keys.Escape
                Me.Dispose()
        End Select
    End Sub

    '******************************************************************************
    ' 过程名     ：frmQueryContract_Load()
    ' 功能      ：Load事件
    ' 输入参数  ：sender,e
    '******************************************************************************
    Private Sub frmQueryContract_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked raises RadioNextMonth_CheckedChanged, so the pickers already hold next
        ' month's first and last day when the form appears.
        RadioNextMonth.Checked = True
    End Sub

    '******************************************************************************
    ' 过程名     ：RadioToday_CheckedChanged()
    ' 功能      ：控件状态改变
    ' 输入参数  ：sender,e
    '******************************************************************************
    Private Sub RadioToday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioToday.CheckedChanged
        ' Like the other radio handlers, this runs when the button loses its check as well as when
        ' it gains it, since Checked is not tested.
        Me.DatePickerStart.Value = Now.Date
        Me.DatePickerEnd.Value = Now.Date
        ' The pickers are locked for preset options so the dates the query reads are the ones the
        ' option set.
        Me.DatePickerStart.Enabled = False
        Me.DatePickerEnd.Enabled = False
        GroupBoxDate.Text = "合同终止日期"
    End Sub

    '******************************************************************************
    ' 过程名     ：RadioThisMonth_CheckedChanged()
    ' 功能      ：控件状态改变
    ' 输入参数  ：sender,e
    '******************************************************************************
    Private Sub RadioThisMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioThisMonth.CheckedChanged
        ' Each date is built from a year-month-day string, and DaysInMonth supplies the last day;
        ' for month 2 of a leap year it returns 29, so the range ends on day 29.
        DatePickerStart.Value = CDate(CStr(Now.Date.Year) + "-" + CStr(Now.Date.Month) + "-" + "1")
        DatePickerEnd.Value = CDate(CStr(Now.Date.Year) + "-" + CStr(Now.Date.Month) + "-" + CStr(System.DateTime.DaysInMonth(Now.Year, Now.Month)))
        DatePickerStart.Enabled = False
        DatePickerEnd.Enabled = False
        GroupBoxDate.Text = "合同终止日期"
    End Sub

    '******************************************************************************
    ' 过程名     ：RadioNextMonth_CheckedChanged()
    ' 功能      ：控件状态改变
    ' 输入参数  ：sender,e
    '******************************************************************************
    Private Sub RadioNextMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioNextMonth.CheckedChanged
        ' In December Month + 1 would be 13, so the range rolls over to January 1 through January
        ' 31 of the following year.
        If Now.Month = 12 Then
            DatePickerStart.Value = CDate(CStr(Now.Year + 1) + "-" + "1" + "-" + "1")
            DatePickerEnd.Value = CDate(CStr(Now.Year + 1) + "-" + "1" + "-" + CStr(System.DateTime.DaysInMonth(Now.Year + 1, 1)))
        Else
            DatePickerStart.Value = CDate(CStr(Now.Year) + "-" + CStr(Now.Month + 1) + "-" + "1")
            DatePickerEnd.Value = CDate(CStr(Now.Year) + "-" + CStr(Now.Month + 1) + "-" + CStr(System.DateTime.DaysInMonth(Now.Year, Now.Month + 1)))
        End If
        DatePickerStart.Enabled = False
        DatePickerEnd.Enabled = False
        GroupBoxDate.Text = "合同终止日期"
    End Sub

    '******************************************************************************
    ' 过程名     ：RadioContractStartDate_CheckedChanged()
    ' 功能      ：控件状态改变
    ' 输入参数  ：sender,e
    '******************************************************************************
    Private Sub RadioContractStartDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioContractStartDate.CheckedChanged
        ' Only the caption and the locks change here; the pickers keep whatever dates the last
        ' preset left in them until the user edits them.
        GroupBoxDate.Text = "合同开始日期"
        DatePickerStart.Enabled = True
        DatePickerEnd.Enabled = True
    End Sub

    '******************************************************************************
    ' 过程名     ：RadioContractEndDate_CheckedChanged()
    ' 功能      ：控件状态改变
    ' 输入参数  ：sender,e
    '******************************************************************************
    Private Sub RadioContractEndDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioContractEndDate.CheckedChanged
        GroupBoxDate.Text = "合同终止日期"
        DatePickerStart.Enabled = True
        DatePickerEnd.Enabled = True
    End Sub

    '******************************************************************************
    ' 过程名     ：btnQuery_Click()
    ' 功能      ：确定查询
    ' 输入参数  ：sender,e
    '******************************************************************************
    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        ' Any runtime error moves on to the next statement, so the grid refresh and Dispose still
        ' run.
        On Error Resume Next
        Dim sqlstring As String
        sqlstring = "select KeyIndex,eNumber as 员工编号,pName as 姓名,EnglishName as 英文名,Sex as 性别,FirstBachelor as 学历,Department as 部门,thePosition as 职位,theTitle as 职称,ComeDate as 入职日期,Birthday as 生日,MobilePhone as 手机号码"
        If RadioToday.Checked = True Then
            ' The today option matches ContractEndDate exactly against the start picker, which the
            ' today handler set to the current date.
            strDataGridQuery = sqlstring + " from Employee where Status='在职' and ContractEndDate=#" & DatePickerStart.Value & "# ORDER BY eNumber"
        ElseIf RadioThisMonth.Checked = True Then
            ' The this-month and next-month options build the same filter on the year and month of
            ' ContractEndDate; only the start picker's value differs between them.
            strDataGridQuery = sqlstring + " from Employee where Status='在职' and (DatePart('yyyy',ContractEndDate)='" & CStr(DatePickerStart.Value.Year) & "') and (DatePart('m',ContractEndDate)='" & CStr(DatePickerStart.Value.Month) & "') ORDER BY eNumber"
        ElseIf RadioNextMonth.Checked = True Then
            strDataGridQuery = sqlstring + " from Employee where Status='在职' and (DatePart('yyyy',ContractEndDate)='" & CStr(DatePickerStart.Value.Year) & "') and (DatePart('m',ContractEndDate)='" & CStr(DatePickerStart.Value.Month) & "') ORDER BY eNumber"
        ElseIf RadioContractStartDate.Checked = True Then
            ' Between is inclusive, so contracts starting on either picker date are returned; the
            ' picker values are written between # marks as date literals.
            strDataGridQuery = sqlstring + " from Employee where Status='在职' and ContractStartDate between #" & DatePickerStart.Value & "# and #" & DatePickerEnd.Value & "# ORDER BY eNumber"
        ElseIf RadioContractEndDate.Checked = True Then
            strDataGridQuery = sqlstring + " from Employee where Status='在职' and ContractEndDate between #" & DatePickerStart.Value & "# and #" & DatePickerEnd.Value & "# ORDER BY eNumber"
        End If
        ' If no option is checked, strDataGridQuery keeps whatever value it held before this
        ' click.
        formMain.FillMainDataGrid()
        Me.Dispose()
    End Sub


End Class
