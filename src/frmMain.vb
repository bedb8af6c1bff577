''' <summary>
''' 主窗口：左边是部门树，右边是在职员工列表；菜单是进入各项功能的入口。
''' modMain 在登录前就创建它，所以构造时不访问数据库。
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    '主列表的查询字段，与各查询窗体所用的一致
    Private Const strEmployeeQuery As String = "select KeyIndex,eNumber as 员工编号,pName as 姓名,EnglishName as 英文名,Sex as 性别,FirstBachelor as 学历,Department as 部门,thePosition as 职位,theTitle as 职称,ComeDate as 入职日期,Birthday as 生日,MobilePhone as 手机号码 from Employee where Status='在职'"
    '按部门筛选的查询，部门名称作为参数传入
    Private Const strDepartmentQuery As String = strEmployeeQuery & " and Department=? ORDER BY eNumber"
    ''' <summary>
    ''' This is the department chosen in the tree. FillMainDataGrid binds it as the query parameter,
    ''' but only while strDataGridQuery is strDepartmentQuery.
    ''' </summary>
    Private strDepartment As String

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Idle handler runs each time the message queue empties, so the window check below is
        ' repeated continually while the program is idle.
        AddHandler Application.Idle, AddressOf EnableFormsAfterDialog
        AddTreeViewNode()
        ' strDataGridQuery is not declared in this class. FillMainDataGrid builds the grid from
        ' it, so it must be set before each fill.
        strDataGridQuery = strEmployeeQuery & " ORDER BY eNumber"
        FillMainDataGrid()
    End Sub

    ' Mono, unlike .NET, leaves the other windows disabled when a modal dialog disposes itself, as
    ' the record dialogs do; once no modal dialog is shown over this (modal) window they are
    ' enabled again.
    Private Sub EnableFormsAfterDialog(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As Form
        For Each f In Application.OpenForms
            ' While any other visible, undisposed modal form is open, the method leaves without
            ' enabling anything, so that dialog keeps the other windows blocked.
            If f IsNot Me And f.Modal And f.Visible And Not f.IsDisposed Then Exit Sub
        Next
        For Each f In Application.OpenForms
            ' Otherwise every disabled open form is enabled again, this one included.
            If Not f.Enabled Then f.Enabled = True
        Next
    End Sub

    '建立部门树：根节点为全部员工，每个部门一个子节点
    Public Sub AddTreeViewNode()
        ' Errors here are not raised to the caller, so a failing department query shows no message
        ' and the tree may keep only what was added before it failed.
        On Error Resume Next
        Dim cmd As IDbCommand
        Dim dtr As IDataReader
        Dim rootNode As TreeNode
        ' Clearing first means a repeated call rebuilds the tree instead of adding a second set of
        ' nodes.
        TreeViewDepartment.Nodes.Clear()
        rootNode = TreeViewDepartment.Nodes.Add("全部员工")
        cmd = CreateCommand("select * from Department")
        dtr = cmd.ExecuteReader()
        While dtr.Read()
            ' The node text is the department name, which AfterSelect later passes on as the query
            ' parameter.
            rootNode.Nodes.Add(dtr("DepartmentName"))
        End While
        dtr.Close()
        rootNode.Expand()
    End Sub

    Private Sub TreeViewDepartment_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewDepartment.AfterSelect
        ' Only the root node has no parent. Selecting it lists everyone, while any child node
        ' filters by its own text.
        If e.Node.Parent Is Nothing Then
            strDataGridQuery = strEmployeeQuery & " ORDER BY eNumber"
        Else
            strDepartment = e.Node.Text
            strDataGridQuery = strDepartmentQuery
        End If
        FillMainDataGrid()
    End Sub

    '按 strDataGridQuery 填充员工列表，并重建 currentList
    Public Sub FillMainDataGrid()
        ' A failing fill is not reported, so the grid and currentList can be left as they were
        ' before the call.
        On Error Resume Next
        Dim adapter As IDbDataAdapter
        Dim ds As New DataSet("dsEmployee")
        Dim TableStyle As New DataGridTableStyle
        Dim i As Integer

        adapter = CreateAdapter(strDataGridQuery)
        ' The department query is recognised by comparing the query text itself. The other queries
        ' have no ? placeholder, so they get no parameter.
        If strDataGridQuery = strDepartmentQuery Then AddParameter(adapter.SelectCommand, strDepartment)
        adapter.Fill(ds)

        ' Fill names the first table it creates "Table". The style's MappingName and the
        ' Tables("Table") lookups below depend on that name.
        TableStyle.MappingName = "Table"
        UnselectGridRows(DataGridEmployee)
        DataGridEmployee.TableStyles.Clear()
        ' A table style added with no column styles gets them generated when the source is bound,
        ' which is why GridColumnStyles(0) exists on the following line.
        DataGridEmployee.TableStyles.Add(TableStyle)
        DataGridEmployee.DataSource = ds.Tables("Table")
        ' 第 0 列是 KeyIndex，宽度为 0 即隐藏
        DataGridEmployee.TableStyles(0).GridColumnStyles(0).Width = 0

        ' currentList mirrors the grid row by row: entry i is the KeyIndex of grid row i.
        ' ShowEmployee and the delete handler rely on this to map a row to a key. With no rows the
        ' count is 0, ReDim gives an empty array with upper bound -1, and the loop does not run.
        currentList.Count = ds.Tables("Table").Rows.Count
        ReDim currentList.iEmployeeKeyIndex(currentList.Count - 1)
        For i = 0 To currentList.Count - 1
            currentList.iEmployeeKeyIndex(i) = ds.Tables("Table").Rows(i)("KeyIndex")
        Next
        ' CurrentIndex is clamped into 0 to Count-1. For example, index 7 after a refill to 5 rows
        ' becomes 4. With 0 rows the next line sets it to 0 even though no row exists.
        If currentList.CurrentIndex > currentList.Count - 1 Then currentList.CurrentIndex = currentList.Count - 1
        If currentList.CurrentIndex < 0 Then currentList.CurrentIndex = 0
    End Sub

    '打开员工窗体；浏览和修改时先读入所选行的员工
    Private Sub ShowEmployee(ByVal status As AddUpdateBrowseEmployee)
        ' Adding needs no selected row; browsing and updating do.
        If status <> AddUpdateBrowseEmployee.AddEmployee Then
            ' Checking the upper bound against currentList.Count keeps the index inside
            ' iEmployeeKeyIndex.
            If DataGridEmployee.CurrentRowIndex < 0 Or DataGridEmployee.CurrentRowIndex >= currentList.Count Then
                MsgBox("请先选中员工!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If
            currentList.CurrentIndex = DataGridEmployee.CurrentRowIndex
            ' GetEmployee receives the employee's KeyIndex, not the grid position.
            GetEmployee(currentList.iEmployeeKeyIndex(currentList.CurrentIndex))
        End If
        EmployeeFormStatus = status
        ' 员工窗体已打开时先关闭，新窗体在 Load 中按所选模式显示所选员工
        formEmployee.Dispose()
        ' Because the global form was just disposed, ShowGlobalForm builds a new instance, so that
        ' form's Load runs afresh each time.
        ShowGlobalForm(formEmployee)
    End Sub

    '显示一个全局窗体，已被释放时重新创建
    Private Sub ShowGlobalForm(Of T As {Form, New})(ByRef f As T)
        ' f is ByRef, so the caller's global variable itself is replaced. A form that is Nothing
        ' or already disposed is swapped for a new one, and a live one is reused.
        If f Is Nothing OrElse f.IsDisposed Then f = New T
        f.Show()
        ' Show opens the form modelessly, and Activate brings an instance that was already open to
        ' the front.
        f.Activate()
    End Sub

    Private Sub DataGridEmployee_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridEmployee.MouseDown
        Dim dgtHitTest As DataGrid.HitTestInfo
        dgtHitTest = DataGridEmployee.HitTest(e.X, e.Y)
        ' 点击某行即浏览该员工，与各记录列表相同
        If dgtHitTest.Type = DataGrid.HitTestType.Cell Then
            ' The current row is set first so that ShowEmployee reads the row that was clicked.
            DataGridEmployee.CurrentRowIndex = dgtHitTest.Row
            ShowEmployee(AddUpdateBrowseEmployee.BrowseEmployee)
        End If
    End Sub

    Private Sub mnuEmployeeAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmployeeAdd.Click
        ShowEmployee(AddUpdateBrowseEmployee.AddEmployee)
    End Sub

    Private Sub mnuEmployeeBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmployeeBrowse.Click
        ShowEmployee(AddUpdateBrowseEmployee.BrowseEmployee)
    End Sub

    Private Sub mnuEmployeeUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmployeeUpdate.Click
        ShowEmployee(AddUpdateBrowseEmployee.UpdateEmployee)
    End Sub

    Private Sub mnuEmployeeDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmployeeDelete.Click
        Dim iRow As Integer = DataGridEmployee.CurrentRowIndex
        ' This is the same bounds check as in ShowEmployee, so iEmployeeKeyIndex(iRow) below stays
        ' in range.
        If iRow < 0 Or iRow >= currentList.Count Then
            MsgBox("请先选中要删除的员工!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        ' Column 2 is 姓名 in strEmployeeQuery (column 0 is KeyIndex and column 1 is 员工编号), so the
        ' prompt names the employee.
        If MsgBox("确定要删除员工 " & DataGridEmployee.Item(iRow, 2) & " 吗?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "提示") = MsgBoxResult.Yes Then
            DeleteEmployee(currentList.iEmployeeKeyIndex(iRow))
            ' The grid is refilled from the database so that both the grid and currentList drop
            ' the deleted row.
            FillMainDataGrid()
        End If
    End Sub

    Private Sub mnuExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportExcel.Click
        ShowGlobalForm(formEmployeeExportExcel)
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Shown modally, the window also ends by its dialog result: once a dialog shown in it has
        ' disposed itself, Mono no longer closes it otherwise.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub mnuRewardsPunishment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRewardsPunishment.Click
        ' The list windows are the global instances, shown modelessly and reused while they remain
        ' open.
        ShowGlobalForm(formRewardsPunishmentList)
    End Sub

    Private Sub mnuTraining_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraining.Click
        ShowGlobalForm(formTrainingList)
    End Sub

    Private Sub mnuDemission_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDemission.Click
        ShowGlobalForm(formDemissionList)
    End Sub

    Private Sub mnuTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTransfer.Click
        ShowGlobalForm(formEmployeeTransferList)
    End Sub

    Private Sub mnuQueryBirthday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQueryBirthday.Click
        ' Query windows are created fresh on each click and shown modally, so each one starts
        ' empty and blocks the main window.
        Dim f As New frmQueryBirthday
        f.ShowDialog()
    End Sub

    Private Sub mnuQueryContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQueryContract.Click
        Dim f As New frmQueryContract
        f.ShowDialog()
    End Sub

    Private Sub mnuQueryJoinDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQueryJoinDate.Click
        Dim f As New frmQueryJoinDate
        f.ShowDialog()
    End Sub

    '按 eStatClass 打开统计图
    Private Sub ShowStatChart(ByVal statClass As StatClass)
        ' frmStatChart receives no argument, so the chosen statistic reaches it only through
        ' eStatClass, which must be set before the form is created.
        eStatClass = statClass
        Dim f As New frmStatChart
        ' Each chart is its own modeless window, so several charts can be open at once.
        f.Show()
    End Sub

    Private Sub mnuStatSex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatSex.Click
        ShowStatChart(StatClass.Sex)
    End Sub

    Private Sub mnuStatMarried_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatMarried.Click
        ShowStatChart(StatClass.Married)
    End Sub

    Private Sub mnuStatBachelor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatBachelor.Click
        ShowStatChart(StatClass.Bachelor)
    End Sub

    Private Sub mnuStatPolitical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatPolitical.Click
        ShowStatChart(StatClass.Political)
    End Sub

    Private Sub mnuStatDepartment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatDepartment.Click
        ShowStatChart(StatClass.Department)
    End Sub

    Private Sub mnuStatPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatPosition.Click
        ShowStatChart(StatClass.Position)
    End Sub

    Private Sub mnuStatTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatTitle.Click
        ShowStatChart(StatClass.Title)
    End Sub

    Private Sub mnuStatAge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatAge.Click
        ' The age and join-years statistics use forms of their own instead of ShowStatChart.
        Dim f As New frmAgeStat
        f.Show()
    End Sub

    Private Sub mnuStatJoinYears_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatJoinYears.Click
        Dim f As New frmJoinYears
        f.Show()
    End Sub

    Private Sub mnuDepartment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDepartment.Click
        Dim f As New frmDepartment
        f.ShowDialog()
    End Sub

    Private Sub mnuPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPosition.Click
        Dim f As New frmPosition
        f.ShowDialog()
    End Sub

    Private Sub mnuTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTitle.Click
        Dim f As New frmTitle
        f.ShowDialog()
    End Sub

    Private Sub mnuUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUser.Click
        ShowGlobalForm(formUser)
    End Sub

    Private Sub mnuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegister.Click
        ' This is the same global register form that frmLogin shows modally when the trial runs
        ' out.
        ShowGlobalForm(formSoftwareRegister)
    End Sub

End Class
