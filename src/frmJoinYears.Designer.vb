Partial Class frmJoinYears
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ChartJoinYears As AxMSChart20Lib.AxMSChart

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtJoinYears As System.Windows.Forms.TextBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmJoinYears))
        Me.ChartJoinYears = New AxMSChart20Lib.AxMSChart()
        Me.txtJoinYears = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        CType(Me.ChartJoinYears, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartJoinYears
        '
        Me.ChartJoinYears.DataSource = Nothing
        Me.ChartJoinYears.Location = New System.Drawing.Point(19, 37)
        Me.ChartJoinYears.Name = "ChartJoinYears"
        Me.ChartJoinYears.OcxState = CType(resources.GetObject("ChartJoinYears.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ChartJoinYears.Size = New System.Drawing.Size(460, 314)
        Me.ChartJoinYears.TabIndex = 0
        '
        'txtJoinYears
        '
        Me.txtJoinYears.Location = New System.Drawing.Point(88, 8)
        Me.txtJoinYears.Name = "txtJoinYears"
        Me.txtJoinYears.Size = New System.Drawing.Size(319, 21)
        Me.txtJoinYears.TabIndex = 1
        Me.txtJoinYears.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "工龄段(年)"
        '
        'btnModify
        '
        Me.btnModify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModify.ImageIndex = 2
        Me.btnModify.Location = New System.Drawing.Point(414, 5)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(65, 27)
        Me.btnModify.TabIndex = 3
        Me.btnModify.Text = "修 改"
        Me.btnModify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnExport
        '
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.ImageIndex = 1
        Me.btnExport.Location = New System.Drawing.Point(324, 362)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(82, 28)
        Me.btnExport.TabIndex = 6
        Me.btnExport.Text = "导出数据"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 0
        Me.btnExit.Location = New System.Drawing.Point(411, 362)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(68, 28)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "退 出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmJoinYears
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(499, 404)
        Me.Controls.Add(Me.ChartJoinYears)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtJoinYears)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmJoinYears"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "员工工龄统计"
        CType(Me.ChartJoinYears, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
