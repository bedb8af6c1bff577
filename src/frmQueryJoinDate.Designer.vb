Partial Public Class frmQueryJoinDate
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents DatePickerStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents DatePickerEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    'Windows Form 设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意：以下过程是 Windows Form 设计器所必需的
    '可以使用 Windows Form 设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQueryJoinDate))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.DatePickerEnd = New System.Windows.Forms.DateTimePicker
        Me.btnExit = New System.Windows.Forms.Button
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnQuery = New System.Windows.Forms.Button
        Me.DatePickerStart = New System.Windows.Forms.DateTimePicker
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Controls.Add(Me.DatePickerEnd)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(299, 54)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "入职日期"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(14, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 14)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "从"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(154, 26)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(20, 14)
        Me.Label54.TabIndex = 56
        Me.Label54.Text = "到"
        '
        'DatePickerEnd
        '
        Me.DatePickerEnd.CustomFormat = "yyyy-MM-dd"
        Me.DatePickerEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePickerEnd.Location = New System.Drawing.Point(173, 21)
        Me.DatePickerEnd.Name = "DatePickerEnd"
        Me.DatePickerEnd.Size = New System.Drawing.Size(114, 21)
        Me.DatePickerEnd.TabIndex = 59
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 0
        Me.btnExit.Location = New System.Drawing.Point(250, 71)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(64, 26)
        Me.btnExit.TabIndex = 55
        Me.btnExit.Text = "取 消"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnQuery
        '
        Me.btnQuery.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.ImageIndex = 1
        Me.btnQuery.Location = New System.Drawing.Point(183, 71)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(64, 26)
        Me.btnQuery.TabIndex = 54
        Me.btnQuery.Text = "查 询"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DatePickerStart
        '
        Me.DatePickerStart.CustomFormat = "yyyy-MM-dd"
        Me.DatePickerStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePickerStart.Location = New System.Drawing.Point(50, 30)
        Me.DatePickerStart.Name = "DatePickerStart"
        Me.DatePickerStart.Size = New System.Drawing.Size(114, 21)
        Me.DatePickerStart.TabIndex = 60
        Me.DatePickerStart.Value = New Date(2005, 5, 4, 0, 0, 0, 0)
        '
        'frmQueryJoinDate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(329, 108)
        Me.Controls.Add(Me.DatePickerStart)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnQuery)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQueryJoinDate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "入职日期查询"
        Me.TopMost = True
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
