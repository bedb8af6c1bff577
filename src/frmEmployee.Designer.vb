Partial Class frmEmployee
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSecondGraduationDate As System.Windows.Forms.TextBox
    Friend WithEvents txtThirdSchool As System.Windows.Forms.TextBox
    Friend WithEvents txtThirdGraduationDate As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstSpecialty As System.Windows.Forms.TextBox
    Friend WithEvents txtSecondSpecialty As System.Windows.Forms.TextBox
    Friend WithEvents txtThirdSpecialty As System.Windows.Forms.TextBox
    Friend WithEvents cboFirstBachelor As System.Windows.Forms.ComboBox
    Friend WithEvents cboSecondBachelor As System.Windows.Forms.ComboBox
    Friend WithEvents cboThirdBachelor As System.Windows.Forms.ComboBox
    Friend WithEvents txtHukou As System.Windows.Forms.TextBox
    Friend WithEvents btnSocialRelationAdd As System.Windows.Forms.Button
    Friend WithEvents btnSocialRelationDelete As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtFirstGraduationDate As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFirstSchool As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtOtherEducation As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtContactOther As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents txtContractNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtHomeAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtHomePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtMobilePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeOther As System.Windows.Forms.TextBox
    Friend WithEvents TabEducation As System.Windows.Forms.TabPage
    Friend WithEvents TabExperience As System.Windows.Forms.TabPage
    Friend WithEvents TabSocietyRelation As System.Windows.Forms.TabPage
    Friend WithEvents TabTraining As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabRewards As System.Windows.Forms.TabPage
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TabWelfare As System.Windows.Forms.TabPage
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabTransfer As System.Windows.Forms.TabPage
    Friend WithEvents TabContact As System.Windows.Forms.TabPage
    Friend WithEvents TabOther As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DataGridSocietyRelation As System.Windows.Forms.DataGrid
    Friend WithEvents btnPhoto As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPhoto As System.Windows.Forms.TextBox
    Friend WithEvents picEmployee As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnWorkExperienceDelete As System.Windows.Forms.Button
    Friend WithEvents btnWorkExperienceAdd As System.Windows.Forms.Button
    Friend WithEvents DataGridExperience As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridRewards As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTraining As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTransfer As System.Windows.Forms.DataGrid
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtHouseFundNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtWelfareOther As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtMedicalNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtSocietyNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtSalaryBank As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSalaryBankNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtSalary As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtBirthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtComeDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtContractStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtContractEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabControlEmployee As System.Windows.Forms.TabControl
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtSecondSchool As System.Windows.Forms.TextBox
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtEnglishName As System.Windows.Forms.TextBox
    Friend WithEvents cboSex As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents cboTitle As System.Windows.Forms.ComboBox
    Friend WithEvents cboPosition As System.Windows.Forms.ComboBox
    Friend WithEvents txtPassportID As System.Windows.Forms.TextBox
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtStrongSuit As System.Windows.Forms.TextBox
    Friend WithEvents txtBirthplace As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtNationality As System.Windows.Forms.TextBox
    Friend WithEvents txtPassportDate As System.Windows.Forms.TextBox
    Friend WithEvents txtForeignLanguage As System.Windows.Forms.TextBox
    Friend WithEvents cboMarried As System.Windows.Forms.ComboBox
    Friend WithEvents cboPolitical As System.Windows.Forms.ComboBox
    Friend WithEvents txtPersonalID As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label

    Private iSocietyRelation As Integer
    Private iExperience As Integer

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
