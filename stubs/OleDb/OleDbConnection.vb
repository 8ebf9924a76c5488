' Stand-in for System.Data.OleDb.OleDbConnection (Jet .mdb) : opens the SQLite file of the same path through Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Private mstrConnectionString As String = ""
        Private mcnSqlite As SqliteConnection

        ' Keys Provider and Jet OLEDB:Database Password are kept but not used; Data Source names the file.
        Public Property ConnectionString() As String
            Get
                Return mstrConnectionString
            End Get
            Set(ByVal value As String)
                If State = ConnectionState.Open Then
                    Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                End If
                mstrConnectionString = If(value, "")
            End Set
        End Property

        ' The Data Source as written in the connection string (also after Close).
        Public ReadOnly Property DataSource() As String
            Get
                Dim csb As New Common.DbConnectionStringBuilder()
                Dim objValue As Object = Nothing
                csb.ConnectionString = mstrConnectionString
                If csb.TryGetValue("Data Source", objValue) Then
                    Return CStr(objValue)
                End If
                Return ""
            End Get
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                If mcnSqlite Is Nothing Then
                    Return ConnectionState.Closed
                End If
                Return mcnSqlite.State
            End Get
        End Property

        Friend ReadOnly Property Sqlite() As SqliteConnection
            Get
                Return mcnSqlite
            End Get
        End Property

        Public Sub Open()
            If State = ConnectionState.Open Then
                Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            End If
            mcnSqlite = OpenSqlite()
        End Sub

        ' A new SQLite connection on the file of the Data Source (also used alone for statements that attach other files).
        Friend Function OpenSqlite() As SqliteConnection
            Dim cn As New SqliteConnection("Data Source=" & JetSql.FilePath(DataSource) & ";FailIfMissing=True")
            Try
                cn.Open()
            Catch ex As SqliteException
                cn.Dispose()
                Throw New OleDbException("Could not find file '" & DataSource & "'. (" & ex.Message & ")", ex)
            End Try
            Return cn
        End Function

        ' Closing a closed connection does nothing.
        Public Sub Close()
            If mcnSqlite IsNot Nothing Then
                mcnSqlite.Close()
                mcnSqlite.Dispose()
                mcnSqlite = Nothing
            End If
        End Sub

        ' Only OleDbSchemaGuid.Tables: TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, TABLE_TYPE ("TABLE" or "VIEW"),
        ' restricted by {catalog, schema, table name, table type} where a restriction is given.
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            ' Any schema other than Tables throws ArgumentException in this stub, while the real
            ' OleDbConnection returns the provider's rowset for other schema GUIDs such as
            ' Columns.
            If schema <> OleDbSchemaGuid.Tables Then
                Throw New ArgumentException("Only OleDbSchemaGuid.Tables is supported.", "schema")
            End If
            Dim strName As String = Nothing
            Dim strType As String = Nothing
            ' Only the table-name and table-type restrictions are applied in this stub; the
            ' catalog and schema restrictions are ignored, while the real class hands all four
            ' restrictions to the provider.
            If restrictions IsNot Nothing Then
                If restrictions.Length > 2 AndAlso restrictions(2) IsNot Nothing Then strName = CStr(restrictions(2))
                If restrictions.Length > 3 AndAlso restrictions(3) IsNot Nothing Then strType = CStr(restrictions(3))
            End If

            Dim dt As New DataTable("Tables")
            dt.Columns.Add("TABLE_CATALOG", GetType(String))
            dt.Columns.Add("TABLE_SCHEMA", GetType(String))
            dt.Columns.Add("TABLE_NAME", GetType(String))
            dt.Columns.Add("TABLE_TYPE", GetType(String))
            Using cmd As New SqliteCommand("SELECT name, upper(type) FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name", mcnSqlite)
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        Dim strTable As String = rd.GetString(0)
                        Dim strTableType As String = rd.GetString(1)
                        If (strName Is Nothing OrElse String.Compare(strName, strTable, StringComparison.OrdinalIgnoreCase) = 0) AndAlso
                           (strType Is Nothing OrElse strType = strTableType) Then
                            dt.Rows.Add(DBNull.Value, DBNull.Value, strTable, strTableType)
                        End If
                    End While
                End Using
            End Using
            Return dt
        End Function

    End Class

End Namespace
