<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDemission
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cboEmployeeName As System.Windows.Forms.ComboBox
    Friend WithEvents cboEmployeeNumber As System.Windows.Forms.ComboBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents cboDemissionReason As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtDemissionDate As System.Windows.Forms.DateTimePicker

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDemission))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboDemissionReason = New System.Windows.Forms.ComboBox
        Me.cboEmployeeName = New System.Windows.Forms.ComboBox
        Me.cboEmployeeNumber = New System.Windows.Forms.ComboBox
        Me.txtOther = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDemissionDate = New System.Windows.Forms.DateTimePicker
        Me.btnExit = New System.Windows.Forms.Button
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboDemissionReason)
        Me.GroupBox1.Controls.Add(Me.cboEmployeeName)
        Me.GroupBox1.Controls.Add(Me.cboEmployeeNumber)
        Me.GroupBox1.Controls.Add(Me.txtOther)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDemissionDate)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 149)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "员工离职信息"
        '
        'cboDemissionReason
        '
        Me.cboDemissionReason.Items.AddRange(New Object() {"辞职", "解雇", "其它"})
        Me.cboDemissionReason.Location = New System.Drawing.Point(246, 48)
        Me.cboDemissionReason.Name = "cboDemissionReason"
        Me.cboDemissionReason.Size = New System.Drawing.Size(114, 20)
        Me.cboDemissionReason.TabIndex = 4
        '
        'cboEmployeeName
        '
        Me.cboEmployeeName.Location = New System.Drawing.Point(246, 22)
        Me.cboEmployeeName.Name = "cboEmployeeName"
        Me.cboEmployeeName.Size = New System.Drawing.Size(114, 20)
        Me.cboEmployeeName.TabIndex = 2
        '
        'cboEmployeeNumber
        '
        Me.cboEmployeeNumber.Location = New System.Drawing.Point(69, 22)
        Me.cboEmployeeNumber.Name = "cboEmployeeNumber"
        Me.cboEmployeeNumber.Size = New System.Drawing.Size(114, 20)
        Me.cboEmployeeNumber.TabIndex = 1
        '
        'txtOther
        '
        Me.txtOther.Location = New System.Drawing.Point(69, 74)
        Me.txtOther.Multiline = True
        Me.txtOther.Name = "txtOther"
        Me.txtOther.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOther.Size = New System.Drawing.Size(291, 60)
        Me.txtOther.TabIndex = 5
        Me.txtOther.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(11, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 14)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "备注"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(189, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 14)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "员工姓名"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 14)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "员工编号"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(11, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 14)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "离职日期"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(189, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 14)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "离职类型"
        '
        'txtDemissionDate
        '
        Me.txtDemissionDate.CustomFormat = "yyyy-MM-dd"
        Me.txtDemissionDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDemissionDate.Location = New System.Drawing.Point(69, 47)
        Me.txtDemissionDate.Name = "txtDemissionDate"
        Me.txtDemissionDate.Size = New System.Drawing.Size(114, 21)
        Me.txtDemissionDate.TabIndex = 3
        Me.txtDemissionDate.Value = New Date(2005, 5, 4, 0, 0, 0, 0)
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 1
        Me.btnExit.Location = New System.Drawing.Point(331, 171)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(63, 28)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "退出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 0
        Me.btnSave.Location = New System.Drawing.Point(261, 171)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(63, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmDemission
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(412, 215)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDemission"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "离职"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
