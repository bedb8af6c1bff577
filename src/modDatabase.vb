Option Strict On

Imports JetOleDb

Module modDatabase
    Public jetConn As New OleDbConnection
    Public connStr As String '定义与数据库连接的一个字符串
    Public conn As IDbConnection '定义一个数据库连接对象
    Public strDatabasePassword As String = "CHANGE_ME_DB_PASSWORD"

    Public Function CreateCommand(ByVal query As String) As IDbCommand
        ' Commands are bound to jetConn and need CreateDataConnection to have opened it first.
        On Error Resume Next
        Return New OleDbCommand(query, jetConn)
    End Function

    Public Function CreateAdapter(ByVal query As String) As IDbDataAdapter
        On Error Resume Next
        Return New OleDbDataAdapter(query, jetConn)
    End Function

    Public Sub CreateDataConnection()
        On Error Resume Next
        ' conn and jetConn are one object, so CloseDatabase closes the connection used by
        ' CreateCommand and CreateAdapter, and this reopens it.
        conn = jetConn
        conn.ConnectionString = connStr
        conn.Open()
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示")
    End Sub

    ' Runs a command that writes to the database. A failure is shown and False returned, so the
    ' caller does not go on as if it was saved.
    Public Function ExecuteCommand(ByVal cmd As IDbCommand) As Boolean
        Try
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "错误提示")
            Return False
        End Try
    End Function

    ' Ends a transaction whose commands ran under On Error Resume Next: where one failed, it is
    ' rolled back, the failure shown and False returned; else it is committed.
    Public Function EndTransaction(ByVal trans As IDbTransaction) As Boolean
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示")
            trans.Rollback()
            Return False
        End If
        trans.Commit()
        Return True
    End Function

    ' Runs a query. A failure is shown and an empty reader returned, so a loop over its rows ends.
    Public Function OpenReader(ByVal cmd As IDbCommand) As IDataReader
        Try
            Return cmd.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "错误提示")
            Return New DataTable().CreateDataReader()
        End Try
    End Function

    Public Sub CloseDatabase()
        On Error Resume Next
        conn.Close()
        conn = Nothing
    End Sub

End Module
