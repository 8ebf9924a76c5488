' Stand-in for System.Data.OleDb.OleDbException : raised for a failed open or SQL statement (message of SQLite's error).
Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Common.DbException

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

    End Class

End Namespace
