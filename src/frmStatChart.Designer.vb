Partial Class frmStatChart
#Region "Windows 窗体设计器生成的代码 "

	Public Sub New()

		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()

	End Sub

	'窗体重写 Dispose 以清理组件列表。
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
	Friend WithEvents MSChart As AxMSChart20Lib.AxMSChart
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnExport As System.Windows.Forms.Button

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStatChart))
        Me.MSChart = New AxMSChart20Lib.AxMSChart
        Me.btnExit = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExport = New System.Windows.Forms.Button
        CType(Me.MSChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MSChart
        '
        Me.MSChart.DataSource = Nothing
        Me.MSChart.Location = New System.Drawing.Point(19, 16)
        Me.MSChart.Name = "MSChart"
        Me.MSChart.OcxState = CType(resources.GetObject("MSChart.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MSChart.Size = New System.Drawing.Size(462, 323)
        Me.MSChart.TabIndex = 0
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 1
        Me.btnExit.Location = New System.Drawing.Point(409, 350)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(72, 26)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "退  出"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnExport
        '
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.ImageIndex = 0
        Me.btnExport.Location = New System.Drawing.Point(321, 350)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(82, 26)
        Me.btnExport.TabIndex = 8
        Me.btnExport.Text = "导出数据"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmStatChart
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(500, 393)
        Me.Controls.Add(Me.MSChart)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnExport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStatChart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "统计图表"
        Me.TopMost = True
        CType(Me.MSChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
