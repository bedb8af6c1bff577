<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrainee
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

    '窗体上必需
    '可以使用 Windows 窗体设计器修改它。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTrainingFee As System.Windows.Forms.TextBox
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboEmployeeNumber As System.Windows.Forms.ComboBox
    Friend WithEvents cboEmployeeName As System.Windows.Forms.ComboBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTrainee))
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboEmployeeNumber = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboEmployeeName = New System.Windows.Forms.ComboBox()
        Me.txtTrainingFee = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 1
        Me.btnSave.Location = New System.Drawing.Point(229, 133)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(64, 26)
        Me.btnSave.TabIndex = 6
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
        Me.btnExit.ImageIndex = 0
        Me.btnExit.Location = New System.Drawing.Point(300, 133)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(64, 26)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "退 出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtOther)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboEmployeeNumber)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboEmployeeName)
        Me.GroupBox1.Controls.Add(Me.txtTrainingFee)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtResult)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(347, 114)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "参加培训员工信息"
        '
        'txtOther
        '
        Me.txtOther.Location = New System.Drawing.Point(233, 81)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(99, 21)
        Me.txtOther.TabIndex = 5
        Me.txtOther.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(190, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 14)
        Me.Label5.TabIndex = 93
        Me.Label5.Text = "备注"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(11, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 14)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = "培训结果"
        '
        'cboEmployeeNumber
        '
        Me.cboEmployeeNumber.Location = New System.Drawing.Point(69, 23)
        Me.cboEmployeeNumber.Name = "cboEmployeeNumber"
        Me.cboEmployeeNumber.Size = New System.Drawing.Size(102, 20)
        Me.cboEmployeeNumber.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 14)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "员工编号"
        '
        'cboEmployeeName
        '
        Me.cboEmployeeName.Location = New System.Drawing.Point(233, 23)
        Me.cboEmployeeName.Name = "cboEmployeeName"
        Me.cboEmployeeName.Size = New System.Drawing.Size(99, 20)
        Me.cboEmployeeName.TabIndex = 2
        '
        'txtTrainingFee
        '
        Me.txtTrainingFee.Location = New System.Drawing.Point(69, 81)
        Me.txtTrainingFee.Name = "txtTrainingFee"
        Me.txtTrainingFee.TabIndex = 4
        Me.txtTrainingFee.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(11, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 14)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "培训费用"
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(69, 52)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(262, 21)
        Me.txtResult.TabIndex = 3
        Me.txtResult.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(178, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 14)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "员工姓名"
        '
        'frmTrainee
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(381, 172)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTrainee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "参加培训员工"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
