<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuEmployee As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmployeeAdd As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmployeeBrowse As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmployeeUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmployeeDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSeparator1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExportExcel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSeparator2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRewardsPunishment As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTraining As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDemission As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTransfer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuery As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQueryBirthday As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQueryContract As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQueryJoinDate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStat As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatSex As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatMarried As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatBachelor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatPolitical As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatDepartment As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatPosition As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatTitle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSeparator3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatAge As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatJoinYears As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSystem As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDepartment As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPosition As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTitle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSeparator4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUser As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRegister As System.Windows.Forms.MenuItem
    Friend WithEvents TreeViewDepartment As System.Windows.Forms.TreeView
    Friend WithEvents Splitter As System.Windows.Forms.Splitter
    Friend WithEvents DataGridEmployee As System.Windows.Forms.DataGrid

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuEmployee = New System.Windows.Forms.MenuItem()
        Me.mnuEmployeeAdd = New System.Windows.Forms.MenuItem()
        Me.mnuEmployeeBrowse = New System.Windows.Forms.MenuItem()
        Me.mnuEmployeeUpdate = New System.Windows.Forms.MenuItem()
        Me.mnuEmployeeDelete = New System.Windows.Forms.MenuItem()
        Me.mnuSeparator1 = New System.Windows.Forms.MenuItem()
        Me.mnuExportExcel = New System.Windows.Forms.MenuItem()
        Me.mnuSeparator2 = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.mnuRecord = New System.Windows.Forms.MenuItem()
        Me.mnuRewardsPunishment = New System.Windows.Forms.MenuItem()
        Me.mnuTraining = New System.Windows.Forms.MenuItem()
        Me.mnuDemission = New System.Windows.Forms.MenuItem()
        Me.mnuTransfer = New System.Windows.Forms.MenuItem()
        Me.mnuQuery = New System.Windows.Forms.MenuItem()
        Me.mnuQueryBirthday = New System.Windows.Forms.MenuItem()
        Me.mnuQueryContract = New System.Windows.Forms.MenuItem()
        Me.mnuQueryJoinDate = New System.Windows.Forms.MenuItem()
        Me.mnuStat = New System.Windows.Forms.MenuItem()
        Me.mnuStatSex = New System.Windows.Forms.MenuItem()
        Me.mnuStatMarried = New System.Windows.Forms.MenuItem()
        Me.mnuStatBachelor = New System.Windows.Forms.MenuItem()
        Me.mnuStatPolitical = New System.Windows.Forms.MenuItem()
        Me.mnuStatDepartment = New System.Windows.Forms.MenuItem()
        Me.mnuStatPosition = New System.Windows.Forms.MenuItem()
        Me.mnuStatTitle = New System.Windows.Forms.MenuItem()
        Me.mnuSeparator3 = New System.Windows.Forms.MenuItem()
        Me.mnuStatAge = New System.Windows.Forms.MenuItem()
        Me.mnuStatJoinYears = New System.Windows.Forms.MenuItem()
        Me.mnuSystem = New System.Windows.Forms.MenuItem()
        Me.mnuDepartment = New System.Windows.Forms.MenuItem()
        Me.mnuPosition = New System.Windows.Forms.MenuItem()
        Me.mnuTitle = New System.Windows.Forms.MenuItem()
        Me.mnuSeparator4 = New System.Windows.Forms.MenuItem()
        Me.mnuUser = New System.Windows.Forms.MenuItem()
        Me.mnuRegister = New System.Windows.Forms.MenuItem()
        Me.TreeViewDepartment = New System.Windows.Forms.TreeView()
        Me.Splitter = New System.Windows.Forms.Splitter()
        Me.DataGridEmployee = New System.Windows.Forms.DataGrid()
        CType(Me.DataGridEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEmployee, Me.mnuRecord, Me.mnuQuery, Me.mnuStat, Me.mnuSystem})
        '
        'mnuEmployee
        '
        Me.mnuEmployee.Index = 0
        Me.mnuEmployee.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEmployeeAdd, Me.mnuEmployeeBrowse, Me.mnuEmployeeUpdate, Me.mnuEmployeeDelete, Me.mnuSeparator1, Me.mnuExportExcel, Me.mnuSeparator2, Me.mnuExit})
        Me.mnuEmployee.Text = "员工管理(&E)"
        '
        'mnuEmployeeAdd
        '
        Me.mnuEmployeeAdd.Index = 0
        Me.mnuEmployeeAdd.Text = "新增员工"
        '
        'mnuEmployeeBrowse
        '
        Me.mnuEmployeeBrowse.Index = 1
        Me.mnuEmployeeBrowse.Text = "浏览员工"
        '
        'mnuEmployeeUpdate
        '
        Me.mnuEmployeeUpdate.Index = 2
        Me.mnuEmployeeUpdate.Text = "修改员工"
        '
        'mnuEmployeeDelete
        '
        Me.mnuEmployeeDelete.Index = 3
        Me.mnuEmployeeDelete.Text = "删除员工"
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Index = 4
        Me.mnuSeparator1.Text = "-"
        '
        'mnuExportExcel
        '
        Me.mnuExportExcel.Index = 5
        Me.mnuExportExcel.Text = "导出到Excel"
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Index = 6
        Me.mnuSeparator2.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 7
        Me.mnuExit.Text = "退出"
        '
        'mnuRecord
        '
        Me.mnuRecord.Index = 1
        Me.mnuRecord.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRewardsPunishment, Me.mnuTraining, Me.mnuDemission, Me.mnuTransfer})
        Me.mnuRecord.Text = "人事记录(&R)"
        '
        'mnuRewardsPunishment
        '
        Me.mnuRewardsPunishment.Index = 0
        Me.mnuRewardsPunishment.Text = "奖惩记录"
        '
        'mnuTraining
        '
        Me.mnuTraining.Index = 1
        Me.mnuTraining.Text = "培训记录"
        '
        'mnuDemission
        '
        Me.mnuDemission.Index = 2
        Me.mnuDemission.Text = "离职记录"
        '
        'mnuTransfer
        '
        Me.mnuTransfer.Index = 3
        Me.mnuTransfer.Text = "调动记录"
        '
        'mnuQuery
        '
        Me.mnuQuery.Index = 2
        Me.mnuQuery.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuQueryBirthday, Me.mnuQueryContract, Me.mnuQueryJoinDate})
        Me.mnuQuery.Text = "查询(&Q)"
        '
        'mnuQueryBirthday
        '
        Me.mnuQueryBirthday.Index = 0
        Me.mnuQueryBirthday.Text = "生日查询"
        '
        'mnuQueryContract
        '
        Me.mnuQueryContract.Index = 1
        Me.mnuQueryContract.Text = "合同查询"
        '
        'mnuQueryJoinDate
        '
        Me.mnuQueryJoinDate.Index = 2
        Me.mnuQueryJoinDate.Text = "入职日期查询"
        '
        'mnuStat
        '
        Me.mnuStat.Index = 3
        Me.mnuStat.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuStatSex, Me.mnuStatMarried, Me.mnuStatBachelor, Me.mnuStatPolitical, Me.mnuStatDepartment, Me.mnuStatPosition, Me.mnuStatTitle, Me.mnuSeparator3, Me.mnuStatAge, Me.mnuStatJoinYears})
        Me.mnuStat.Text = "统计(&S)"
        '
        'mnuStatSex
        '
        Me.mnuStatSex.Index = 0
        Me.mnuStatSex.Text = "性别统计"
        '
        'mnuStatMarried
        '
        Me.mnuStatMarried.Index = 1
        Me.mnuStatMarried.Text = "婚姻状况统计"
        '
        'mnuStatBachelor
        '
        Me.mnuStatBachelor.Index = 2
        Me.mnuStatBachelor.Text = "学历统计"
        '
        'mnuStatPolitical
        '
        Me.mnuStatPolitical.Index = 3
        Me.mnuStatPolitical.Text = "政治面貌统计"
        '
        'mnuStatDepartment
        '
        Me.mnuStatDepartment.Index = 4
        Me.mnuStatDepartment.Text = "部门统计"
        '
        'mnuStatPosition
        '
        Me.mnuStatPosition.Index = 5
        Me.mnuStatPosition.Text = "职位统计"
        '
        'mnuStatTitle
        '
        Me.mnuStatTitle.Index = 6
        Me.mnuStatTitle.Text = "职称统计"
        '
        'mnuSeparator3
        '
        Me.mnuSeparator3.Index = 7
        Me.mnuSeparator3.Text = "-"
        '
        'mnuStatAge
        '
        Me.mnuStatAge.Index = 8
        Me.mnuStatAge.Text = "年龄统计"
        '
        'mnuStatJoinYears
        '
        Me.mnuStatJoinYears.Index = 9
        Me.mnuStatJoinYears.Text = "工龄统计"
        '
        'mnuSystem
        '
        Me.mnuSystem.Index = 4
        Me.mnuSystem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDepartment, Me.mnuPosition, Me.mnuTitle, Me.mnuSeparator4, Me.mnuUser, Me.mnuRegister})
        Me.mnuSystem.Text = "系统设置(&T)"
        '
        'mnuDepartment
        '
        Me.mnuDepartment.Index = 0
        Me.mnuDepartment.Text = "部门设置"
        '
        'mnuPosition
        '
        Me.mnuPosition.Index = 1
        Me.mnuPosition.Text = "职位设置"
        '
        'mnuTitle
        '
        Me.mnuTitle.Index = 2
        Me.mnuTitle.Text = "职称设置"
        '
        'mnuSeparator4
        '
        Me.mnuSeparator4.Index = 3
        Me.mnuSeparator4.Text = "-"
        '
        'mnuUser
        '
        Me.mnuUser.Index = 4
        Me.mnuUser.Text = "用户设置"
        '
        'mnuRegister
        '
        Me.mnuRegister.Index = 5
        Me.mnuRegister.Text = "软件注册"
        '
        'TreeViewDepartment
        '
        Me.TreeViewDepartment.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeViewDepartment.HideSelection = False
        Me.TreeViewDepartment.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewDepartment.Name = "TreeViewDepartment"
        Me.TreeViewDepartment.Size = New System.Drawing.Size(160, 473)
        Me.TreeViewDepartment.TabIndex = 0
        '
        'Splitter
        '
        Me.Splitter.Location = New System.Drawing.Point(160, 0)
        Me.Splitter.Name = "Splitter"
        Me.Splitter.Size = New System.Drawing.Size(3, 473)
        Me.Splitter.TabIndex = 1
        Me.Splitter.TabStop = False
        '
        'DataGridEmployee
        '
        Me.DataGridEmployee.AllowSorting = False
        Me.DataGridEmployee.CaptionText = "员工列表"
        Me.DataGridEmployee.DataMember = ""
        Me.DataGridEmployee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridEmployee.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridEmployee.Location = New System.Drawing.Point(163, 0)
        Me.DataGridEmployee.Name = "DataGridEmployee"
        Me.DataGridEmployee.ReadOnly = True
        Me.DataGridEmployee.RowHeaderWidth = 18
        Me.DataGridEmployee.Size = New System.Drawing.Size(629, 473)
        Me.DataGridEmployee.TabIndex = 2
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 473)
        Me.Controls.Add(Me.DataGridEmployee)
        Me.Controls.Add(Me.Splitter)
        Me.Controls.Add(Me.TreeViewDepartment)
        Me.Menu = Me.MainMenu
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "新天通用人力资源管理系统"
        CType(Me.DataGridEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
