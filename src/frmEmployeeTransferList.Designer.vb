<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmEmployeeTransferList
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboQueryFieldValue As System.Windows.Forms.ComboBox
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents cboQueryField As System.Windows.Forms.ComboBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents DataGridTransfer As System.Windows.Forms.DataGrid
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents btnAll As System.Windows.Forms.Button

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEmployeeTransferList))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataGridTransfer = New System.Windows.Forms.DataGrid
        Me.btnExit = New System.Windows.Forms.Button
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnAll = New System.Windows.Forms.Button
        Me.cboQueryFieldValue = New System.Windows.Forms.ComboBox
        Me.btnQuery = New System.Windows.Forms.Button
        Me.cboQueryField = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridTransfer)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(747, 422)
        Me.GroupBox1.TabIndex = 85
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "员工调动记录"
        '
        'DataGridTransfer
        '
        Me.DataGridTransfer.DataMember = ""
        Me.DataGridTransfer.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTransfer.Location = New System.Drawing.Point(15, 21)
        Me.DataGridTransfer.Name = "DataGridTransfer"
        Me.DataGridTransfer.ReadOnly = True
        Me.DataGridTransfer.RowHeaderWidth = 18
        Me.DataGridTransfer.Size = New System.Drawing.Size(716, 387)
        Me.DataGridTransfer.TabIndex = 0
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 1
        Me.btnExit.Location = New System.Drawing.Point(706, 501)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(59, 26)
        Me.btnExit.TabIndex = 88
        Me.btnExit.Text = "退出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.ImageIndex = 2
        Me.btnAdd.Location = New System.Drawing.Point(514, 501)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(59, 26)
        Me.btnAdd.TabIndex = 87
        Me.btnAdd.Text = "添加"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.ImageIndex = 4
        Me.btnDelete.Location = New System.Drawing.Point(578, 501)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(59, 26)
        Me.btnDelete.TabIndex = 86
        Me.btnDelete.Text = "删除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExport
        '
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.ImageIndex = 0
        Me.btnExport.Location = New System.Drawing.Point(642, 501)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(59, 26)
        Me.btnExport.TabIndex = 90
        Me.btnExport.Text = "导出"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnAll)
        Me.GroupBox2.Controls.Add(Me.cboQueryFieldValue)
        Me.GroupBox2.Controls.Add(Me.btnQuery)
        Me.GroupBox2.Controls.Add(Me.cboQueryField)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(747, 52)
        Me.GroupBox2.TabIndex = 93
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "查询"
        '
        'btnAll
        '
        Me.btnAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAll.ImageIndex = 5
        Me.btnAll.Location = New System.Drawing.Point(438, 19)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(82, 22)
        Me.btnAll.TabIndex = 103
        Me.btnAll.Text = "显示全部"
        Me.btnAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboQueryFieldValue
        '
        Me.cboQueryFieldValue.BackColor = System.Drawing.SystemColors.Window
        Me.cboQueryFieldValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboQueryFieldValue.Location = New System.Drawing.Point(188, 20)
        Me.cboQueryFieldValue.MaxDropDownItems = 20
        Me.cboQueryFieldValue.Name = "cboQueryFieldValue"
        Me.cboQueryFieldValue.Size = New System.Drawing.Size(161, 20)
        Me.cboQueryFieldValue.TabIndex = 101
        '
        'btnQuery
        '
        Me.btnQuery.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.ImageIndex = 3
        Me.btnQuery.Location = New System.Drawing.Point(354, 19)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(80, 22)
        Me.btnQuery.TabIndex = 100
        Me.btnQuery.Text = "查  询"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboQueryField
        '
        Me.cboQueryField.BackColor = System.Drawing.SystemColors.Window
        Me.cboQueryField.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboQueryField.Items.AddRange(New Object() {"姓名", "员工编号", "调动日期", "调动前部门", "调动后部门", "调动前职位", "调动后职位"})
        Me.cboQueryField.Location = New System.Drawing.Point(15, 20)
        Me.cboQueryField.Name = "cboQueryField"
        Me.cboQueryField.Size = New System.Drawing.Size(161, 20)
        Me.cboQueryField.TabIndex = 99
        '
        'frmEmployeeTransferList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(782, 542)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmployeeTransferList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "员工调动记录"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
