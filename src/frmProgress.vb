''' <summary>
''' Shows a progress bar whose maximum is read from iProgressMax when the form loads, with a step of
''' 1. Each UpdateProgress call advances it by one step until it reaches that maximum; after that,
''' further calls change nothing.
''' </summary>
Public Class frmProgress
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    Public Sub UpdateProgress()
        On Error Resume Next
        If ProgressBarExcel.Value <> ProgressBarExcel.Maximum Then
            ProgressBarExcel.PerformStep()
        End If
    End Sub

    Private Sub frmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ProgressBarExcel.Maximum = iProgressMax
        ProgressBarExcel.Step = 1
        ProgressBarExcel.BackColor = System.Drawing.Color.Blue
    End Sub
End Class
