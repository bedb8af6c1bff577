<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRewardsPunishmentList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents DataGridRewards As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents cboQueryFieldValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboQueryField As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents btnAll As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRewardsPunishmentList))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridRewards = New System.Windows.Forms.DataGrid()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnAll = New System.Windows.Forms.Button()
        Me.cboQueryFieldValue = New System.Windows.Forms.ComboBox()
        Me.btnQuery = New System.Windows.Forms.Button()
        Me.cboQueryField = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridRewards, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridRewards)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(725, 430)
        Me.GroupBox1.TabIndex = 85
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "员工奖惩纪录"
        '
        'DataGridRewards
        '
        Me.DataGridRewards.DataMember = ""
        Me.DataGridRewards.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridRewards.Location = New System.Drawing.Point(19, 25)
        Me.DataGridRewards.Name = "DataGridRewards"
        Me.DataGridRewards.ReadOnly = True
        Me.DataGridRewards.RowHeaderWidth = 18
        Me.DataGridRewards.Size = New System.Drawing.Size(689, 387)
        Me.DataGridRewards.TabIndex = 1
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 3
        Me.btnExit.Location = New System.Drawing.Point(685, 509)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(58, 27)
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
        Me.btnAdd.Location = New System.Drawing.Point(499, 509)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(58, 27)
        Me.btnAdd.TabIndex = 87
        Me.btnAdd.Text = "添加"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.ImageIndex = 0
        Me.btnDelete.Location = New System.Drawing.Point(561, 509)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(58, 27)
        Me.btnDelete.TabIndex = 86
        Me.btnDelete.Text = "删除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExport
        '
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.ImageIndex = 1
        Me.btnExport.Location = New System.Drawing.Point(623, 509)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(58, 27)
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
        Me.GroupBox2.Location = New System.Drawing.Point(18, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(724, 52)
        Me.GroupBox2.TabIndex = 92
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "查询"
        '
        'btnAll
        '
        Me.btnAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAll.ImageIndex = 5
        Me.btnAll.Location = New System.Drawing.Point(391, 18)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(80, 22)
        Me.btnAll.TabIndex = 102
        Me.btnAll.Text = "显示全部"
        Me.btnAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboQueryFieldValue
        '
        Me.cboQueryFieldValue.BackColor = System.Drawing.SystemColors.Window
        Me.cboQueryFieldValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboQueryFieldValue.Location = New System.Drawing.Point(170, 19)
        Me.cboQueryFieldValue.Name = "cboQueryFieldValue"
        Me.cboQueryFieldValue.Size = New System.Drawing.Size(137, 20)
        Me.cboQueryFieldValue.TabIndex = 101
        '
        'btnQuery
        '
        Me.btnQuery.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.ImageIndex = 4
        Me.btnQuery.Location = New System.Drawing.Point(310, 18)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(77, 22)
        Me.btnQuery.TabIndex = 100
        Me.btnQuery.Text = " 查  询"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboQueryField
        '
        Me.cboQueryField.BackColor = System.Drawing.SystemColors.Window
        Me.cboQueryField.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboQueryField.Items.AddRange(New Object() {"姓名", "员工编号", "奖惩日期"})
        Me.cboQueryField.Location = New System.Drawing.Point(19, 19)
        Me.cboQueryField.Name = "cboQueryField"
        Me.cboQueryField.Size = New System.Drawing.Size(146, 20)
        Me.cboQueryField.TabIndex = 99
        '
        'frmRewardsPunishmentList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 552)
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
        Me.Name = "frmRewardsPunishmentList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "奖惩记录"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridRewards, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
