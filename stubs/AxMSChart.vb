' Stand-in for the MSChart ActiveX control (which needs Windows). No chart is drawn: it keeps what
' the program gives it and paints the title and, one a line, the label of each column.
Imports System.Collections.Generic
Imports System.ComponentModel

Namespace MSChart20Lib

    Public Enum VtChLocationType
        VtChLocationTypeRight = 3
    End Enum

End Namespace

Namespace AxMSChart20Lib

    Public Class AxMSChart
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly labels As New Dictionary(Of Integer, String)

        Public Property OcxState As AxHost.State
        Public Property DataSource As Object
        ''' <summary>
        ''' ChartData and DataSource are only stored here, so setting them draws nothing and leaves
        ''' ColumnCount unchanged, whereas the control builds its columns from that data.
        ''' </summary>
        Public Property ChartData As Object
        Public Property RowLabel As String
        Public Property Column As Integer = 1
        Public ReadOnly Property Title As New ChartTitle()
        Public ReadOnly Property Legend As New ChartLegend()

        Public Property ColumnCount As Integer
            Get
                Return iColumnCount
            End Get
            Set(ByVal value As Integer)
                iColumnCount = value
                Invalidate()
            End Set
        End Property
        Private iColumnCount As Integer

        ' The label of the column chosen by Column.
        Public Property ColumnLabel As String
            Get
                Return If(labels.ContainsKey(Column), labels(Column), "")
            End Get
            Set(ByVal value As String)
                labels(Column) = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim lines As New List(Of String)
            lines.Add(Title.Text)
            For i As Integer = 1 To ColumnCount
                lines.Add(If(labels.ContainsKey(i), labels(i), ""))
            Next
            e.Graphics.DrawString(String.Join(vbCrLf, lines.ToArray()), Font, Brushes.Black, 4, 4)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ChartTitle
        Public Property Text As String = ""
    End Class

    Public Class ChartLegend
        Public ReadOnly Property Location As New ChartLocation()
    End Class

    Public Class ChartLocation
        Public Property LocationType As MSChart20Lib.VtChLocationType
        Public Property Visible As Boolean
    End Class

End Namespace
