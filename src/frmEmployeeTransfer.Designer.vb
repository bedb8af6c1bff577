Partial Class frmEmployeeTransfer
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
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboOriginalDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents cboTransferDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents cboOriginalPosition As System.Windows.Forms.ComboBox
    Friend WithEvents cboTransferPosition As System.Windows.Forms.ComboBox
    Friend WithEvents txtTransferReason As System.Windows.Forms.TextBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents txtTransferDate As System.Windows.Forms.DateTimePicker
    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEmployeeTransfer))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtTransferReason = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboTransferPosition = New System.Windows.Forms.ComboBox
        Me.cboOriginalPosition = New System.Windows.Forms.ComboBox
        Me.cboTransferDepartment = New System.Windows.Forms.ComboBox
        Me.cboOriginalDepartment = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboEmployeeName = New System.Windows.Forms.ComboBox
        Me.cboEmployeeNumber = New System.Windows.Forms.ComboBox
        Me.txtOther = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTransferDate = New System.Windows.Forms.DateTimePicker
        Me.btnExit = New System.Windows.Forms.Button
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTransferReason)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cboTransferPosition)
        Me.GroupBox1.Controls.Add(Me.cboOriginalPosition)
        Me.GroupBox1.Controls.Add(Me.cboTransferDepartment)
        Me.GroupBox1.Controls.Add(Me.cboOriginalDepartment)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboEmployeeName)
        Me.GroupBox1.Controls.Add(Me.cboEmployeeNumber)
        Me.GroupBox1.Controls.Add(Me.txtOther)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtTransferDate)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(402, 187)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "员工调动信息"
        '
        'txtTransferReason
        '
        Me.txtTransferReason.Location = New System.Drawing.Point(272, 45)
        Me.txtTransferReason.Name = "txtTransferReason"
        Me.txtTransferReason.Size = New System.Drawing.Size(113, 21)
        Me.txtTransferReason.TabIndex = 108
        Me.txtTransferReason.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(201, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 14)
        Me.Label9.TabIndex = 107
        Me.Label9.Text = "调动原因"
        '
        'cboTransferPosition
        '
        Me.cboTransferPosition.Location = New System.Drawing.Point(272, 96)
        Me.cboTransferPosition.Name = "cboTransferPosition"
        Me.cboTransferPosition.Size = New System.Drawing.Size(113, 20)
        Me.cboTransferPosition.TabIndex = 106
        '
        'cboOriginalPosition
        '
        Me.cboOriginalPosition.Location = New System.Drawing.Point(79, 96)
        Me.cboOriginalPosition.Name = "cboOriginalPosition"
        Me.cboOriginalPosition.Size = New System.Drawing.Size(112, 20)
        Me.cboOriginalPosition.TabIndex = 105
        '
        'cboTransferDepartment
        '
        Me.cboTransferDepartment.Location = New System.Drawing.Point(272, 71)
        Me.cboTransferDepartment.Name = "cboTransferDepartment"
        Me.cboTransferDepartment.Size = New System.Drawing.Size(113, 20)
        Me.cboTransferDepartment.TabIndex = 104
        '
        'cboOriginalDepartment
        '
        Me.cboOriginalDepartment.Location = New System.Drawing.Point(79, 71)
        Me.cboOriginalDepartment.Name = "cboOriginalDepartment"
        Me.cboOriginalDepartment.Size = New System.Drawing.Size(112, 20)
        Me.cboOriginalDepartment.TabIndex = 103
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(201, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 14)
        Me.Label7.TabIndex = 102
        Me.Label7.Text = "调动后职位"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(9, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 14)
        Me.Label8.TabIndex = 99
        Me.Label8.Text = "调动前职位"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(201, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 14)
        Me.Label5.TabIndex = 98
        Me.Label5.Text = "调动后部门"
        '
        'cboEmployeeName
        '
        Me.cboEmployeeName.Location = New System.Drawing.Point(272, 20)
        Me.cboEmployeeName.Name = "cboEmployeeName"
        Me.cboEmployeeName.Size = New System.Drawing.Size(113, 20)
        Me.cboEmployeeName.TabIndex = 96
        '
        'cboEmployeeNumber
        '
        Me.cboEmployeeNumber.Location = New System.Drawing.Point(79, 20)
        Me.cboEmployeeNumber.Name = "cboEmployeeNumber"
        Me.cboEmployeeNumber.Size = New System.Drawing.Size(112, 20)
        Me.cboEmployeeNumber.TabIndex = 95
        '
        'txtOther
        '
        Me.txtOther.Location = New System.Drawing.Point(79, 121)
        Me.txtOther.Multiline = True
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(306, 51)
        Me.txtOther.TabIndex = 93
        Me.txtOther.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(27, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 14)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "备注"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(201, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 14)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "员工姓名"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 14)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "员工编号"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 14)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "调动前部门"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 14)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "调动日期"
        '
        'txtTransferDate
        '
        Me.txtTransferDate.CustomFormat = "yyyy-MM-dd"
        Me.txtTransferDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtTransferDate.Location = New System.Drawing.Point(79, 45)
        Me.txtTransferDate.Name = "txtTransferDate"
        Me.txtTransferDate.Size = New System.Drawing.Size(112, 21)
        Me.txtTransferDate.TabIndex = 94
        Me.txtTransferDate.Value = New Date(2005, 5, 4, 0, 0, 0, 0)
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 0
        Me.btnExit.Location = New System.Drawing.Point(356, 207)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(64, 26)
        Me.btnExit.TabIndex = 93
        Me.btnExit.Text = "   退出"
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
        Me.btnSave.ImageIndex = 1
        Me.btnSave.Location = New System.Drawing.Point(288, 207)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(64, 26)
        Me.btnSave.TabIndex = 92
        Me.btnSave.Text = "   保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmEmployeeTransfer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(438, 247)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmployeeTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "员工调动"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
