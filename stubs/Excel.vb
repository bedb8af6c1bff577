' Stand-in for Excel automation (Excel is a host program that is not here). It keeps the values
' the program writes to the cells; when the program makes Excel visible, each open workbook's
' sheet1 is written to BookN.txt in the working directory (N in the order the workbooks were added
' in this run), one line a row, the cells separated by tabs. Formatting calls do nothing.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Namespace Excel

    Public Class Application
        Private ReadOnly books As New Workbooks()

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return books
            End Get
        End Property

        ' The cells of the sheet of the workbook just added.
        Public ReadOnly Property Cells As Range
            Get
                Return books.Last.Worksheets("sheet1").Cells
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                ' This always reads False, whereas Excel reports whether its window is shown.
                ' Every True written saves the files again.
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    For Each book As Workbook In books.Added
                        book.Worksheets("sheet1").Save(book.Name & ".txt")
                    Next
                End If
            End Set
        End Property
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private Shared iAdded As Integer = 0
        Friend ReadOnly Added As New List(Of Workbook)

        Public Function Add() As Workbook
            iAdded += 1
            Added.Add(New Workbook("Book" & iAdded))
            Return Last
        End Function

        Friend ReadOnly Property Last As Workbook
            Get
                Return Added(Added.Count - 1)
            End Get
        End Property
    End Class

    Public Class Workbook
        Public ReadOnly Name As String
        Private ReadOnly sheets As New Sheets()

        Friend Sub New(ByVal bookName As String)
            Name = bookName
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return sheets
            End Get
        End Property
    End Class

    Public Class Sheets
        Private ReadOnly byName As New Dictionary(Of String, Worksheet)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal name As Object) As Worksheet
            Get
                ' Any name yields a sheet, created empty on first use, whereas Excel fails for a
                ' sheet that does not exist. Names here match regardless of case.
                If Not byName.ContainsKey(CStr(name)) Then byName(CStr(name)) = New Worksheet()
                Return byName(CStr(name))
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly Values As New Dictionary(Of Point, Object)
        Private ReadOnly whole As Range

        Public Sub New()
            whole = New Range(Me)
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return whole
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return whole
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return whole
            End Get
        End Property

        Public Function Range(ByVal cell1 As Object, ByVal cell2 As Object) As Range
            Return New Range(Me)
        End Function

        Friend Sub Save(ByVal fileName As String)
            Dim text As New StringBuilder()
            Dim lastRow, lastColumn As Integer
            For Each p As Point In Values.Keys
                lastRow = Math.Max(lastRow, p.X)
                lastColumn = Math.Max(lastColumn, p.Y)
            Next
            For r As Integer = 1 To lastRow
                For c As Integer = 1 To lastColumn
                    If c > 1 Then text.Append(vbTab)
                    If Values.ContainsKey(New Point(r, c)) Then text.Append(CStr(Values(New Point(r, c))))
                Next
                text.AppendLine()
            Next
            File.WriteAllText(fileName, text.ToString())
        End Sub
    End Class

    Public Class Range
        Private ReadOnly sheet As Worksheet

        Friend Sub New(ByVal owner As Worksheet)
            sheet = owner
        End Sub

        ' Cells(row, column): reading gives the cell, writing sets its value.
        Default Public Property Item(ByVal row As Object, ByVal column As Object) As Object
            Get
                ' Reading gives a new range over the whole sheet rather than the single cell as in
                ' Excel, so Font or Borders set through it go to a fresh object each time.
                Return New Range(sheet)
            End Get
            Set(ByVal value As Object)
                sheet.Values(New Point(CInt(row), CInt(column))) = If(IsDBNull(value), "", value)
            End Set
        End Property

        Public ReadOnly Property Font As New Font()
        Public ReadOnly Property Borders As New Borders()

        Public Sub [Select]()
        End Sub

        Public Sub AutoFit()
        End Sub
    End Class

    Public Class Font
        Public Property Name As String
    End Class

    Public Class Borders
        Public Property LineStyle As Object
    End Class

End Namespace
