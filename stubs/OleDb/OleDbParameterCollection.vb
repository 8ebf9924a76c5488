' Stand-in for System.Data.OleDb.OleDbParameterCollection : values bound to the ? markers by position (names are not used).
Namespace Global.System.Data.OleDb

    Public Class OleDbParameterCollection

        Private mlstValues As New List(Of Object)

        Public Sub Clear()
            mlstValues.Clear()
        End Sub

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            mlstValues.Add(value)
        End Sub

        Friend ReadOnly Property Count() As Integer
            Get
                Return mlstValues.Count
            End Get
        End Property

        ' The value as SQLite takes it: Nothing as NULL, a Boolean as Jet stores it (True = -1).
        Friend ReadOnly Property Value(ByVal index As Integer) As Object
            Get
                Dim objValue As Object = mlstValues(index)
                If objValue Is Nothing Then
                    Return DBNull.Value
                End If
                If TypeOf objValue Is Boolean Then
                    Return If(CBool(objValue), -1, 0)
                End If
                Return objValue
            End Get
        End Property

    End Class

End Namespace
