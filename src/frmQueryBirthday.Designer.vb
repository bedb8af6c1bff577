<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryBirthday
	Inherits System.Windows.Forms.Form

	'Form 重写 Dispose，以清理组件列表。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents RadioToday As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents RadioThisMonth As System.Windows.Forms.RadioButton
    Friend WithEvents txtEndDate As System.Windows.Forms.TextBox
    Friend WithEvents txtStartDate As System.Windows.Forms.TextBox
    Friend WithEvents RadioNextMonth As System.Windows.Forms.RadioButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

	'Windows 窗体设计器所必需的
	Private components As System.ComponentModel.IContainer

	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。  
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQueryBirthday))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioNextMonth = New System.Windows.Forms.RadioButton()
        Me.RadioThisMonth = New System.Windows.Forms.RadioButton()
        Me.RadioToday = New System.Windows.Forms.RadioButton()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnQuery = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtStartDate = New System.Windows.Forms.TextBox()
        Me.txtEndDate = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioNextMonth)
        Me.GroupBox1.Controls.Add(Me.RadioThisMonth)
        Me.GroupBox1.Controls.Add(Me.RadioToday)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(314, 44)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "查询类型"
        '
        'RadioNextMonth
        '
        Me.RadioNextMonth.Location = New System.Drawing.Point(213, 17)
        Me.RadioNextMonth.Name = "RadioNextMonth"
        Me.RadioNextMonth.Size = New System.Drawing.Size(98, 19)
        Me.RadioNextMonth.TabIndex = 2
        Me.RadioNextMonth.Text = "下月生日员工"
        '
        'RadioThisMonth
        '
        Me.RadioThisMonth.Location = New System.Drawing.Point(111, 17)
        Me.RadioThisMonth.Name = "RadioThisMonth"
        Me.RadioThisMonth.Size = New System.Drawing.Size(104, 19)
        Me.RadioThisMonth.TabIndex = 1
        Me.RadioThisMonth.Text = "本月生日员工"
        '
        'RadioToday
        '
        Me.RadioToday.Location = New System.Drawing.Point(10, 17)
        Me.RadioToday.Name = "RadioToday"
        Me.RadioToday.Size = New System.Drawing.Size(112, 19)
        Me.RadioToday.TabIndex = 0
        Me.RadioToday.Text = "本日生日员工"
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 1
        Me.btnExit.Location = New System.Drawing.Point(267, 117)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(61, 26)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "取消"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnQuery
        '
        Me.btnQuery.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.ImageIndex = 0
        Me.btnQuery.Location = New System.Drawing.Point(201, 117)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(61, 26)
        Me.btnQuery.TabIndex = 6
        Me.btnQuery.Text = "查询"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtStartDate)
        Me.GroupBox2.Controls.Add(Me.txtEndDate)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 58)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(314, 51)
        Me.GroupBox2.TabIndex = 53
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "生日日期"
        '
        'txtStartDate
        '
        Me.txtStartDate.Location = New System.Drawing.Point(40, 19)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.ReadOnly = True
        Me.txtStartDate.Size = New System.Drawing.Size(116, 21)
        Me.txtStartDate.TabIndex = 58
        Me.txtStartDate.Text = ""
        '
        'txtEndDate
        '
        Me.txtEndDate.Location = New System.Drawing.Point(179, 19)
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.ReadOnly = True
        Me.txtEndDate.Size = New System.Drawing.Size(116, 21)
        Me.txtEndDate.TabIndex = 57
        Me.txtEndDate.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(22, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 14)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "从"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(159, 22)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(19, 14)
        Me.Label54.TabIndex = 56
        Me.Label54.Text = "到"
        '
        'frmQueryBirthday
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(343, 154)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnQuery)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQueryBirthday"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "员工生日查询"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
