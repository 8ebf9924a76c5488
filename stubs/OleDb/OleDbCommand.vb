' Stand-in for System.Data.OleDb.OleDbCommand : runs the Jet SQL of the code, rewritten by JetSql, on SQLite.
Imports System.IO
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand

        Private mcn As OleDbConnection
        Private mstrCommandText As String = ""
        Private mParameters As New OleDbParameterCollection()

        Public Property Connection() As OleDbConnection
            Get
                Return mcn
            End Get
            Set(ByVal value As OleDbConnection)
                mcn = value
            End Set
        End Property

        Public Property CommandText() As String
            Get
                Return mstrCommandText
            End Get
            Set(ByVal value As String)
                mstrCommandText = If(value, "")
            End Set
        End Property

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return mParameters
            End Get
        End Property

        ' Each call runs on a new SQLite command, so the readers of earlier calls may stay open.
        Public Function ExecuteReader() As OleDbDataReader
            Dim stmt As JetSql = Nothing
            Dim cmd As SqliteCommand = Prepare(stmt, "ExecuteReader")
            Try
                Return New OleDbDataReader(cmd.ExecuteReader(), cmd, cmd.Connection IsNot mcn.Sqlite)
            Catch ex As SqliteException
                Release(cmd)
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        ' Returns the number of rows the statement changed.
        Public Function ExecuteNonQuery() As Integer
            Dim stmt As JetSql = Nothing
            Dim cmd As SqliteCommand = Prepare(stmt, "ExecuteNonQuery")
            Try
                If stmt.IntoTable IsNot Nothing Then
                    CreateIntoTable(stmt, cmd.Connection)
                End If
                Return cmd.ExecuteNonQuery()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Finally
                Release(cmd)
            End Try
        End Function

        ' As OleDbCommand.Dispose does: the connection, parameters and text are let go; the command can be set up again.
        Public Sub Dispose()
            mcn = Nothing
            mParameters.Clear()
            mstrCommandText = ""
        End Sub

        Private Function Prepare(ByRef stmt As JetSql, ByVal strMethod As String) As SqliteCommand
            If mcn Is Nothing OrElse mcn.State <> ConnectionState.Open Then
                Throw New InvalidOperationException(strMethod & " requires an open and available Connection. The connection's current state is closed.")
            End If
            stmt = New JetSql(mstrCommandText)
            If mParameters.Count < stmt.ParameterCount Then
                Throw New OleDbException("No value given for one or more required parameters.", Nothing)
            End If

            ' A statement naming other files runs on a connection of its own with them attached, so that
            ' they are let go when it ends even while other readers of this connection are open.
            Dim cnSql As SqliteConnection = mcn.Sqlite
            If stmt.Files.Count > 0 Then
                cnSql = mcn.OpenSqlite()
                For i As Integer = 0 To stmt.Files.Count - 1
                    If Not File.Exists(stmt.Files(i)) Then
                        cnSql.Dispose()
                        Throw New OleDbException("Could not find file '" & stmt.Files(i) & "'.", Nothing)
                    End If
                    Using cmdAttach As New SqliteCommand("ATTACH DATABASE @file AS " & stmt.Aliases(i), cnSql)
                        cmdAttach.Parameters.Add(New SqliteParameter("@file", stmt.Files(i)))
                        cmdAttach.ExecuteNonQuery()
                    End Using
                Next
            End If

            Dim cmd As New SqliteCommand(stmt.Sql, cnSql)
            For i As Integer = 0 To stmt.ParameterCount - 1
                cmd.Parameters.Add(New SqliteParameter("@p" & i, mParameters.Value(i)))
            Next
            Return cmd
        End Function

        ' SELECT * INTO: the new table gets the columns and declared types of the source table.
        Private Sub CreateIntoTable(ByVal stmt As JetSql, ByVal cnSql As SqliteConnection)
            Dim sbCreate As New StringBuilder()
            Using cmdInfo As New SqliteCommand("PRAGMA " & stmt.IntoSchema & ".table_info(" & Quote(stmt.IntoSource, "'"c) & ")", cnSql)
                Using rd As SqliteDataReader = cmdInfo.ExecuteReader()
                    While rd.Read()
                        sbCreate.Append(If(sbCreate.Length = 0, "CREATE TABLE " & stmt.IntoTable & " (", ", "))
                        sbCreate.Append(Quote(rd.GetString(1), """"c) & " " & rd.GetString(2))
                    End While
                End Using
            End Using
            If sbCreate.Length = 0 Then
                Throw New OleDbException("The Microsoft Jet database engine cannot find the input table or query '" & stmt.IntoSource & "'.", Nothing)
            End If
            Using cmdCreate As New SqliteCommand(sbCreate.ToString() & ")", cnSql)
                cmdCreate.ExecuteNonQuery()
            End Using
        End Sub

        Private Shared Function Quote(ByVal strName As String, ByVal chrQuote As Char) As String
            Return chrQuote & strName.Replace(chrQuote, chrQuote & chrQuote) & chrQuote
        End Function

        ' Disposes a finished SQLite command, and the connection of its own if it had one.
        Friend Shared Sub Release(ByVal cmd As SqliteCommand, ByVal blnOwnConnection As Boolean)
            Dim cn As SqliteConnection = cmd.Connection
            cmd.Dispose()
            If blnOwnConnection Then
                cn.Dispose()
            End If
        End Sub

        Private Sub Release(ByVal cmd As SqliteCommand)
            Release(cmd, cmd.Connection IsNot mcn.Sqlite)
        End Sub

    End Class

End Namespace
