Partial Class frmDemissionList
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboQueryFieldValue As System.Windows.Forms.ComboBox
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents cboQueryField As System.Windows.Forms.ComboBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents DataGridDemission As System.Windows.Forms.DataGrid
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDemissionList))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataGridDemission = New System.Windows.Forms.DataGrid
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
        CType(Me.DataGridDemission, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridDemission)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 65)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(651, 390)
        Me.GroupBox1.TabIndex = 85
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "离职记录"
        '
        'DataGridDemission
        '
        Me.DataGridDemission.DataMember = ""
        Me.DataGridDemission.ForeColor = System.Drawing.SystemColors.InfoText
        Me.DataGridDemission.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDemission.Location = New System.Drawing.Point(17, 23)
        Me.DataGridDemission.Name = "DataGridDemission"
        Me.DataGridDemission.ReadOnly = True
        Me.DataGridDemission.RowHeaderWidth = 18
        Me.DataGridDemission.Size = New System.Drawing.Size(618, 349)
        Me.DataGridDemission.TabIndex = 0
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 3
        Me.btnExit.Location = New System.Drawing.Point(609, 466)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(61, 28)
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
        Me.btnAdd.ImageIndex = 1
        Me.btnAdd.Location = New System.Drawing.Point(405, 466)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(61, 28)
        Me.btnAdd.TabIndex = 87
        Me.btnAdd.Text = "添加"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.ImageIndex = 5
        Me.btnDelete.Location = New System.Drawing.Point(473, 466)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(61, 28)
        Me.btnDelete.TabIndex = 86
        Me.btnDelete.Text = " 删除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExport
        '
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.ImageIndex = 0
        Me.btnExport.Location = New System.Drawing.Point(541, 466)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(61, 28)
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
        Me.GroupBox2.Location = New System.Drawing.Point(19, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(651, 51)
        Me.GroupBox2.TabIndex = 93
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "查询"
        '
        'btnAll
        '
        Me.btnAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAll.ImageIndex = 6
        Me.btnAll.Location = New System.Drawing.Point(454, 19)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(82, 23)
        Me.btnAll.TabIndex = 104
        Me.btnAll.Text = "   显示全部"
        Me.btnAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboQueryFieldValue
        '
        Me.cboQueryFieldValue.BackColor = System.Drawing.SystemColors.Window
        Me.cboQueryFieldValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboQueryFieldValue.Location = New System.Drawing.Point(193, 20)
        Me.cboQueryFieldValue.Name = "cboQueryFieldValue"
        Me.cboQueryFieldValue.Size = New System.Drawing.Size(171, 20)
        Me.cboQueryFieldValue.TabIndex = 101
        '
        'btnQuery
        '
        Me.btnQuery.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.ImageIndex = 4
        Me.btnQuery.Location = New System.Drawing.Point(369, 19)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(80, 23)
        Me.btnQuery.TabIndex = 100
        Me.btnQuery.Text = "查   询"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboQueryField
        '
        Me.cboQueryField.BackColor = System.Drawing.SystemColors.Window
        Me.cboQueryField.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboQueryField.Items.AddRange(New Object() {"姓名", "员工编号", "离职日期", "离职类型"})
        Me.cboQueryField.Location = New System.Drawing.Point(17, 20)
        Me.cboQueryField.Name = "cboQueryField"
        Me.cboQueryField.Size = New System.Drawing.Size(171, 20)
        Me.cboQueryField.TabIndex = 99
        '
        'frmDemissionList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 510)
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
        Me.Name = "frmDemissionList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "员工离职记录"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridDemission, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
