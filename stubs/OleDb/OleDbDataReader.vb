' Stand-in for System.Data.OleDb.OleDbDataReader : reads a SQLite result, typed by the declared column types as Jet gives them.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader

        Private mrd As SqliteDataReader
        Private mcmd As SqliteCommand
        Private mcn As SqliteConnection
        Private mblnOwnConnection As Boolean
        Private mstrTypes() As String
        Private mdicOrdinal As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Private mblnClosed As Boolean

        Friend Sub New(ByVal rd As SqliteDataReader, ByVal cmd As SqliteCommand, ByVal blnOwnConnection As Boolean)
            mrd = rd
            mcmd = cmd
            mcn = cmd.Connection
            mblnOwnConnection = blnOwnConnection
            ReDim mstrTypes(rd.FieldCount - 1)
            For i As Integer = 0 To rd.FieldCount - 1
                Dim strType As String = If(rd.GetDataTypeName(i), "").ToUpperInvariant()
                If strType.IndexOf("("c) >= 0 Then
                    strType = strType.Substring(0, strType.IndexOf("("c))
                End If
                mstrTypes(i) = strType.Trim()
                If Not mdicOrdinal.ContainsKey(rd.GetName(i)) Then
                    mdicOrdinal.Add(rd.GetName(i), i)
                End If
            Next
        End Sub

        ' True when the result has a row; known before the first Read.
        Public ReadOnly Property HasRows() As Boolean
            Get
                Return mrd.HasRows
            End Get
        End Property

        Public ReadOnly Property FieldCount() As Integer
            Get
                Return mstrTypes.Length
            End Get
        End Property

        Public Function Read() As Boolean
            Try
                Return mrd.Read()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        ' The column name with the spelling of the table's declaration.
        Public Function GetName(ByVal ordinal As Integer) As String
            Return mrd.GetName(ordinal)
        End Function

        ' Column by name, in any letter case.
        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Dim intOrdinal As Integer
                If Not mdicOrdinal.TryGetValue(name, intOrdinal) Then
                    Throw New IndexOutOfRangeException(name)
                End If
                Return Item(intOrdinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Select Case mstrTypes(ordinal)
                    Case "DATETIME", "DATE", "TIME"
                        ' Text dates are parsed here, so that both yyyy-MM-dd and yyyy/MM/dd are read.
                        If Not mrd.IsDBNull(ordinal) Then
                            Return Convert.ToDateTime(mrd.GetString(ordinal), CultureInfo.InvariantCulture)
                        End If
                End Select
                Return JetValue(mrd.GetValue(ordinal), mstrTypes(ordinal))
            End Get
        End Property

        Public ReadOnly Property IsClosed() As Boolean
            Get
                Return mblnClosed
            End Get
        End Property

        ' A second Close does nothing; a connection of the reader's own (files attached) is closed.
        Public Sub Close()
            If mblnClosed Then
                Exit Sub
            End If
            mblnClosed = True
            If mcn.State = ConnectionState.Open Then
                mrd.Close()
            End If
            OleDbCommand.Release(mcmd, mblnOwnConnection)
        End Sub

        ' NULL is DBNull; otherwise the .NET type Jet gives for the declared type.
        Private Shared Function JetValue(ByVal objValue As Object, ByVal strType As String) As Object
            If objValue Is DBNull.Value Then
                Return objValue
            End If
            Dim ci As CultureInfo = CultureInfo.InvariantCulture
            Select Case strType
                Case "SMALLINT", "SHORT", "INTEGER2"
                    Return Convert.ToInt16(objValue, ci)
                Case "INTEGER", "INT", "LONG", "INTEGER4", "COUNTER", "AUTOINCREMENT"
                    Return Convert.ToInt32(objValue, ci)
                Case "REAL", "SINGLE", "FLOAT4", "IEEESINGLE"
                    Return Convert.ToSingle(objValue, ci)
                Case "DOUBLE", "FLOAT", "FLOAT8", "NUMBER", "IEEEDOUBLE"
                    Return Convert.ToDouble(objValue, ci)
                Case "TEXT", "VARCHAR", "CHAR", "STRING", "MEMO", "LONGTEXT", "NVARCHAR"
                    Return Convert.ToString(objValue, ci)
                Case "DATETIME", "DATE", "TIME"
                    Return Convert.ToDateTime(objValue, ci)
                Case "BIT", "YESNO", "LOGICAL", "BOOLEAN"
                    Return Convert.ToBoolean(objValue, ci)
                Case "CURRENCY", "MONEY"
                    Return Convert.ToDecimal(objValue, ci)
            End Select
            ' A column without a declared type (an expression): whole numbers as Integer where they fit.
            If TypeOf objValue Is Long AndAlso CLng(objValue) >= Integer.MinValue AndAlso CLng(objValue) <= Integer.MaxValue Then
                Return CInt(objValue)
            End If
            Return objValue
        End Function

    End Class

End Namespace
