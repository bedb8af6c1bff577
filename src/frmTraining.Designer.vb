Partial Public Class frmTraining
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddTrainee As System.Windows.Forms.Button
    Friend WithEvents btnDeleteTrainee As System.Windows.Forms.Button
    Friend WithEvents DataGridTrainee As System.Windows.Forms.DataGrid
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents group2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTrainingStopDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTrainingStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTrainingContent As System.Windows.Forms.TextBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents txtTrainingFee As System.Windows.Forms.TextBox
    Friend WithEvents txtTrainingMode As System.Windows.Forms.TextBox
    Friend WithEvents txtTrainingProvider As System.Windows.Forms.TextBox
    Friend WithEvents txtTrainingName As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTraining))
        Me.btnAddTrainee = New System.Windows.Forms.Button
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDeleteTrainee = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataGridTrainee = New System.Windows.Forms.DataGrid
        Me.group2 = New System.Windows.Forms.GroupBox
        Me.txtTrainingStopDate = New System.Windows.Forms.DateTimePicker
        Me.txtTrainingStartDate = New System.Windows.Forms.DateTimePicker
        Me.txtTrainingContent = New System.Windows.Forms.TextBox
        Me.txtOther = New System.Windows.Forms.TextBox
        Me.txtTrainingFee = New System.Windows.Forms.TextBox
        Me.txtTrainingMode = New System.Windows.Forms.TextBox
        Me.txtTrainingProvider = New System.Windows.Forms.TextBox
        Me.txtTrainingName = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridTrainee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.group2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAddTrainee
        '
        Me.btnAddTrainee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddTrainee.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddTrainee.ImageIndex = 0
        Me.btnAddTrainee.Location = New System.Drawing.Point(157, 411)
        Me.btnAddTrainee.Name = "btnAddTrainee"
        Me.btnAddTrainee.Size = New System.Drawing.Size(114, 28)
        Me.btnAddTrainee.TabIndex = 9
        Me.btnAddTrainee.Text = "   添加受训员工"
        Me.btnAddTrainee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnDeleteTrainee
        '
        Me.btnDeleteTrainee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteTrainee.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteTrainee.ImageIndex = 3
        Me.btnDeleteTrainee.Location = New System.Drawing.Point(276, 411)
        Me.btnDeleteTrainee.Name = "btnDeleteTrainee"
        Me.btnDeleteTrainee.Size = New System.Drawing.Size(113, 28)
        Me.btnDeleteTrainee.TabIndex = 10
        Me.btnDeleteTrainee.Text = "  删除受训员工"
        Me.btnDeleteTrainee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 2
        Me.btnExit.Location = New System.Drawing.Point(460, 411)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(61, 28)
        Me.btnExit.TabIndex = 12
        Me.btnExit.Text = "退出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 1
        Me.btnSave.Location = New System.Drawing.Point(394, 411)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(61, 28)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridTrainee)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 154)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(506, 248)
        Me.GroupBox1.TabIndex = 107
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "接受培训员工"
        '
        'DataGridTrainee
        '
        Me.DataGridTrainee.DataMember = ""
        Me.DataGridTrainee.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTrainee.Location = New System.Drawing.Point(13, 22)
        Me.DataGridTrainee.Name = "DataGridTrainee"
        Me.DataGridTrainee.ReadOnly = True
        Me.DataGridTrainee.RowHeaderWidth = 18
        Me.DataGridTrainee.Size = New System.Drawing.Size(479, 209)
        Me.DataGridTrainee.TabIndex = 0
        '
        'group2
        '
        Me.group2.Controls.Add(Me.txtTrainingStopDate)
        Me.group2.Controls.Add(Me.txtTrainingStartDate)
        Me.group2.Controls.Add(Me.txtTrainingContent)
        Me.group2.Controls.Add(Me.txtOther)
        Me.group2.Controls.Add(Me.txtTrainingFee)
        Me.group2.Controls.Add(Me.txtTrainingMode)
        Me.group2.Controls.Add(Me.txtTrainingProvider)
        Me.group2.Controls.Add(Me.txtTrainingName)
        Me.group2.Controls.Add(Me.Label11)
        Me.group2.Controls.Add(Me.Label10)
        Me.group2.Controls.Add(Me.Label9)
        Me.group2.Controls.Add(Me.Label8)
        Me.group2.Controls.Add(Me.Label7)
        Me.group2.Controls.Add(Me.Label5)
        Me.group2.Controls.Add(Me.Label3)
        Me.group2.Controls.Add(Me.Label2)
        Me.group2.Location = New System.Drawing.Point(15, 7)
        Me.group2.Name = "group2"
        Me.group2.Size = New System.Drawing.Size(506, 137)
        Me.group2.TabIndex = 108
        Me.group2.TabStop = False
        Me.group2.Text = "培训信息"
        '
        'txtTrainingStopDate
        '
        Me.txtTrainingStopDate.CustomFormat = "yyyy-MM-dd"
        Me.txtTrainingStopDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtTrainingStopDate.Location = New System.Drawing.Point(231, 77)
        Me.txtTrainingStopDate.Name = "txtTrainingStopDate"
        Me.txtTrainingStopDate.Size = New System.Drawing.Size(91, 21)
        Me.txtTrainingStopDate.TabIndex = 6
        Me.txtTrainingStopDate.Value = New Date(2005, 5, 4, 0, 0, 0, 0)
        '
        'txtTrainingStartDate
        '
        Me.txtTrainingStartDate.CustomFormat = "yyyy-MM-dd"
        Me.txtTrainingStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtTrainingStartDate.Location = New System.Drawing.Point(68, 77)
        Me.txtTrainingStartDate.Name = "txtTrainingStartDate"
        Me.txtTrainingStartDate.Size = New System.Drawing.Size(95, 21)
        Me.txtTrainingStartDate.TabIndex = 5
        Me.txtTrainingStartDate.Value = New Date(2005, 5, 4, 0, 0, 0, 0)
        '
        'txtTrainingContent
        '
        Me.txtTrainingContent.Location = New System.Drawing.Point(68, 50)
        Me.txtTrainingContent.Name = "txtTrainingContent"
        Me.txtTrainingContent.Size = New System.Drawing.Size(174, 21)
        Me.txtTrainingContent.TabIndex = 3
        Me.txtTrainingContent.Text = ""
        '
        'txtOther
        '
        Me.txtOther.Location = New System.Drawing.Point(68, 104)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(424, 21)
        Me.txtOther.TabIndex = 8
        Me.txtOther.Text = ""
        '
        'txtTrainingFee
        '
        Me.txtTrainingFee.Location = New System.Drawing.Point(401, 77)
        Me.txtTrainingFee.Name = "txtTrainingFee"
        Me.txtTrainingFee.Size = New System.Drawing.Size(91, 21)
        Me.txtTrainingFee.TabIndex = 7
        Me.txtTrainingFee.Text = ""
        '
        'txtTrainingMode
        '
        Me.txtTrainingMode.Location = New System.Drawing.Point(307, 50)
        Me.txtTrainingMode.Name = "txtTrainingMode"
        Me.txtTrainingMode.Size = New System.Drawing.Size(185, 21)
        Me.txtTrainingMode.TabIndex = 4
        Me.txtTrainingMode.Text = ""
        '
        'txtTrainingProvider
        '
        Me.txtTrainingProvider.Location = New System.Drawing.Point(307, 23)
        Me.txtTrainingProvider.Name = "txtTrainingProvider"
        Me.txtTrainingProvider.Size = New System.Drawing.Size(185, 21)
        Me.txtTrainingProvider.TabIndex = 2
        Me.txtTrainingProvider.Text = ""
        '
        'txtTrainingName
        '
        Me.txtTrainingName.Location = New System.Drawing.Point(68, 23)
        Me.txtTrainingName.Name = "txtTrainingName"
        Me.txtTrainingName.Size = New System.Drawing.Size(174, 21)
        Me.txtTrainingName.TabIndex = 1
        Me.txtTrainingName.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 122
        Me.Label11.Text = "培训内容"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(22, 108)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 120
        Me.Label10.Text = "备注"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(328, 81)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 118
        Me.Label9.Text = "总培训费用"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(246, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 116
        Me.Label8.Text = "培训方式"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(170, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "终止日期"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(247, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "培训单位"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "起始日期"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "培训名称"
        '
        'frmTraining
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(537, 454)
        Me.Controls.Add(Me.group2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnAddTrainee)
        Me.Controls.Add(Me.btnDeleteTrainee)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTraining"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "培训"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridTrainee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.group2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
