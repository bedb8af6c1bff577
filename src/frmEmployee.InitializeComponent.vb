Option Explicit On 

Imports System.Data.SqlClient

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEmployee))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtContractEndDate = New System.Windows.Forms.DateTimePicker
        Me.txtContractStartDate = New System.Windows.Forms.DateTimePicker
        Me.txtComeDate = New System.Windows.Forms.DateTimePicker
        Me.txtBirthday = New System.Windows.Forms.DateTimePicker
        Me.txtPhoto = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtHukou = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtContractNumber = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtPassportDate = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtPassportID = New System.Windows.Forms.TextBox
        Me.txtForeignLanguage = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtEnglishName = New System.Windows.Forms.TextBox
        Me.cboDepartment = New System.Windows.Forms.ComboBox
        Me.cboTitle = New System.Windows.Forms.ComboBox
        Me.cboPosition = New System.Windows.Forms.ComboBox
        Me.btnPhoto = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtStrongSuit = New System.Windows.Forms.TextBox
        Me.picEmployee = New System.Windows.Forms.PictureBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboMarried = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtBirthplace = New System.Windows.Forms.TextBox
        Me.cboPolitical = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNationality = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboSex = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPersonalID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TabControlEmployee = New System.Windows.Forms.TabControl
        Me.TabEducation = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtThirdSpecialty = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtSecondSpecialty = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtFirstSpecialty = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cboThirdBachelor = New System.Windows.Forms.ComboBox
        Me.txtThirdGraduationDate = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtThirdSchool = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboSecondBachelor = New System.Windows.Forms.ComboBox
        Me.txtSecondGraduationDate = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSecondSchool = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboFirstBachelor = New System.Windows.Forms.ComboBox
        Me.txtFirstGraduationDate = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtFirstSchool = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtOtherEducation = New System.Windows.Forms.TextBox
        Me.TabExperience = New System.Windows.Forms.TabPage
        Me.btnWorkExperienceDelete = New System.Windows.Forms.Button
        Me.btnWorkExperienceAdd = New System.Windows.Forms.Button
        Me.DataGridExperience = New System.Windows.Forms.DataGrid
        Me.TabSocietyRelation = New System.Windows.Forms.TabPage
        Me.btnSocialRelationDelete = New System.Windows.Forms.Button
        Me.btnSocialRelationAdd = New System.Windows.Forms.Button
        Me.DataGridSocietyRelation = New System.Windows.Forms.DataGrid
        Me.TabRewards = New System.Windows.Forms.TabPage
        Me.DataGridRewards = New System.Windows.Forms.DataGrid
        Me.TabTraining = New System.Windows.Forms.TabPage
        Me.DataGridTraining = New System.Windows.Forms.DataGrid
        Me.TabTransfer = New System.Windows.Forms.TabPage
        Me.DataGridTransfer = New System.Windows.Forms.DataGrid
        Me.TabWelfare = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtHouseFundNumber = New System.Windows.Forms.TextBox
        Me.txtWelfareOther = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtMedicalNumber = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtSocietyNumber = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtSalaryBank = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtSalaryBankNumber = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtSalary = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TabContact = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtContactOther = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtMobilePhone = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtHomePhone = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtHomeAddress = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TabOther = New System.Windows.Forms.TabPage
        Me.txtEmployeeOther = New System.Windows.Forms.TextBox
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnLast = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnFirst = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControlEmployee.SuspendLayout()
        Me.TabEducation.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabExperience.SuspendLayout()
        CType(Me.DataGridExperience, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSocietyRelation.SuspendLayout()
        CType(Me.DataGridSocietyRelation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRewards.SuspendLayout()
        CType(Me.DataGridRewards, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTraining.SuspendLayout()
        CType(Me.DataGridTraining, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTransfer.SuspendLayout()
        CType(Me.DataGridTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabWelfare.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabContact.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtContractEndDate)
        Me.GroupBox1.Controls.Add(Me.txtContractStartDate)
        Me.GroupBox1.Controls.Add(Me.txtComeDate)
        Me.GroupBox1.Controls.Add(Me.txtBirthday)
        Me.GroupBox1.Controls.Add(Me.txtPhoto)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.txtHukou)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.txtContractNumber)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.txtPassportDate)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.txtPassportID)
        Me.GroupBox1.Controls.Add(Me.txtForeignLanguage)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.cboStatus)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.txtEnglishName)
        Me.GroupBox1.Controls.Add(Me.cboDepartment)
        Me.GroupBox1.Controls.Add(Me.cboTitle)
        Me.GroupBox1.Controls.Add(Me.cboPosition)
        Me.GroupBox1.Controls.Add(Me.btnPhoto)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtStrongSuit)
        Me.GroupBox1.Controls.Add(Me.picEmployee)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cboMarried)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtBirthplace)
        Me.GroupBox1.Controls.Add(Me.cboPolitical)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtNationality)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cboSex)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtPersonalID)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtNumber)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(662, 217)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "员工资本信息"
        '
        'txtContractEndDate
        '
        Me.txtContractEndDate.CustomFormat = "yyyy-MM-dd"
        Me.txtContractEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtContractEndDate.Location = New System.Drawing.Point(449, 162)
        Me.txtContractEndDate.Name = "txtContractEndDate"
        Me.txtContractEndDate.Size = New System.Drawing.Size(99, 21)
        Me.txtContractEndDate.TabIndex = 21
        Me.txtContractEndDate.Value = New Date(2005, 5, 5, 0, 0, 0, 0)
        '
        'txtContractStartDate
        '
        Me.txtContractStartDate.CustomFormat = "yyyy-MM-dd"
        Me.txtContractStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtContractStartDate.Location = New System.Drawing.Point(252, 162)
        Me.txtContractStartDate.Name = "txtContractStartDate"
        Me.txtContractStartDate.Size = New System.Drawing.Size(109, 21)
        Me.txtContractStartDate.TabIndex = 14
        Me.txtContractStartDate.Value = New Date(2005, 5, 5, 0, 0, 0, 0)
        '
        'txtComeDate
        '
        Me.txtComeDate.CustomFormat = "yyyy-MM-dd"
        Me.txtComeDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtComeDate.Location = New System.Drawing.Point(252, 114)
        Me.txtComeDate.Name = "txtComeDate"
        Me.txtComeDate.Size = New System.Drawing.Size(109, 21)
        Me.txtComeDate.TabIndex = 12
        Me.txtComeDate.Value = New Date(2005, 5, 5, 0, 0, 0, 0)
        '
        'txtBirthday
        '
        Me.txtBirthday.CustomFormat = "yyyy-MM-dd"
        Me.txtBirthday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtBirthday.Location = New System.Drawing.Point(64, 114)
        Me.txtBirthday.Name = "txtBirthday"
        Me.txtBirthday.Size = New System.Drawing.Size(106, 21)
        Me.txtBirthday.TabIndex = 4
        Me.txtBirthday.Value = New Date(2005, 5, 5, 0, 0, 0, 0)
        '
        'txtPhoto
        '
        Me.txtPhoto.Location = New System.Drawing.Point(556, 127)
        Me.txtPhoto.Name = "txtPhoto"
        Me.txtPhoto.Size = New System.Drawing.Size(96, 21)
        Me.txtPhoto.TabIndex = 59
        Me.txtPhoto.Text = ""
        Me.txtPhoto.Visible = False
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(372, 190)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(75, 14)
        Me.Label46.TabIndex = 58
        Me.Label46.Text = "户口所在地"
        '
        'txtHukou
        '
        Me.txtHukou.Location = New System.Drawing.Point(449, 186)
        Me.txtHukou.Name = "txtHukou"
        Me.txtHukou.Size = New System.Drawing.Size(99, 21)
        Me.txtHukou.TabIndex = 22
        Me.txtHukou.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(5, 166)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(58, 14)
        Me.Label43.TabIndex = 56
        Me.Label43.Text = "合同编号"
        '
        'txtContractNumber
        '
        Me.txtContractNumber.Location = New System.Drawing.Point(64, 162)
        Me.txtContractNumber.Name = "txtContractNumber"
        Me.txtContractNumber.Size = New System.Drawing.Size(106, 21)
        Me.txtContractNumber.TabIndex = 6
        Me.txtContractNumber.Text = ""
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(170, 167)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(83, 13)
        Me.Label57.TabIndex = 52
        Me.Label57.Text = "合同起始日期"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(365, 166)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(88, 14)
        Me.Label56.TabIndex = 54
        Me.Label56.Text = "合同终止日期"
        '
        'txtPassportDate
        '
        Me.txtPassportDate.Location = New System.Drawing.Point(449, 138)
        Me.txtPassportDate.Name = "txtPassportDate"
        Me.txtPassportDate.Size = New System.Drawing.Size(99, 21)
        Me.txtPassportDate.TabIndex = 20
        Me.txtPassportDate.Text = ""
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(371, 142)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(72, 14)
        Me.Label55.TabIndex = 45
        Me.Label55.Text = "护照有效期"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(183, 143)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(60, 13)
        Me.Label54.TabIndex = 44
        Me.Label54.Text = "护照号码"
        '
        'txtPassportID
        '
        Me.txtPassportID.Location = New System.Drawing.Point(252, 138)
        Me.txtPassportID.Name = "txtPassportID"
        Me.txtPassportID.Size = New System.Drawing.Size(109, 21)
        Me.txtPassportID.TabIndex = 13
        Me.txtPassportID.Text = ""
        '
        'txtForeignLanguage
        '
        Me.txtForeignLanguage.Location = New System.Drawing.Point(449, 114)
        Me.txtForeignLanguage.Name = "txtForeignLanguage"
        Me.txtForeignLanguage.Size = New System.Drawing.Size(99, 21)
        Me.txtForeignLanguage.TabIndex = 19
        Me.txtForeignLanguage.Text = ""
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(377, 118)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(68, 14)
        Me.Label53.TabIndex = 41
        Me.Label53.Text = "外语水平"
        '
        'cboStatus
        '
        Me.cboStatus.Items.AddRange(New Object() {"在职", "离职"})
        Me.cboStatus.Location = New System.Drawing.Point(252, 91)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(109, 20)
        Me.cboStatus.TabIndex = 11
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(183, 95)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(60, 13)
        Me.Label35.TabIndex = 39
        Me.Label35.Text = "在职状态"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(5, 118)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(58, 14)
        Me.Label34.TabIndex = 38
        Me.Label34.Text = "出生日期"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(11, 70)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 14)
        Me.Label33.TabIndex = 36
        Me.Label33.Text = "英文名"
        '
        'txtEnglishName
        '
        Me.txtEnglishName.Location = New System.Drawing.Point(64, 67)
        Me.txtEnglishName.Name = "txtEnglishName"
        Me.txtEnglishName.Size = New System.Drawing.Size(106, 21)
        Me.txtEnglishName.TabIndex = 2
        Me.txtEnglishName.Text = ""
        '
        'cboDepartment
        '
        Me.cboDepartment.Location = New System.Drawing.Point(252, 20)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(109, 20)
        Me.cboDepartment.TabIndex = 8
        '
        'cboTitle
        '
        Me.cboTitle.Location = New System.Drawing.Point(252, 68)
        Me.cboTitle.Name = "cboTitle"
        Me.cboTitle.Size = New System.Drawing.Size(109, 20)
        Me.cboTitle.TabIndex = 10
        '
        'cboPosition
        '
        Me.cboPosition.Location = New System.Drawing.Point(252, 44)
        Me.cboPosition.Name = "cboPosition"
        Me.cboPosition.Size = New System.Drawing.Size(109, 20)
        Me.cboPosition.TabIndex = 9
        '
        'btnPhoto
        '
        Me.btnPhoto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPhoto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPhoto.ImageIndex = 0
        Me.btnPhoto.Location = New System.Drawing.Point(555, 152)
        Me.btnPhoto.Name = "btnPhoto"
        Me.btnPhoto.Size = New System.Drawing.Size(97, 27)
        Me.btnPhoto.TabIndex = 23
        Me.btnPhoto.Text = "选择照片"
        Me.btnPhoto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(19, 190)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(33, 14)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "专长"
        '
        'txtStrongSuit
        '
        Me.txtStrongSuit.Location = New System.Drawing.Point(64, 186)
        Me.txtStrongSuit.Name = "txtStrongSuit"
        Me.txtStrongSuit.Size = New System.Drawing.Size(297, 21)
        Me.txtStrongSuit.TabIndex = 7
        Me.txtStrongSuit.Text = ""
        '
        'picEmployee
        '
        Me.picEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picEmployee.Location = New System.Drawing.Point(555, 19)
        Me.picEmployee.Name = "picEmployee"
        Me.picEmployee.Size = New System.Drawing.Size(97, 128)
        Me.picEmployee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmployee.TabIndex = 28
        Me.picEmployee.TabStop = False
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(183, 119)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 13)
        Me.Label27.TabIndex = 26
        Me.Label27.Text = "入职日期"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(195, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "职称"
        '
        'cboMarried
        '
        Me.cboMarried.Items.AddRange(New Object() {"未婚", "已婚", "离异", "丧偶"})
        Me.cboMarried.Location = New System.Drawing.Point(449, 68)
        Me.cboMarried.Name = "cboMarried"
        Me.cboMarried.Size = New System.Drawing.Size(99, 20)
        Me.cboMarried.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(377, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 14)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "婚姻状况"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(390, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 14)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "籍贯"
        '
        'txtBirthplace
        '
        Me.txtBirthplace.Location = New System.Drawing.Point(449, 43)
        Me.txtBirthplace.Name = "txtBirthplace"
        Me.txtBirthplace.Size = New System.Drawing.Size(99, 21)
        Me.txtBirthplace.TabIndex = 16
        Me.txtBirthplace.Text = ""
        '
        'cboPolitical
        '
        Me.cboPolitical.Items.AddRange(New Object() {"党员", "团员", "民主党派", "其他"})
        Me.cboPolitical.Location = New System.Drawing.Point(449, 91)
        Me.cboPolitical.Name = "cboPolitical"
        Me.cboPolitical.Size = New System.Drawing.Size(99, 20)
        Me.cboPolitical.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(390, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 14)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "民族"
        '
        'txtNationality
        '
        Me.txtNationality.Location = New System.Drawing.Point(449, 19)
        Me.txtNationality.Name = "txtNationality"
        Me.txtNationality.Size = New System.Drawing.Size(99, 21)
        Me.txtNationality.TabIndex = 15
        Me.txtNationality.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(377, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 14)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "政治面貌"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(5, 142)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 14)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "身份证号"
        '
        'cboSex
        '
        Me.cboSex.Items.AddRange(New Object() {"男", "女"})
        Me.cboSex.Location = New System.Drawing.Point(64, 91)
        Me.cboSex.Name = "cboSex"
        Me.cboSex.Size = New System.Drawing.Size(106, 20)
        Me.cboSex.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(167, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 18)
        Me.Label6.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 14)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "性别"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(195, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "职位"
        '
        'txtPersonalID
        '
        Me.txtPersonalID.Location = New System.Drawing.Point(64, 138)
        Me.txtPersonalID.Name = "txtPersonalID"
        Me.txtPersonalID.Size = New System.Drawing.Size(106, 21)
        Me.txtPersonalID.TabIndex = 5
        Me.txtPersonalID.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(195, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "部门"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "姓名"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(64, 43)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(106, 21)
        Me.txtName.TabIndex = 1
        Me.txtName.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "员工编号"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(64, 19)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(106, 21)
        Me.txtNumber.TabIndex = 0
        Me.txtNumber.Text = ""
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TabControlEmployee)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 230)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(662, 278)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "其它资料"
        '
        'TabControlEmployee
        '
        Me.TabControlEmployee.AllowDrop = True
        Me.TabControlEmployee.Controls.Add(Me.TabEducation)
        Me.TabControlEmployee.Controls.Add(Me.TabExperience)
        Me.TabControlEmployee.Controls.Add(Me.TabSocietyRelation)
        Me.TabControlEmployee.Controls.Add(Me.TabRewards)
        Me.TabControlEmployee.Controls.Add(Me.TabTraining)
        Me.TabControlEmployee.Controls.Add(Me.TabTransfer)
        Me.TabControlEmployee.Controls.Add(Me.TabWelfare)
        Me.TabControlEmployee.Controls.Add(Me.TabContact)
        Me.TabControlEmployee.Controls.Add(Me.TabOther)
        Me.TabControlEmployee.Location = New System.Drawing.Point(10, 17)
        Me.TabControlEmployee.Multiline = True
        Me.TabControlEmployee.Name = "TabControlEmployee"
        Me.TabControlEmployee.SelectedIndex = 0
        Me.TabControlEmployee.Size = New System.Drawing.Size(641, 251)
        Me.TabControlEmployee.TabIndex = 0
        '
        'TabEducation
        '
        Me.TabEducation.Controls.Add(Me.GroupBox6)
        Me.TabEducation.Controls.Add(Me.GroupBox3)
        Me.TabEducation.Location = New System.Drawing.Point(4, 21)
        Me.TabEducation.Name = "TabEducation"
        Me.TabEducation.Size = New System.Drawing.Size(633, 226)
        Me.TabEducation.TabIndex = 0
        Me.TabEducation.Text = "教育背景"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtThirdSpecialty)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.txtSecondSpecialty)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.txtFirstSpecialty)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.cboThirdBachelor)
        Me.GroupBox6.Controls.Add(Me.txtThirdGraduationDate)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.txtThirdSchool)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.cboSecondBachelor)
        Me.GroupBox6.Controls.Add(Me.txtSecondGraduationDate)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.txtSecondSchool)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.cboFirstBachelor)
        Me.GroupBox6.Controls.Add(Me.txtFirstGraduationDate)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.txtFirstSchool)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Location = New System.Drawing.Point(11, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(611, 98)
        Me.GroupBox6.TabIndex = 46
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "学历教育"
        '
        'txtThirdSpecialty
        '
        Me.txtThirdSpecialty.Location = New System.Drawing.Point(180, 68)
        Me.txtThirdSpecialty.Name = "txtThirdSpecialty"
        Me.txtThirdSpecialty.Size = New System.Drawing.Size(84, 21)
        Me.txtThirdSpecialty.TabIndex = 33
        Me.txtThirdSpecialty.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(147, 70)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(35, 15)
        Me.Label32.TabIndex = 98
        Me.Label32.Text = "专业"
        '
        'txtSecondSpecialty
        '
        Me.txtSecondSpecialty.Location = New System.Drawing.Point(180, 43)
        Me.txtSecondSpecialty.Name = "txtSecondSpecialty"
        Me.txtSecondSpecialty.Size = New System.Drawing.Size(84, 21)
        Me.txtSecondSpecialty.TabIndex = 29
        Me.txtSecondSpecialty.Text = ""
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(147, 46)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(35, 15)
        Me.Label31.TabIndex = 96
        Me.Label31.Text = "专业"
        '
        'txtFirstSpecialty
        '
        Me.txtFirstSpecialty.Location = New System.Drawing.Point(180, 19)
        Me.txtFirstSpecialty.Name = "txtFirstSpecialty"
        Me.txtFirstSpecialty.Size = New System.Drawing.Size(85, 21)
        Me.txtFirstSpecialty.TabIndex = 25
        Me.txtFirstSpecialty.Text = ""
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(147, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 15)
        Me.Label30.TabIndex = 94
        Me.Label30.Text = "专业"
        '
        'cboThirdBachelor
        '
        Me.cboThirdBachelor.Items.AddRange(New Object() {"小学", "初中", "高中", "中专/技校", "大专", "本科", "硕士", "博士", "博士后"})
        Me.cboThirdBachelor.Location = New System.Drawing.Point(67, 68)
        Me.cboThirdBachelor.Name = "cboThirdBachelor"
        Me.cboThirdBachelor.Size = New System.Drawing.Size(76, 20)
        Me.cboThirdBachelor.TabIndex = 32
        '
        'txtThirdGraduationDate
        '
        Me.txtThirdGraduationDate.Location = New System.Drawing.Point(521, 69)
        Me.txtThirdGraduationDate.Name = "txtThirdGraduationDate"
        Me.txtThirdGraduationDate.Size = New System.Drawing.Size(78, 21)
        Me.txtThirdGraduationDate.TabIndex = 35
        Me.txtThirdGraduationDate.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(461, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 15)
        Me.Label19.TabIndex = 91
        Me.Label19.Text = "毕业时间"
        '
        'txtThirdSchool
        '
        Me.txtThirdSchool.Location = New System.Drawing.Point(325, 69)
        Me.txtThirdSchool.Name = "txtThirdSchool"
        Me.txtThirdSchool.Size = New System.Drawing.Size(133, 21)
        Me.txtThirdSchool.TabIndex = 34
        Me.txtThirdSchool.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(267, 71)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 15)
        Me.Label20.TabIndex = 89
        Me.Label20.Text = "毕业院校"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(9, 70)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 15)
        Me.Label21.TabIndex = 88
        Me.Label21.Text = "其它学历"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cboSecondBachelor
        '
        Me.cboSecondBachelor.Items.AddRange(New Object() {"小学", "初中", "高中", "中专/技校", "大专", "本科", "硕士", "博士", "博士后"})
        Me.cboSecondBachelor.Location = New System.Drawing.Point(67, 43)
        Me.cboSecondBachelor.Name = "cboSecondBachelor"
        Me.cboSecondBachelor.Size = New System.Drawing.Size(76, 20)
        Me.cboSecondBachelor.TabIndex = 28
        '
        'txtSecondGraduationDate
        '
        Me.txtSecondGraduationDate.Location = New System.Drawing.Point(521, 44)
        Me.txtSecondGraduationDate.Name = "txtSecondGraduationDate"
        Me.txtSecondGraduationDate.Size = New System.Drawing.Size(78, 21)
        Me.txtSecondGraduationDate.TabIndex = 31
        Me.txtSecondGraduationDate.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(461, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 15)
        Me.Label16.TabIndex = 85
        Me.Label16.Text = "毕业时间"
        '
        'txtSecondSchool
        '
        Me.txtSecondSchool.Location = New System.Drawing.Point(325, 44)
        Me.txtSecondSchool.Name = "txtSecondSchool"
        Me.txtSecondSchool.Size = New System.Drawing.Size(133, 21)
        Me.txtSecondSchool.TabIndex = 30
        Me.txtSecondSchool.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(267, 46)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 15)
        Me.Label17.TabIndex = 83
        Me.Label17.Text = "毕业院校"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(9, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 15)
        Me.Label18.TabIndex = 82
        Me.Label18.Text = "其它学历"
        '
        'cboFirstBachelor
        '
        Me.cboFirstBachelor.Items.AddRange(New Object() {"文盲", "小学", "初中", "高中", "中专/技校", "大专", "本科", "硕士", "博士", "博士后"})
        Me.cboFirstBachelor.Location = New System.Drawing.Point(67, 19)
        Me.cboFirstBachelor.Name = "cboFirstBachelor"
        Me.cboFirstBachelor.Size = New System.Drawing.Size(76, 20)
        Me.cboFirstBachelor.TabIndex = 24
        '
        'txtFirstGraduationDate
        '
        Me.txtFirstGraduationDate.Location = New System.Drawing.Point(521, 20)
        Me.txtFirstGraduationDate.Name = "txtFirstGraduationDate"
        Me.txtFirstGraduationDate.Size = New System.Drawing.Size(78, 21)
        Me.txtFirstGraduationDate.TabIndex = 27
        Me.txtFirstGraduationDate.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(461, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 15)
        Me.Label15.TabIndex = 79
        Me.Label15.Text = "毕业时间"
        '
        'txtFirstSchool
        '
        Me.txtFirstSchool.Location = New System.Drawing.Point(325, 20)
        Me.txtFirstSchool.Name = "txtFirstSchool"
        Me.txtFirstSchool.Size = New System.Drawing.Size(133, 21)
        Me.txtFirstSchool.TabIndex = 26
        Me.txtFirstSchool.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(267, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 15)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "毕业院校"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(9, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 15)
        Me.Label13.TabIndex = 76
        Me.Label13.Text = "最高学历"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtOtherEducation)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(611, 102)
        Me.GroupBox3.TabIndex = 45
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "其它接受教育经历"
        '
        'txtOtherEducation
        '
        Me.txtOtherEducation.Location = New System.Drawing.Point(15, 21)
        Me.txtOtherEducation.Multiline = True
        Me.txtOtherEducation.Name = "txtOtherEducation"
        Me.txtOtherEducation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOtherEducation.Size = New System.Drawing.Size(580, 66)
        Me.txtOtherEducation.TabIndex = 36
        Me.txtOtherEducation.Text = ""
        '
        'TabExperience
        '
        Me.TabExperience.Controls.Add(Me.btnWorkExperienceDelete)
        Me.TabExperience.Controls.Add(Me.btnWorkExperienceAdd)
        Me.TabExperience.Controls.Add(Me.DataGridExperience)
        Me.TabExperience.Location = New System.Drawing.Point(4, 21)
        Me.TabExperience.Name = "TabExperience"
        Me.TabExperience.Size = New System.Drawing.Size(633, 226)
        Me.TabExperience.TabIndex = 1
        Me.TabExperience.Text = "工作经历"
        '
        'btnWorkExperienceDelete
        '
        Me.btnWorkExperienceDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnWorkExperienceDelete.Location = New System.Drawing.Point(559, 199)
        Me.btnWorkExperienceDelete.Name = "btnWorkExperienceDelete"
        Me.btnWorkExperienceDelete.Size = New System.Drawing.Size(60, 22)
        Me.btnWorkExperienceDelete.TabIndex = 41
        Me.btnWorkExperienceDelete.Text = "删除"
        '
        'btnWorkExperienceAdd
        '
        Me.btnWorkExperienceAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnWorkExperienceAdd.Location = New System.Drawing.Point(497, 199)
        Me.btnWorkExperienceAdd.Name = "btnWorkExperienceAdd"
        Me.btnWorkExperienceAdd.Size = New System.Drawing.Size(60, 22)
        Me.btnWorkExperienceAdd.TabIndex = 40
        Me.btnWorkExperienceAdd.Text = "添加"
        '
        'DataGridExperience
        '
        Me.DataGridExperience.DataMember = ""
        Me.DataGridExperience.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridExperience.Location = New System.Drawing.Point(14, 9)
        Me.DataGridExperience.Name = "DataGridExperience"
        Me.DataGridExperience.ReadOnly = True
        Me.DataGridExperience.RowHeaderWidth = 15
        Me.DataGridExperience.Size = New System.Drawing.Size(605, 184)
        Me.DataGridExperience.TabIndex = 39
        '
        'TabSocietyRelation
        '
        Me.TabSocietyRelation.Controls.Add(Me.btnSocialRelationDelete)
        Me.TabSocietyRelation.Controls.Add(Me.btnSocialRelationAdd)
        Me.TabSocietyRelation.Controls.Add(Me.DataGridSocietyRelation)
        Me.TabSocietyRelation.Location = New System.Drawing.Point(4, 21)
        Me.TabSocietyRelation.Name = "TabSocietyRelation"
        Me.TabSocietyRelation.Size = New System.Drawing.Size(633, 226)
        Me.TabSocietyRelation.TabIndex = 8
        Me.TabSocietyRelation.Text = "社会关系"
        '
        'btnSocialRelationDelete
        '
        Me.btnSocialRelationDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSocialRelationDelete.Location = New System.Drawing.Point(560, 198)
        Me.btnSocialRelationDelete.Name = "btnSocialRelationDelete"
        Me.btnSocialRelationDelete.Size = New System.Drawing.Size(60, 22)
        Me.btnSocialRelationDelete.TabIndex = 40
        Me.btnSocialRelationDelete.Text = "删除"
        '
        'btnSocialRelationAdd
        '
        Me.btnSocialRelationAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSocialRelationAdd.Location = New System.Drawing.Point(496, 198)
        Me.btnSocialRelationAdd.Name = "btnSocialRelationAdd"
        Me.btnSocialRelationAdd.Size = New System.Drawing.Size(60, 22)
        Me.btnSocialRelationAdd.TabIndex = 39
        Me.btnSocialRelationAdd.Text = "添加"
        '
        'DataGridSocietyRelation
        '
        Me.DataGridSocietyRelation.DataMember = ""
        Me.DataGridSocietyRelation.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSocietyRelation.Location = New System.Drawing.Point(14, 10)
        Me.DataGridSocietyRelation.Name = "DataGridSocietyRelation"
        Me.DataGridSocietyRelation.ReadOnly = True
        Me.DataGridSocietyRelation.RowHeaderWidth = 15
        Me.DataGridSocietyRelation.Size = New System.Drawing.Size(606, 184)
        Me.DataGridSocietyRelation.TabIndex = 1
        '
        'TabRewards
        '
        Me.TabRewards.Controls.Add(Me.DataGridRewards)
        Me.TabRewards.Location = New System.Drawing.Point(4, 21)
        Me.TabRewards.Name = "TabRewards"
        Me.TabRewards.Size = New System.Drawing.Size(633, 226)
        Me.TabRewards.TabIndex = 3
        Me.TabRewards.Text = "奖惩考核"
        '
        'DataGridRewards
        '
        Me.DataGridRewards.DataMember = ""
        Me.DataGridRewards.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridRewards.Location = New System.Drawing.Point(14, 10)
        Me.DataGridRewards.Name = "DataGridRewards"
        Me.DataGridRewards.ReadOnly = True
        Me.DataGridRewards.RowHeaderWidth = 15
        Me.DataGridRewards.Size = New System.Drawing.Size(605, 206)
        Me.DataGridRewards.TabIndex = 1
        '
        'TabTraining
        '
        Me.TabTraining.Controls.Add(Me.DataGridTraining)
        Me.TabTraining.Location = New System.Drawing.Point(4, 21)
        Me.TabTraining.Name = "TabTraining"
        Me.TabTraining.Size = New System.Drawing.Size(633, 226)
        Me.TabTraining.TabIndex = 7
        Me.TabTraining.Text = "培训纪录"
        '
        'DataGridTraining
        '
        Me.DataGridTraining.DataMember = ""
        Me.DataGridTraining.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTraining.Location = New System.Drawing.Point(14, 11)
        Me.DataGridTraining.Name = "DataGridTraining"
        Me.DataGridTraining.ReadOnly = True
        Me.DataGridTraining.RowHeaderWidth = 15
        Me.DataGridTraining.Size = New System.Drawing.Size(606, 205)
        Me.DataGridTraining.TabIndex = 1
        '
        'TabTransfer
        '
        Me.TabTransfer.Controls.Add(Me.DataGridTransfer)
        Me.TabTransfer.Location = New System.Drawing.Point(4, 21)
        Me.TabTransfer.Name = "TabTransfer"
        Me.TabTransfer.Size = New System.Drawing.Size(633, 226)
        Me.TabTransfer.TabIndex = 9
        Me.TabTransfer.Text = "调动记录"
        '
        'DataGridTransfer
        '
        Me.DataGridTransfer.DataMember = ""
        Me.DataGridTransfer.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTransfer.Location = New System.Drawing.Point(14, 12)
        Me.DataGridTransfer.Name = "DataGridTransfer"
        Me.DataGridTransfer.ReadOnly = True
        Me.DataGridTransfer.RowHeaderWidth = 15
        Me.DataGridTransfer.Size = New System.Drawing.Size(605, 204)
        Me.DataGridTransfer.TabIndex = 1
        '
        'TabWelfare
        '
        Me.TabWelfare.Controls.Add(Me.GroupBox4)
        Me.TabWelfare.Location = New System.Drawing.Point(4, 21)
        Me.TabWelfare.Name = "TabWelfare"
        Me.TabWelfare.Size = New System.Drawing.Size(633, 226)
        Me.TabWelfare.TabIndex = 4
        Me.TabWelfare.Text = "工资福利"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.txtHouseFundNumber)
        Me.GroupBox4.Controls.Add(Me.txtWelfareOther)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.txtMedicalNumber)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.txtSocietyNumber)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.txtSalaryBank)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.txtSalaryBankNumber)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.txtSalary)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(607, 210)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(6, 77)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(73, 13)
        Me.Label40.TabIndex = 107
        Me.Label40.Text = "公积金帐号"
        '
        'txtHouseFundNumber
        '
        Me.txtHouseFundNumber.Location = New System.Drawing.Point(81, 75)
        Me.txtHouseFundNumber.Name = "txtHouseFundNumber"
        Me.txtHouseFundNumber.Size = New System.Drawing.Size(512, 21)
        Me.txtHouseFundNumber.TabIndex = 99
        Me.txtHouseFundNumber.Text = ""
        '
        'txtWelfareOther
        '
        Me.txtWelfareOther.Location = New System.Drawing.Point(81, 104)
        Me.txtWelfareOther.Multiline = True
        Me.txtWelfareOther.Name = "txtWelfareOther"
        Me.txtWelfareOther.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWelfareOther.Size = New System.Drawing.Size(512, 93)
        Me.txtWelfareOther.TabIndex = 100
        Me.txtWelfareOther.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(35, 107)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(44, 13)
        Me.Label42.TabIndex = 106
        Me.Label42.Text = "备 注"
        '
        'txtMedicalNumber
        '
        Me.txtMedicalNumber.Location = New System.Drawing.Point(412, 45)
        Me.txtMedicalNumber.Name = "txtMedicalNumber"
        Me.txtMedicalNumber.Size = New System.Drawing.Size(181, 21)
        Me.txtMedicalNumber.TabIndex = 98
        Me.txtMedicalNumber.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(354, 49)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(60, 13)
        Me.Label41.TabIndex = 105
        Me.Label41.Text = "医保帐号"
        '
        'txtSocietyNumber
        '
        Me.txtSocietyNumber.Location = New System.Drawing.Point(81, 46)
        Me.txtSocietyNumber.Name = "txtSocietyNumber"
        Me.txtSocietyNumber.Size = New System.Drawing.Size(262, 21)
        Me.txtSocietyNumber.TabIndex = 97
        Me.txtSocietyNumber.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(18, 51)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(61, 13)
        Me.Label39.TabIndex = 104
        Me.Label39.Text = "社保帐号"
        '
        'txtSalaryBank
        '
        Me.txtSalaryBank.Location = New System.Drawing.Point(207, 18)
        Me.txtSalaryBank.Name = "txtSalaryBank"
        Me.txtSalaryBank.Size = New System.Drawing.Size(136, 21)
        Me.txtSalaryBank.TabIndex = 95
        Me.txtSalaryBank.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(148, 22)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 13)
        Me.Label38.TabIndex = 103
        Me.Label38.Text = "代发银行"
        '
        'txtSalaryBankNumber
        '
        Me.txtSalaryBankNumber.Location = New System.Drawing.Point(412, 17)
        Me.txtSalaryBankNumber.Name = "txtSalaryBankNumber"
        Me.txtSalaryBankNumber.Size = New System.Drawing.Size(181, 21)
        Me.txtSalaryBankNumber.TabIndex = 96
        Me.txtSalaryBankNumber.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(354, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 13)
        Me.Label36.TabIndex = 102
        Me.Label36.Text = "银行帐号"
        '
        'txtSalary
        '
        Me.txtSalary.Location = New System.Drawing.Point(81, 17)
        Me.txtSalary.Name = "txtSalary"
        Me.txtSalary.Size = New System.Drawing.Size(62, 21)
        Me.txtSalary.TabIndex = 94
        Me.txtSalary.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(35, 23)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(44, 13)
        Me.Label37.TabIndex = 101
        Me.Label37.Text = "工 资"
        '
        'TabContact
        '
        Me.TabContact.Controls.Add(Me.GroupBox7)
        Me.TabContact.Location = New System.Drawing.Point(4, 21)
        Me.TabContact.Name = "TabContact"
        Me.TabContact.Size = New System.Drawing.Size(633, 226)
        Me.TabContact.TabIndex = 2
        Me.TabContact.Text = "联系方式"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtContactOther)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.txtEmail)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.txtMobilePhone)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.txtHomePhone)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.txtPostCode)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.txtHomeAddress)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 5)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(611, 214)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        '
        'txtContactOther
        '
        Me.txtContactOther.Location = New System.Drawing.Point(83, 116)
        Me.txtContactOther.Multiline = True
        Me.txtContactOther.Name = "txtContactOther"
        Me.txtContactOther.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtContactOther.Size = New System.Drawing.Size(530, 85)
        Me.txtContactOther.TabIndex = 65
        Me.txtContactOther.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(24, 117)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 11)
        Me.Label29.TabIndex = 68
        Me.Label29.Text = "其 它"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(67, 84)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(531, 21)
        Me.txtEmail.TabIndex = 64
        Me.txtEmail.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 11)
        Me.Label26.TabIndex = 66
        Me.Label26.Text = "电子邮件"
        '
        'txtMobilePhone
        '
        Me.txtMobilePhone.Location = New System.Drawing.Point(67, 53)
        Me.txtMobilePhone.Name = "txtMobilePhone"
        Me.txtMobilePhone.Size = New System.Drawing.Size(234, 21)
        Me.txtMobilePhone.TabIndex = 62
        Me.txtMobilePhone.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(23, 55)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 11)
        Me.Label25.TabIndex = 64
        Me.Label25.Text = "手 机"
        '
        'txtHomePhone
        '
        Me.txtHomePhone.Location = New System.Drawing.Point(369, 53)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Size = New System.Drawing.Size(228, 21)
        Me.txtHomePhone.TabIndex = 63
        Me.txtHomePhone.Text = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(307, 57)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(62, 11)
        Me.Label24.TabIndex = 62
        Me.Label24.Text = "住宅电话"
        '
        'txtPostCode
        '
        Me.txtPostCode.Location = New System.Drawing.Point(526, 22)
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(71, 21)
        Me.txtPostCode.TabIndex = 61
        Me.txtPostCode.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(490, 28)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 11)
        Me.Label23.TabIndex = 60
        Me.Label23.Text = "邮编"
        '
        'txtHomeAddress
        '
        Me.txtHomeAddress.Location = New System.Drawing.Point(67, 22)
        Me.txtHomeAddress.Name = "txtHomeAddress"
        Me.txtHomeAddress.Size = New System.Drawing.Size(410, 21)
        Me.txtHomeAddress.TabIndex = 60
        Me.txtHomeAddress.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(23, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 11)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "住 址"
        '
        'TabOther
        '
        Me.TabOther.Controls.Add(Me.txtEmployeeOther)
        Me.TabOther.Location = New System.Drawing.Point(4, 21)
        Me.TabOther.Name = "TabOther"
        Me.TabOther.Size = New System.Drawing.Size(633, 226)
        Me.TabOther.TabIndex = 6
        Me.TabOther.Text = "  备 注  "
        '
        'txtEmployeeOther
        '
        Me.txtEmployeeOther.Location = New System.Drawing.Point(11, 13)
        Me.txtEmployeeOther.Multiline = True
        Me.txtEmployeeOther.Name = "txtEmployeeOther"
        Me.txtEmployeeOther.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmployeeOther.Size = New System.Drawing.Size(607, 201)
        Me.txtEmployeeOther.TabIndex = 70
        Me.txtEmployeeOther.Text = ""
        '
        'btnNext
        '
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNext.ImageIndex = 2
        Me.btnNext.Location = New System.Drawing.Point(364, 520)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(76, 38)
        Me.btnNext.TabIndex = 5
        Me.btnNext.Text = "下一条"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrevious
        '
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrevious.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrevious.ImageIndex = 3
        Me.btnPrevious.Location = New System.Drawing.Point(284, 520)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(76, 38)
        Me.btnPrevious.TabIndex = 4
        Me.btnPrevious.Text = "上一条"
        Me.btnPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLast
        '
        Me.btnLast.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLast.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLast.ImageIndex = 5
        Me.btnLast.Location = New System.Drawing.Point(444, 520)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(76, 38)
        Me.btnLast.TabIndex = 6
        Me.btnLast.Text = "最 后"
        Me.btnLast.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 0
        Me.btnSave.Location = New System.Drawing.Point(524, 520)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(76, 38)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "保 存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFirst
        '
        Me.btnFirst.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFirst.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFirst.ImageIndex = 4
        Me.btnFirst.Location = New System.Drawing.Point(204, 520)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(76, 38)
        Me.btnFirst.TabIndex = 3
        Me.btnFirst.Text = "最 前"
        Me.btnFirst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 1
        Me.btnExit.Location = New System.Drawing.Point(604, 520)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(76, 38)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = " 退 出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmEmployee
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(699, 573)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnLast)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnFirst)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmployee"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "职员信息"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControlEmployee.ResumeLayout(False)
        Me.TabEducation.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabExperience.ResumeLayout(False)
        CType(Me.DataGridExperience, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSocietyRelation.ResumeLayout(False)
        CType(Me.DataGridSocietyRelation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRewards.ResumeLayout(False)
        CType(Me.DataGridRewards, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTraining.ResumeLayout(False)
        CType(Me.DataGridTraining, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTransfer.ResumeLayout(False)
        CType(Me.DataGridTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabWelfare.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabContact.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.TabOther.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
