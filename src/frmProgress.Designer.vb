Partial Class frmProgress

#Region " Windows 窗体设计器生成的代码 "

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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改该过程。
    Friend WithEvents ProgressBarExcel As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ProgressBarExcel = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'ProgressBarExcel
        '
        Me.ProgressBarExcel.Location = New System.Drawing.Point(10, 8)
        Me.ProgressBarExcel.Name = "ProgressBarExcel"
        Me.ProgressBarExcel.Size = New System.Drawing.Size(312, 22)
        Me.ProgressBarExcel.Step = 1
        Me.ProgressBarExcel.TabIndex = 0
        '
        'frmProgress
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(331, 40)
        Me.Controls.Add(Me.ProgressBarExcel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "正在导出数据,请稍后..."
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
