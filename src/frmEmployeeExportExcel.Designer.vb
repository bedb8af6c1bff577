<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployeeExportExcel
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents txt As System.Windows.Forms.GroupBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents chkEmail As System.Windows.Forms.CheckBox
    Friend WithEvents chkHomePhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkHomeAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkContractStartDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkContractStopDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkHuKou As System.Windows.Forms.CheckBox
    Friend WithEvents chkBachelor As System.Windows.Forms.CheckBox
    Friend WithEvents chkSalaryBank As System.Windows.Forms.CheckBox
    Friend WithEvents chkSocietyNumber As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedicalNumber As System.Windows.Forms.CheckBox
    Friend WithEvents chkHouseFundNumber As System.Windows.Forms.CheckBox
    Friend WithEvents chkPolitical As System.Windows.Forms.CheckBox
    Friend WithEvents chkContractNumber As System.Windows.Forms.CheckBox
    Friend WithEvents chkPassportDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkPassport As System.Windows.Forms.CheckBox
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition As System.Windows.Forms.CheckBox
    Friend WithEvents chkTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkComeDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkBirthday As System.Windows.Forms.CheckBox
    Friend WithEvents chkPersonalID As System.Windows.Forms.CheckBox
    Friend WithEvents chkStatus As System.Windows.Forms.CheckBox
    Friend WithEvents chkNationality As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarried As System.Windows.Forms.CheckBox
    Friend WithEvents chkForeignLanguage As System.Windows.Forms.CheckBox
    Friend WithEvents chkSex As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnglishName As System.Windows.Forms.CheckBox
    Friend WithEvents chkName As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmployeeNumber As System.Windows.Forms.CheckBox
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents chkMobilePhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkStrongSuit As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEmployeeExportExcel))
        Me.txt = New System.Windows.Forms.GroupBox()
        Me.chkEmail = New System.Windows.Forms.CheckBox()
        Me.chkMobilePhone = New System.Windows.Forms.CheckBox()
        Me.chkHomePhone = New System.Windows.Forms.CheckBox()
        Me.chkHomeAddress = New System.Windows.Forms.CheckBox()
        Me.chkContractStartDate = New System.Windows.Forms.CheckBox()
        Me.chkContractStopDate = New System.Windows.Forms.CheckBox()
        Me.chkHuKou = New System.Windows.Forms.CheckBox()
        Me.chkBachelor = New System.Windows.Forms.CheckBox()
        Me.chkSalaryBank = New System.Windows.Forms.CheckBox()
        Me.chkSocietyNumber = New System.Windows.Forms.CheckBox()
        Me.chkMedicalNumber = New System.Windows.Forms.CheckBox()
        Me.chkHouseFundNumber = New System.Windows.Forms.CheckBox()
        Me.chkPolitical = New System.Windows.Forms.CheckBox()
        Me.chkContractNumber = New System.Windows.Forms.CheckBox()
        Me.chkStrongSuit = New System.Windows.Forms.CheckBox()
        Me.chkPassportDate = New System.Windows.Forms.CheckBox()
        Me.chkPassport = New System.Windows.Forms.CheckBox()
        Me.chkDepartment = New System.Windows.Forms.CheckBox()
        Me.chkPosition = New System.Windows.Forms.CheckBox()
        Me.chkTitle = New System.Windows.Forms.CheckBox()
        Me.chkComeDate = New System.Windows.Forms.CheckBox()
        Me.chkBirthday = New System.Windows.Forms.CheckBox()
        Me.chkPersonalID = New System.Windows.Forms.CheckBox()
        Me.chkStatus = New System.Windows.Forms.CheckBox()
        Me.chkNationality = New System.Windows.Forms.CheckBox()
        Me.chkMarried = New System.Windows.Forms.CheckBox()
        Me.chkForeignLanguage = New System.Windows.Forms.CheckBox()
        Me.chkSex = New System.Windows.Forms.CheckBox()
        Me.chkEnglishName = New System.Windows.Forms.CheckBox()
        Me.chkName = New System.Windows.Forms.CheckBox()
        Me.chkEmployeeNumber = New System.Windows.Forms.CheckBox()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnAll = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.txt.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt
        '
        Me.txt.Controls.Add(Me.chkEmail)
        Me.txt.Controls.Add(Me.chkMobilePhone)
        Me.txt.Controls.Add(Me.chkHomePhone)
        Me.txt.Controls.Add(Me.chkHomeAddress)
        Me.txt.Controls.Add(Me.chkContractStartDate)
        Me.txt.Controls.Add(Me.chkContractStopDate)
        Me.txt.Controls.Add(Me.chkHuKou)
        Me.txt.Controls.Add(Me.chkBachelor)
        Me.txt.Controls.Add(Me.chkSalaryBank)
        Me.txt.Controls.Add(Me.chkSocietyNumber)
        Me.txt.Controls.Add(Me.chkMedicalNumber)
        Me.txt.Controls.Add(Me.chkHouseFundNumber)
        Me.txt.Controls.Add(Me.chkPolitical)
        Me.txt.Controls.Add(Me.chkContractNumber)
        Me.txt.Controls.Add(Me.chkStrongSuit)
        Me.txt.Controls.Add(Me.chkPassportDate)
        Me.txt.Controls.Add(Me.chkPassport)
        Me.txt.Controls.Add(Me.chkDepartment)
        Me.txt.Controls.Add(Me.chkPosition)
        Me.txt.Controls.Add(Me.chkTitle)
        Me.txt.Controls.Add(Me.chkComeDate)
        Me.txt.Controls.Add(Me.chkBirthday)
        Me.txt.Controls.Add(Me.chkPersonalID)
        Me.txt.Controls.Add(Me.chkStatus)
        Me.txt.Controls.Add(Me.chkNationality)
        Me.txt.Controls.Add(Me.chkMarried)
        Me.txt.Controls.Add(Me.chkForeignLanguage)
        Me.txt.Controls.Add(Me.chkSex)
        Me.txt.Controls.Add(Me.chkEnglishName)
        Me.txt.Controls.Add(Me.chkName)
        Me.txt.Controls.Add(Me.chkEmployeeNumber)
        Me.txt.Location = New System.Drawing.Point(17, 8)
        Me.txt.Name = "txt"
        Me.txt.Size = New System.Drawing.Size(302, 313)
        Me.txt.TabIndex = 0
        Me.txt.TabStop = False
        Me.txt.Text = "选择导出项目"
        '
        'chkEmail
        '
        Me.chkEmail.Location = New System.Drawing.Point(101, 152)
        Me.chkEmail.Name = "chkEmail"
        Me.chkEmail.Size = New System.Drawing.Size(84, 18)
        Me.chkEmail.TabIndex = 34
        Me.chkEmail.Text = "电子邮件"
        '
        'chkMobilePhone
        '
        Me.chkMobilePhone.Location = New System.Drawing.Point(14, 152)
        Me.chkMobilePhone.Name = "chkMobilePhone"
        Me.chkMobilePhone.Size = New System.Drawing.Size(76, 18)
        Me.chkMobilePhone.TabIndex = 33
        Me.chkMobilePhone.Text = "手机号码"
        '
        'chkHomePhone
        '
        Me.chkHomePhone.Location = New System.Drawing.Point(199, 152)
        Me.chkHomePhone.Name = "chkHomePhone"
        Me.chkHomePhone.Size = New System.Drawing.Size(79, 18)
        Me.chkHomePhone.TabIndex = 32
        Me.chkHomePhone.Text = "固定电话"
        '
        'chkHomeAddress
        '
        Me.chkHomeAddress.Location = New System.Drawing.Point(199, 126)
        Me.chkHomeAddress.Name = "chkHomeAddress"
        Me.chkHomeAddress.Size = New System.Drawing.Size(51, 18)
        Me.chkHomeAddress.TabIndex = 31
        Me.chkHomeAddress.Text = "住址"
        '
        'chkContractStartDate
        '
        Me.chkContractStartDate.Location = New System.Drawing.Point(101, 230)
        Me.chkContractStartDate.Name = "chkContractStartDate"
        Me.chkContractStartDate.Size = New System.Drawing.Size(99, 18)
        Me.chkContractStartDate.TabIndex = 30
        Me.chkContractStartDate.Text = "合同起始日期"
        '
        'chkContractStopDate
        '
        Me.chkContractStopDate.Location = New System.Drawing.Point(199, 230)
        Me.chkContractStopDate.Name = "chkContractStopDate"
        Me.chkContractStopDate.Size = New System.Drawing.Size(101, 18)
        Me.chkContractStopDate.TabIndex = 29
        Me.chkContractStopDate.Text = "合同终止日期"
        '
        'chkHuKou
        '
        Me.chkHuKou.Location = New System.Drawing.Point(101, 126)
        Me.chkHuKou.Name = "chkHuKou"
        Me.chkHuKou.Size = New System.Drawing.Size(94, 18)
        Me.chkHuKou.TabIndex = 28
        Me.chkHuKou.Text = "户口所在地"
        '
        'chkBachelor
        '
        Me.chkBachelor.Location = New System.Drawing.Point(14, 74)
        Me.chkBachelor.Name = "chkBachelor"
        Me.chkBachelor.Size = New System.Drawing.Size(52, 18)
        Me.chkBachelor.TabIndex = 27
        Me.chkBachelor.Text = "学历"
        '
        'chkSalaryBank
        '
        Me.chkSalaryBank.Location = New System.Drawing.Point(14, 256)
        Me.chkSalaryBank.Name = "chkSalaryBank"
        Me.chkSalaryBank.Size = New System.Drawing.Size(79, 18)
        Me.chkSalaryBank.TabIndex = 26
        Me.chkSalaryBank.Text = "工资帐号"
        '
        'chkSocietyNumber
        '
        Me.chkSocietyNumber.Location = New System.Drawing.Point(101, 256)
        Me.chkSocietyNumber.Name = "chkSocietyNumber"
        Me.chkSocietyNumber.Size = New System.Drawing.Size(83, 18)
        Me.chkSocietyNumber.TabIndex = 25
        Me.chkSocietyNumber.Text = "社保帐号"
        '
        'chkMedicalNumber
        '
        Me.chkMedicalNumber.Location = New System.Drawing.Point(199, 256)
        Me.chkMedicalNumber.Name = "chkMedicalNumber"
        Me.chkMedicalNumber.Size = New System.Drawing.Size(78, 18)
        Me.chkMedicalNumber.TabIndex = 24
        Me.chkMedicalNumber.Text = "医保帐号"
        '
        'chkHouseFundNumber
        '
        Me.chkHouseFundNumber.Location = New System.Drawing.Point(14, 282)
        Me.chkHouseFundNumber.Name = "chkHouseFundNumber"
        Me.chkHouseFundNumber.Size = New System.Drawing.Size(88, 18)
        Me.chkHouseFundNumber.TabIndex = 23
        Me.chkHouseFundNumber.Text = "公积金帐号"
        '
        'chkPolitical
        '
        Me.chkPolitical.Location = New System.Drawing.Point(199, 74)
        Me.chkPolitical.Name = "chkPolitical"
        Me.chkPolitical.Size = New System.Drawing.Size(77, 18)
        Me.chkPolitical.TabIndex = 21
        Me.chkPolitical.Text = "政治面貌"
        '
        'chkContractNumber
        '
        Me.chkContractNumber.Location = New System.Drawing.Point(14, 230)
        Me.chkContractNumber.Name = "chkContractNumber"
        Me.chkContractNumber.Size = New System.Drawing.Size(79, 18)
        Me.chkContractNumber.TabIndex = 19
        Me.chkContractNumber.Text = "合同编号"
        '
        'chkStrongSuit
        '
        Me.chkStrongSuit.Location = New System.Drawing.Point(199, 204)
        Me.chkStrongSuit.Name = "chkStrongSuit"
        Me.chkStrongSuit.Size = New System.Drawing.Size(53, 18)
        Me.chkStrongSuit.TabIndex = 18
        Me.chkStrongSuit.Text = "专长"
        '
        'chkPassportDate
        '
        Me.chkPassportDate.Location = New System.Drawing.Point(199, 100)
        Me.chkPassportDate.Name = "chkPassportDate"
        Me.chkPassportDate.Size = New System.Drawing.Size(88, 18)
        Me.chkPassportDate.TabIndex = 17
        Me.chkPassportDate.Text = "护照有效期"
        '
        'chkPassport
        '
        Me.chkPassport.Location = New System.Drawing.Point(101, 100)
        Me.chkPassport.Name = "chkPassport"
        Me.chkPassport.Size = New System.Drawing.Size(77, 18)
        Me.chkPassport.TabIndex = 16
        Me.chkPassport.Text = "护照号码"
        '
        'chkDepartment
        '
        Me.chkDepartment.Location = New System.Drawing.Point(14, 178)
        Me.chkDepartment.Name = "chkDepartment"
        Me.chkDepartment.Size = New System.Drawing.Size(52, 18)
        Me.chkDepartment.TabIndex = 15
        Me.chkDepartment.Text = "部门"
        '
        'chkPosition
        '
        Me.chkPosition.Location = New System.Drawing.Point(101, 178)
        Me.chkPosition.Name = "chkPosition"
        Me.chkPosition.Size = New System.Drawing.Size(54, 18)
        Me.chkPosition.TabIndex = 14
        Me.chkPosition.Text = "职位"
        '
        'chkTitle
        '
        Me.chkTitle.Location = New System.Drawing.Point(199, 178)
        Me.chkTitle.Name = "chkTitle"
        Me.chkTitle.Size = New System.Drawing.Size(53, 18)
        Me.chkTitle.TabIndex = 13
        Me.chkTitle.Text = "职称"
        '
        'chkComeDate
        '
        Me.chkComeDate.Location = New System.Drawing.Point(14, 204)
        Me.chkComeDate.Name = "chkComeDate"
        Me.chkComeDate.Size = New System.Drawing.Size(76, 18)
        Me.chkComeDate.TabIndex = 12
        Me.chkComeDate.Text = "入职时间"
        '
        'chkBirthday
        '
        Me.chkBirthday.Location = New System.Drawing.Point(101, 48)
        Me.chkBirthday.Name = "chkBirthday"
        Me.chkBirthday.Size = New System.Drawing.Size(54, 18)
        Me.chkBirthday.TabIndex = 11
        Me.chkBirthday.Text = "生日"
        '
        'chkPersonalID
        '
        Me.chkPersonalID.Location = New System.Drawing.Point(14, 100)
        Me.chkPersonalID.Name = "chkPersonalID"
        Me.chkPersonalID.Size = New System.Drawing.Size(87, 18)
        Me.chkPersonalID.TabIndex = 10
        Me.chkPersonalID.Text = "身份证号码"
        '
        'chkStatus
        '
        Me.chkStatus.Location = New System.Drawing.Point(101, 204)
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.Size = New System.Drawing.Size(91, 18)
        Me.chkStatus.TabIndex = 9
        Me.chkStatus.Text = "在职状态"
        '
        'chkNationality
        '
        Me.chkNationality.Location = New System.Drawing.Point(14, 126)
        Me.chkNationality.Name = "chkNationality"
        Me.chkNationality.Size = New System.Drawing.Size(52, 18)
        Me.chkNationality.TabIndex = 8
        Me.chkNationality.Text = "籍贯"
        '
        'chkMarried
        '
        Me.chkMarried.Location = New System.Drawing.Point(199, 48)
        Me.chkMarried.Name = "chkMarried"
        Me.chkMarried.Size = New System.Drawing.Size(78, 18)
        Me.chkMarried.TabIndex = 7
        Me.chkMarried.Text = "婚姻状况"
        '
        'chkForeignLanguage
        '
        Me.chkForeignLanguage.Location = New System.Drawing.Point(101, 74)
        Me.chkForeignLanguage.Name = "chkForeignLanguage"
        Me.chkForeignLanguage.Size = New System.Drawing.Size(77, 18)
        Me.chkForeignLanguage.TabIndex = 5
        Me.chkForeignLanguage.Text = "外语水平"
        '
        'chkSex
        '
        Me.chkSex.Location = New System.Drawing.Point(14, 48)
        Me.chkSex.Name = "chkSex"
        Me.chkSex.Size = New System.Drawing.Size(52, 18)
        Me.chkSex.TabIndex = 3
        Me.chkSex.Text = "性别"
        '
        'chkEnglishName
        '
        Me.chkEnglishName.Location = New System.Drawing.Point(199, 22)
        Me.chkEnglishName.Name = "chkEnglishName"
        Me.chkEnglishName.Size = New System.Drawing.Size(71, 18)
        Me.chkEnglishName.TabIndex = 2
        Me.chkEnglishName.Text = "英文名"
        '
        'chkName
        '
        Me.chkName.Location = New System.Drawing.Point(101, 22)
        Me.chkName.Name = "chkName"
        Me.chkName.Size = New System.Drawing.Size(54, 18)
        Me.chkName.TabIndex = 1
        Me.chkName.Text = "姓名"
        '
        'chkEmployeeNumber
        '
        Me.chkEmployeeNumber.Location = New System.Drawing.Point(14, 22)
        Me.chkEmployeeNumber.Name = "chkEmployeeNumber"
        Me.chkEmployeeNumber.Size = New System.Drawing.Size(81, 18)
        Me.chkEmployeeNumber.TabIndex = 0
        Me.chkEmployeeNumber.Text = "员工编号"
        '
        'btnExport
        '
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.ImageIndex = 0
        Me.btnExport.Location = New System.Drawing.Point(185, 332)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(64, 28)
        Me.btnExport.TabIndex = 5
        Me.btnExport.Text = "   导出"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 1
        Me.btnExit.Location = New System.Drawing.Point(255, 332)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(64, 28)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "   退出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAll
        '
        Me.btnAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAll.ImageIndex = 2
        Me.btnAll.Location = New System.Drawing.Point(115, 332)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(64, 28)
        Me.btnAll.TabIndex = 7
        Me.btnAll.Text = "   全选"
        Me.btnAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(120, 131)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(90, 18)
        Me.CheckBox1.TabIndex = 28
        Me.CheckBox1.Text = "户口所在地"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(218, 235)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(98, 18)
        Me.CheckBox2.TabIndex = 29
        Me.CheckBox2.Text = "合同终止日期"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(120, 235)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(98, 18)
        Me.CheckBox3.TabIndex = 30
        Me.CheckBox3.Text = "合同起始日期"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(218, 131)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(48, 18)
        Me.CheckBox4.TabIndex = 31
        Me.CheckBox4.Text = "住址"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(218, 157)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(76, 18)
        Me.CheckBox5.TabIndex = 32
        Me.CheckBox5.Text = "固定电话"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(33, 157)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(74, 18)
        Me.CheckBox6.TabIndex = 33
        Me.CheckBox6.Text = "手机号码"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(120, 157)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(80, 18)
        Me.CheckBox7.TabIndex = 34
        Me.CheckBox7.Text = "电子邮件"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(120, 53)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(50, 18)
        Me.CheckBox8.TabIndex = 11
        Me.CheckBox8.Text = "生日"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(33, 105)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(85, 18)
        Me.CheckBox9.TabIndex = 10
        Me.CheckBox9.Text = "身份证号码"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(120, 209)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(87, 18)
        Me.CheckBox10.TabIndex = 9
        Me.CheckBox10.Text = "在职状态"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(33, 131)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(50, 18)
        Me.CheckBox11.TabIndex = 8
        Me.CheckBox11.Text = "籍贯"
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(218, 53)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(75, 18)
        Me.CheckBox12.TabIndex = 7
        Me.CheckBox12.Text = "婚姻状况"
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(120, 79)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(73, 18)
        Me.CheckBox13.TabIndex = 5
        Me.CheckBox13.Text = "外语水平"
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(33, 53)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(50, 18)
        Me.CheckBox14.TabIndex = 3
        Me.CheckBox14.Text = "性别"
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(218, 27)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(68, 18)
        Me.CheckBox15.TabIndex = 2
        Me.CheckBox15.Text = "英文名"
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(120, 27)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(50, 18)
        Me.CheckBox16.TabIndex = 1
        Me.CheckBox16.Text = "姓名"
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(33, 27)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(70, 18)
        Me.CheckBox17.TabIndex = 0
        Me.CheckBox17.Text = "工号"
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(33, 209)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(74, 18)
        Me.CheckBox18.TabIndex = 12
        Me.CheckBox18.Text = "入职时间"
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(218, 183)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(50, 18)
        Me.CheckBox19.TabIndex = 13
        Me.CheckBox19.Text = "职称"
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(120, 183)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(50, 18)
        Me.CheckBox20.TabIndex = 14
        Me.CheckBox20.Text = "职位"
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(33, 183)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(50, 18)
        Me.CheckBox21.TabIndex = 15
        Me.CheckBox21.Text = "部门"
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(120, 105)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(73, 18)
        Me.CheckBox22.TabIndex = 16
        Me.CheckBox22.Text = "护照号码"
        '
        'CheckBox23
        '
        Me.CheckBox23.Location = New System.Drawing.Point(218, 105)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(85, 18)
        Me.CheckBox23.TabIndex = 17
        Me.CheckBox23.Text = "护照有效期"
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(218, 209)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(50, 18)
        Me.CheckBox24.TabIndex = 18
        Me.CheckBox24.Text = "专长"
        '
        'CheckBox25
        '
        Me.CheckBox25.Location = New System.Drawing.Point(33, 235)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(77, 18)
        Me.CheckBox25.TabIndex = 19
        Me.CheckBox25.Text = "合同编号"
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(218, 79)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(74, 18)
        Me.CheckBox26.TabIndex = 21
        Me.CheckBox26.Text = "政治面貌"
        '
        'CheckBox27
        '
        Me.CheckBox27.Location = New System.Drawing.Point(33, 287)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(86, 18)
        Me.CheckBox27.TabIndex = 23
        Me.CheckBox27.Text = "公积金帐号"
        '
        'CheckBox28
        '
        Me.CheckBox28.Location = New System.Drawing.Point(218, 261)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(75, 18)
        Me.CheckBox28.TabIndex = 24
        Me.CheckBox28.Text = "医保帐号"
        '
        'CheckBox29
        '
        Me.CheckBox29.Location = New System.Drawing.Point(120, 261)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(79, 18)
        Me.CheckBox29.TabIndex = 25
        Me.CheckBox29.Text = "社保帐号"
        '
        'CheckBox30
        '
        Me.CheckBox30.Location = New System.Drawing.Point(33, 261)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(77, 18)
        Me.CheckBox30.TabIndex = 26
        Me.CheckBox30.Text = "工资帐号"
        '
        'CheckBox31
        '
        Me.CheckBox31.Location = New System.Drawing.Point(33, 79)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(50, 18)
        Me.CheckBox31.TabIndex = 27
        Me.CheckBox31.Text = "学历"
        '
        'frmEmployeeExportExcel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(336, 376)
        Me.Controls.Add(Me.btnAll)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.txt)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.CheckBox13)
        Me.Controls.Add(Me.CheckBox14)
        Me.Controls.Add(Me.CheckBox15)
        Me.Controls.Add(Me.CheckBox16)
        Me.Controls.Add(Me.CheckBox17)
        Me.Controls.Add(Me.CheckBox18)
        Me.Controls.Add(Me.CheckBox19)
        Me.Controls.Add(Me.CheckBox20)
        Me.Controls.Add(Me.CheckBox21)
        Me.Controls.Add(Me.CheckBox22)
        Me.Controls.Add(Me.CheckBox23)
        Me.Controls.Add(Me.CheckBox24)
        Me.Controls.Add(Me.CheckBox25)
        Me.Controls.Add(Me.CheckBox26)
        Me.Controls.Add(Me.CheckBox27)
        Me.Controls.Add(Me.CheckBox28)
        Me.Controls.Add(Me.CheckBox29)
        Me.Controls.Add(Me.CheckBox30)
        Me.Controls.Add(Me.CheckBox31)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmployeeExportExcel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "导出数据"
        Me.TopMost = True
        Me.txt.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
