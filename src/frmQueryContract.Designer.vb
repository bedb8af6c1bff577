Partial Class frmQueryContract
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents RadioToday As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents RadioContractEndDate As System.Windows.Forms.RadioButton
    Friend WithEvents RadioContractStartDate As System.Windows.Forms.RadioButton
    Friend WithEvents RadioThisMonth As System.Windows.Forms.RadioButton
    Friend WithEvents RadioNextMonth As System.Windows.Forms.RadioButton
    Friend WithEvents DatePickerEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents DatePickerStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBoxDate As System.Windows.Forms.GroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQueryContract))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioNextMonth = New System.Windows.Forms.RadioButton
        Me.RadioContractEndDate = New System.Windows.Forms.RadioButton
        Me.RadioContractStartDate = New System.Windows.Forms.RadioButton
        Me.RadioThisMonth = New System.Windows.Forms.RadioButton
        Me.RadioToday = New System.Windows.Forms.RadioButton
        Me.btnExit = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnQuery = New System.Windows.Forms.Button
        Me.GroupBoxDate = New System.Windows.Forms.GroupBox
        Me.DatePickerStart = New System.Windows.Forms.DateTimePicker
        Me.DatePickerEnd = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioNextMonth)
        Me.GroupBox1.Controls.Add(Me.RadioContractEndDate)
        Me.GroupBox1.Controls.Add(Me.RadioContractStartDate)
        Me.GroupBox1.Controls.Add(Me.RadioThisMonth)
        Me.GroupBox1.Controls.Add(Me.RadioToday)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 73)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "查询类型"
        '
        'RadioNextMonth
        '
        Me.RadioNextMonth.Location = New System.Drawing.Point(289, 16)
        Me.RadioNextMonth.Name = "RadioNextMonth"
        Me.RadioNextMonth.Size = New System.Drawing.Size(121, 19)
        Me.RadioNextMonth.TabIndex = 4
        Me.RadioNextMonth.Text = "下月合同到期员工"
        '
        'RadioContractEndDate
        '
        Me.RadioContractEndDate.Location = New System.Drawing.Point(155, 44)
        Me.RadioContractEndDate.Name = "RadioContractEndDate"
        Me.RadioContractEndDate.Size = New System.Drawing.Size(147, 19)
        Me.RadioContractEndDate.TabIndex = 3
        Me.RadioContractEndDate.Text = "按合同终止日期查询"
        '
        'RadioContractStartDate
        '
        Me.RadioContractStartDate.Location = New System.Drawing.Point(15, 44)
        Me.RadioContractStartDate.Name = "RadioContractStartDate"
        Me.RadioContractStartDate.Size = New System.Drawing.Size(137, 19)
        Me.RadioContractStartDate.TabIndex = 2
        Me.RadioContractStartDate.Text = "按合同开始日期查询"
        '
        'RadioThisMonth
        '
        Me.RadioThisMonth.Location = New System.Drawing.Point(155, 16)
        Me.RadioThisMonth.Name = "RadioThisMonth"
        Me.RadioThisMonth.Size = New System.Drawing.Size(128, 19)
        Me.RadioThisMonth.TabIndex = 1
        Me.RadioThisMonth.Text = "本月合同到期员工"
        '
        'RadioToday
        '
        Me.RadioToday.Location = New System.Drawing.Point(15, 17)
        Me.RadioToday.Name = "RadioToday"
        Me.RadioToday.Size = New System.Drawing.Size(130, 19)
        Me.RadioToday.TabIndex = 0
        Me.RadioToday.Text = "本日合同到期员工"
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 1
        Me.btnExit.Location = New System.Drawing.Point(369, 144)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(63, 26)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "取 消"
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
        Me.btnQuery.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.ImageIndex = 0
        Me.btnQuery.Location = New System.Drawing.Point(303, 144)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(63, 26)
        Me.btnQuery.TabIndex = 6
        Me.btnQuery.Text = "查 询"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxDate
        '
        Me.GroupBoxDate.Controls.Add(Me.DatePickerStart)
        Me.GroupBoxDate.Controls.Add(Me.DatePickerEnd)
        Me.GroupBoxDate.Controls.Add(Me.Label8)
        Me.GroupBoxDate.Controls.Add(Me.Label54)
        Me.GroupBoxDate.Location = New System.Drawing.Point(17, 86)
        Me.GroupBoxDate.Name = "GroupBoxDate"
        Me.GroupBoxDate.Size = New System.Drawing.Size(415, 49)
        Me.GroupBoxDate.TabIndex = 53
        Me.GroupBoxDate.TabStop = False
        Me.GroupBoxDate.Text = "合同日期"
        '
        'DatePickerStart
        '
        Me.DatePickerStart.CustomFormat = "yyyy-MM-dd"
        Me.DatePickerStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePickerStart.Location = New System.Drawing.Point(34, 18)
        Me.DatePickerStart.Name = "DatePickerStart"
        Me.DatePickerStart.Size = New System.Drawing.Size(137, 21)
        Me.DatePickerStart.TabIndex = 58
        '
        'DatePickerEnd
        '
        Me.DatePickerEnd.CustomFormat = "yyyy-MM-dd"
        Me.DatePickerEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePickerEnd.Location = New System.Drawing.Point(197, 18)
        Me.DatePickerEnd.Name = "DatePickerEnd"
        Me.DatePickerEnd.Size = New System.Drawing.Size(137, 21)
        Me.DatePickerEnd.TabIndex = 57
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(14, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 14)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "从"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(176, 21)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(17, 14)
        Me.Label54.TabIndex = 56
        Me.Label54.Text = "到"
        '
        'frmQueryContract
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(450, 184)
        Me.Controls.Add(Me.GroupBoxDate)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnQuery)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQueryContract"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "员工合同查询"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBoxDate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
