Partial Class frmSocialRelation
	
	'窗体重写 Dispose，以清理组件列表。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	
	'Windows 窗体设计器所必需的
	Private components As System.ComponentModel.IContainer
	Friend WithEvents btnSave As System.Windows.Forms.Button
	Friend WithEvents btnExit As System.Windows.Forms.Button
	Friend WithEvents ImageList As System.Windows.Forms.ImageList
	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它
	'不要使用代码编辑器修改它
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txtOther As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtContact As System.Windows.Forms.TextBox
	Friend WithEvents txtPosition As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtDepartment As System.Windows.Forms.TextBox
	Friend WithEvents txtCompany As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtRelation As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtName As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSocialRelation))
		Me.btnSave = New System.Windows.Forms.Button
		Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
		Me.btnExit = New System.Windows.Forms.Button
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.txtOther = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtContact = New System.Windows.Forms.TextBox
		Me.txtPosition = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.txtDepartment = New System.Windows.Forms.TextBox
		Me.txtCompany = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtRelation = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtName = New System.Windows.Forms.TextBox
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnSave
		'
		Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnSave.ImageIndex = 0
		Me.btnSave.Location = New System.Drawing.Point(247, 199)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Size = New System.Drawing.Size(65, 26)
		Me.btnSave.TabIndex = 8
		Me.btnSave.Text = "保 存"
		Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'ImageList
		'
		Me.ImageList.ImageSize = New System.Drawing.Size(16, 16)
		Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
		'
		'btnExit
		'
		Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnExit.ImageIndex = 1
		Me.btnExit.Location = New System.Drawing.Point(317, 199)
		Me.btnExit.Name = "btnExit"
		Me.btnExit.Size = New System.Drawing.Size(65, 26)
		Me.btnExit.TabIndex = 9
		Me.btnExit.Text = "退 出"
		Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.Label7)
		Me.GroupBox1.Controls.Add(Me.txtOther)
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.Controls.Add(Me.txtContact)
		Me.GroupBox1.Controls.Add(Me.txtPosition)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Controls.Add(Me.txtDepartment)
		Me.GroupBox1.Controls.Add(Me.txtCompany)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.txtRelation)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.txtName)
		Me.GroupBox1.Location = New System.Drawing.Point(16, 13)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(366, 178)
		Me.GroupBox1.TabIndex = 55
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "员工社会关系"
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(20, 143)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(35, 13)
		Me.Label7.TabIndex = 68
		Me.Label7.Text = "备注"
		'
		'txtOther
		'
		Me.txtOther.Location = New System.Drawing.Point(63, 140)
		Me.txtOther.Name = "txtOther"
		Me.txtOther.Size = New System.Drawing.Size(287, 21)
		Me.txtOther.TabIndex = 61
		Me.txtOther.Text = ""
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(6, 113)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(56, 13)
		Me.Label6.TabIndex = 67
		Me.Label6.Text = "联系方式"
		'
		'txtContact
		'
		Me.txtContact.Location = New System.Drawing.Point(63, 112)
		Me.txtContact.Name = "txtContact"
		Me.txtContact.Size = New System.Drawing.Size(287, 21)
		Me.txtContact.TabIndex = 60
		Me.txtContact.Text = ""
		'
		'txtPosition
		'
		Me.txtPosition.Location = New System.Drawing.Point(225, 82)
		Me.txtPosition.Name = "txtPosition"
		Me.txtPosition.Size = New System.Drawing.Size(126, 21)
		Me.txtPosition.TabIndex = 59
		Me.txtPosition.Text = ""
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(196, 86)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(29, 13)
		Me.Label4.TabIndex = 66
		Me.Label4.Text = "职位"
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(21, 83)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(39, 13)
		Me.Label5.TabIndex = 65
		Me.Label5.Text = "部门"
		'
		'txtDepartment
		'
		Me.txtDepartment.Location = New System.Drawing.Point(63, 82)
		Me.txtDepartment.Name = "txtDepartment"
		Me.txtDepartment.Size = New System.Drawing.Size(117, 21)
		Me.txtDepartment.TabIndex = 58
		Me.txtDepartment.Text = ""
		'
		'txtCompany
		'
		Me.txtCompany.Location = New System.Drawing.Point(63, 50)
		Me.txtCompany.Name = "txtCompany"
		Me.txtCompany.Size = New System.Drawing.Size(289, 21)
		Me.txtCompany.TabIndex = 57
		Me.txtCompany.Text = ""
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(6, 53)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(58, 13)
		Me.Label2.TabIndex = 64
		Me.Label2.Text = "工作单位"
		'
		'txtRelation
		'
		Me.txtRelation.Location = New System.Drawing.Point(218, 23)
		Me.txtRelation.Name = "txtRelation"
		Me.txtRelation.Size = New System.Drawing.Size(134, 21)
		Me.txtRelation.TabIndex = 56
		Me.txtRelation.Text = ""
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(151, 27)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(66, 13)
		Me.Label3.TabIndex = 63
		Me.Label3.Text = "与本人关系"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(22, 26)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(39, 13)
		Me.Label1.TabIndex = 62
		Me.Label1.Text = "姓名"
		'
		'txtName
		'
		Me.txtName.Location = New System.Drawing.Point(63, 22)
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(82, 21)
		Me.txtName.TabIndex = 55
		Me.txtName.Text = ""
		'
		'frmSocialRelation
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(399, 238)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.btnSave)
		Me.Controls.Add(Me.btnExit)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSocialRelation"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "社会关系"
		Me.TopMost = True
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	
End Class
