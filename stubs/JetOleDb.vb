' Stand-in for the Access (Jet) OLE DB provider, which Mono lacks: the connection opens the SQLite
' file named by Data Source, and each command is handed on to SQLite (Mono.Data.Sqlite) after the
' Access-only forms that the program sends are turned into SQLite. The Jet password is not applied.
Imports System.Data.Common
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace JetOleDb

    Public Class OleDbConnection
        Inherits DbConnection
        Friend Inner As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetDateFunction))
            SqliteFunction.RegisterFunction(GetType(DateDiffFunction))
            SqliteFunction.RegisterFunction(GetType(DatePartFunction))
        End Sub

        Public Overrides Property ConnectionString As String = ""

        Public Overrides Sub Open()
            Dim builder As New DbConnectionStringBuilder()
            builder.ConnectionString = ConnectionString
            ' Only Data Source is taken from the connection string; the provider and the Jet
            ' password are ignored. FailIfMissing makes a missing file fail to open, as Jet does,
            ' instead of SQLite creating an empty database.
            Inner = New SqliteConnection("Data Source=" & CStr(builder("Data Source")) & ";FailIfMissing=True")
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then Inner.Close()
            Inner = Nothing
        End Sub

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, Inner.State)
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    Public Class OleDbCommand
        Inherits DbCommand
        Private ReadOnly inner As New SqliteCommand()
        Private jetConnection As OleDbConnection

        Public Sub New(ByVal query As String, ByVal connection As OleDbConnection)
            CommandText = query
            jetConnection = connection
        End Sub

        Public Overrides Property CommandText As String
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return jetConnection
            End Get
            Set(ByVal value As DbConnection)
                jetConnection = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return inner.Parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return inner.CreateParameter()
        End Function

        Private Function Prepared() As SqliteCommand
            inner.Connection = jetConnection.Inner
            inner.CommandText = Translate(CommandText)
            Return inner
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return Prepared().ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Prepared().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Prepared().ExecuteScalar()
        End Function

        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Sub Cancel()
        End Sub

        ' Access SQL into SQLite: "delete * from"; Date() as today's local date; a DatePart
        ' compared with quoted numbers compares as numbers; a #date# literal becomes a sortable
        ' date, and the column compared with it is read as a date. Quoted strings are left alone.
        Friend Shared Function Translate(ByVal sql As String) As String
            sql = Regex.Replace(sql, "(?i)\bdelete\s+\*\s+from\b", "delete from")
            sql = Regex.Replace(sql, "(?i)\bdate\(\)", "date('now','localtime')")
            ' Jet compares these itself, whereas SQLite ranks any number below any text. So
            ' datepart('m',Birthday)='3' becomes datepart('m',Birthday)=3 to match the number the
            ' registered datepart returns.
            sql = Regex.Replace(sql, "(?i)(datepart\('\w+',\w+\)\s*(?:=|between)\s*)'(\d+)'(?:(\s+and\s+)'(\d+)')?", "$1$2$3$4")
            ' An example where the current culture reads both literals as those dates: Birthday
            ' between #2020/1/1# and #2020/12/31# becomes jetdate(Birthday) between '2020-01-01
            ' 00:00:00' and '2020-12-31 00:00:00', so both sides compare as sortable text.
            Return Regex.Replace(sql, "'(?:[^']|'')*'|(?:(\w+)(\s*[<>=]+\s*|\s+between\s+))?#([^#']+)#(?:(\s+and\s+)#([^#']+)#)?", _
                Function(m As Match)
                    If Not m.Groups(3).Success Then Return m.Value
                    Dim s As String = If(m.Groups(1).Success, "jetdate(" & m.Groups(1).Value & ")" & m.Groups(2).Value, "") & DateLiteral(m.Groups(3).Value)
                    If m.Groups(4).Success Then s &= m.Groups(4).Value & DateLiteral(m.Groups(5).Value)
                    Return s
                End Function)
        End Function

        Private Shared Function DateLiteral(ByVal text As String) As String
            Return "'" & SortableDate(text) & "'"
        End Function

        ' The text a date is stored as (the current culture's short date) read as a date, or Nothing.
        Friend Shared Function ReadDate(ByVal value As Object) As Object
            Dim d As Date
            ' A null or unreadable value gives Nothing, which the SQL functions below return to
            ' SQLite as NULL.
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            If Date.TryParse(CStr(value), CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function

        Friend Shared Function SortableDate(ByVal value As Object) As String
            Dim d As Object = ReadDate(value)
            If d Is Nothing Then Return Nothing
            Return CDate(d).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function
    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New(ByVal query As String, ByVal connection As OleDbConnection)
            SelectCommand = New OleDbCommand(query, connection)
        End Sub

        ' The program shows what it fills in read-only grids. Mono's DataGrid fails on entering an
        ' empty grid whose rows may be added to, so the filled tables take no new rows from a grid.
        Public Overrides Function Fill(ByVal dataSet As DataSet) As Integer
            Fill = MyBase.Fill(dataSet)
            For Each table As DataTable In dataSet.Tables
                table.DefaultView.AllowNew = False
            Next
        End Function
    End Class

    <SqliteFunction(Name:="jetdate", Arguments:=1, FuncType:=FunctionType.Scalar)> _
    Public Class JetDateFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return OleDbCommand.SortableDate(args(0))
        End Function
    End Class

    ' DateDiff(interval, date1, date2) as Access counts it: for 'yyyy' the difference of calendar years.
    <SqliteFunction(Name:="datediff", Arguments:=3, FuncType:=FunctionType.Scalar)> _
    Public Class DateDiffFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d1 As Object = OleDbCommand.ReadDate(args(1))
            Dim d2 As Object = OleDbCommand.ReadDate(args(2))
            If d1 Is Nothing OrElse d2 Is Nothing Then Return Nothing
            Return DateAndTime.DateDiff(CStr(args(0)), CDate(d1), CDate(d2))
        End Function
    End Class

    <SqliteFunction(Name:="datepart", Arguments:=2, FuncType:=FunctionType.Scalar)> _
    Public Class DatePartFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Object = OleDbCommand.ReadDate(args(1))
            If d Is Nothing Then Return Nothing
            Return DateAndTime.DatePart(CStr(args(0)), CDate(d))
        End Function
    End Class

End Namespace
