Partial Class frmWorkExperience
#Region "Windows 窗体设计器生成的代码 "

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWorkExperience))
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.txtEndDate = New System.Windows.Forms.DateTimePicker()
		Me.txtOther = New System.Windows.Forms.TextBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.txtDuty = New System.Windows.Forms.TextBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.txtPosition = New System.Windows.Forms.TextBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.txtDepartment = New System.Windows.Forms.TextBox()
		Me.txtCompany = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.txtStartDate = New System.Windows.Forms.DateTimePicker()
		Me.btnExit = New System.Windows.Forms.Button()
		Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
		Me.btnSave = New System.Windows.Forms.Button()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.txtEndDate)
		Me.GroupBox1.Controls.Add(Me.txtOther)
		Me.GroupBox1.Controls.Add(Me.Label7)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.txtDuty)
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.Controls.Add(Me.txtPosition)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Controls.Add(Me.txtDepartment)
		Me.GroupBox1.Controls.Add(Me.txtCompany)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.txtStartDate)
		Me.GroupBox1.Location = New System.Drawing.Point(16, 9)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(377, 221)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "员工工作经历"
		'
		'txtEndDate
		'
		Me.txtEndDate.CustomFormat = "yyyy-MM-dd"
		Me.txtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.txtEndDate.Location = New System.Drawing.Point(245, 23)
		Me.txtEndDate.Name = "txtEndDate"
		Me.txtEndDate.Size = New System.Drawing.Size(116, 21)
		Me.txtEndDate.TabIndex = 2
		Me.txtEndDate.Value = New System.DateTime(2005, 5, 4, 0, 0, 0, 0)
		'
		'txtOther
		'
		Me.txtOther.Location = New System.Drawing.Point(73, 188)
		Me.txtOther.Name = "txtOther"
		Me.txtOther.Size = New System.Drawing.Size(288, 21)
		Me.txtOther.TabIndex = 7
		Me.txtOther.Text = ""
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(20, 191)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(43, 14)
		Me.Label7.TabIndex = 84
		Me.Label7.Text = "备  注"
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(14, 101)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(54, 26)
		Me.Label4.TabIndex = 83
		Me.Label4.Text = "主要职责及业绩"
		'
		'txtDuty
		'
		Me.txtDuty.Location = New System.Drawing.Point(73, 101)
		Me.txtDuty.Multiline = True
		Me.txtDuty.Name = "txtDuty"
		Me.txtDuty.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtDuty.Size = New System.Drawing.Size(288, 82)
		Me.txtDuty.TabIndex = 6
		Me.txtDuty.Text = ""
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(210, 76)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(29, 14)
		Me.Label6.TabIndex = 80
		Me.Label6.Text = "职位"
		'
		'txtPosition
		'
		Me.txtPosition.Location = New System.Drawing.Point(243, 75)
		Me.txtPosition.Name = "txtPosition"
		Me.txtPosition.Size = New System.Drawing.Size(118, 21)
		Me.txtPosition.TabIndex = 5
		Me.txtPosition.Text = ""
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(14, 78)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(42, 14)
		Me.Label5.TabIndex = 78
		Me.Label5.Text = "部  门"
		'
		'txtDepartment
		'
		Me.txtDepartment.Location = New System.Drawing.Point(73, 75)
		Me.txtDepartment.Name = "txtDepartment"
		Me.txtDepartment.Size = New System.Drawing.Size(113, 21)
		Me.txtDepartment.TabIndex = 4
		Me.txtDepartment.Text = ""
		'
		'txtCompany
		'
		Me.txtCompany.Location = New System.Drawing.Point(73, 49)
		Me.txtCompany.Name = "txtCompany"
		Me.txtCompany.Size = New System.Drawing.Size(288, 21)
		Me.txtCompany.TabIndex = 3
		Me.txtCompany.Text = ""
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(13, 54)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(55, 14)
		Me.Label1.TabIndex = 74
		Me.Label1.Text = "工作单位"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(189, 26)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(54, 14)
		Me.Label3.TabIndex = 72
		Me.Label3.Text = "终止日期"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(14, 29)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(55, 14)
		Me.Label2.TabIndex = 70
		Me.Label2.Text = "起始日期"
		'
		'txtStartDate
		'
		Me.txtStartDate.CustomFormat = "yyyy-MM-dd"
		Me.txtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.txtStartDate.Location = New System.Drawing.Point(73, 23)
		Me.txtStartDate.Name = "txtStartDate"
		Me.txtStartDate.Size = New System.Drawing.Size(113, 21)
		Me.txtStartDate.TabIndex = 1
		Me.txtStartDate.Value = New System.DateTime(2005, 5, 5, 0, 0, 0, 0)
		'
		'btnExit
		'
		Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnExit.ImageIndex = 1
		Me.btnExit.Location = New System.Drawing.Point(326, 240)
		Me.btnExit.Name = "btnExit"
		Me.btnExit.Size = New System.Drawing.Size(67, 26)
		Me.btnExit.TabIndex = 9
		Me.btnExit.Text = "退 出"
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
		Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnSave.ImageIndex = 0
		Me.btnSave.Location = New System.Drawing.Point(252, 240)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Size = New System.Drawing.Size(67, 26)
		Me.btnSave.TabIndex = 8
		Me.btnSave.Text = "保 存"
		Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'frmWorkExperience
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(410, 281)
		Me.Controls.Add(Me.btnSave)
		Me.Controls.Add(Me.btnExit)
		Me.Controls.Add(Me.GroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmWorkExperience"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "工作经历"
		Me.TopMost = True
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents btnExit As System.Windows.Forms.Button
	Friend WithEvents btnSave As System.Windows.Forms.Button
	Friend WithEvents txtOther As System.Windows.Forms.TextBox
	Friend WithEvents txtDuty As System.Windows.Forms.TextBox
	Friend WithEvents txtPosition As System.Windows.Forms.TextBox
	Friend WithEvents txtDepartment As System.Windows.Forms.TextBox
	Friend WithEvents txtCompany As System.Windows.Forms.TextBox
	Friend WithEvents ImageList As System.Windows.Forms.ImageList
	Friend WithEvents txtStartDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents txtEndDate As System.Windows.Forms.DateTimePicker

#End Region
End Class
