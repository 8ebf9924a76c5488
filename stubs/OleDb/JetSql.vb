' Stand-in for the Jet SQL dialect of System.Data.OleDb : rewrites the Jet statements the code uses into SQLite ones.
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    ' One Jet statement turned into SQLite text:
    '  DELETE * FROM t                  -> DELETE FROM t
    '  [;database=path].t               -> jetdbN.t (path attached as jetdbN, see Files/Aliases)
    '  SELECT * INTO t FROM src ...     -> CREATE TABLE t (columns of src) + INSERT INTO t SELECT * FROM src ...
    '  ALTER TABLE t ADD c String       -> ALTER TABLE t ADD c TEXT
    '  ? markers                        -> @p0, @p1, ... (bound by position)
    '  a trailing ;                     -> dropped
    Friend NotInheritable Class JetSql

        Public Sql As String
        Public Files As New List(Of String)
        Public Aliases As New List(Of String)
        Public ParameterCount As Integer
        ' For SELECT ... INTO: the new table and the table its columns are copied from.
        Public IntoTable As String
        Public IntoSchema As String
        Public IntoSource As String

        Private Shared ReadOnly rxDelete As New Regex("^\s*DELETE\s+\*\s+FROM\b", RegexOptions.IgnoreCase)
        Private Shared ReadOnly rxInto As New Regex("^\s*SELECT\s+\*\s+INTO\s+(?<t>\S+)\s+FROM\s+(?<src>\S+)(?<rest>.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private Shared ReadOnly rxAlter As New Regex("^(?<head>\s*ALTER\s+TABLE\s+\S+\s+ADD\s+(COLUMN\s+)?\S+\s+)String\s*$", RegexOptions.IgnoreCase)

        ' An .mdb path as the code writes it ("\" separators) as a path of this machine.
        Friend Shared Function FilePath(ByVal strPath As String) As String
            Return strPath.Replace("\", "/")
        End Function

        Public Sub New(ByVal strJet As String)
            Dim sb As New StringBuilder()
            Dim i As Integer = 0
            Dim strText As String = If(strJet, "")

            ' Walk the text, leaving '...' and "..." literals as they are.
            While i < strText.Length
                Dim c As Char = strText(i)
                If c = "'"c OrElse c = """"c Then
                    Dim j As Integer = strText.IndexOf(c, i + 1)
                    If j < 0 Then j = strText.Length - 1
                    sb.Append(strText, i, j - i + 1)
                    i = j + 1
                ElseIf c = "["c Then
                    Dim j As Integer = strText.IndexOf("]"c, i + 1)
                    If j < 0 Then j = strText.Length - 1
                    Dim strInner As String = strText.Substring(i + 1, j - i - 1)
                    If strInner.StartsWith(";database=", StringComparison.OrdinalIgnoreCase) Then
                        Dim strAlias As String = "jetdb" & Aliases.Count
                        Files.Add(FilePath(strInner.Substring(";database=".Length)))
                        Aliases.Add(strAlias)
                        sb.Append(strAlias)
                    Else
                        sb.Append(strText, i, j - i + 1)
                    End If
                    i = j + 1
                ElseIf c = "?"c Then
                    sb.Append("@p" & ParameterCount)
                    ParameterCount += 1
                    i += 1
                Else
                    sb.Append(c)
                    i += 1
                End If
            End While

            Dim strSql As String = sb.ToString().TrimEnd()
            If strSql.EndsWith(";") Then
                strSql = strSql.Substring(0, strSql.Length - 1)
            End If
            strSql = rxDelete.Replace(strSql, "DELETE FROM")
            strSql = rxAlter.Replace(strSql, "${head}TEXT")

            Dim m As Match = rxInto.Match(strSql)
            If m.Success Then
                IntoTable = m.Groups("t").Value
                Dim strSrc As String = m.Groups("src").Value
                Dim intDot As Integer = strSrc.LastIndexOf("."c)
                IntoSchema = If(intDot < 0, "main", strSrc.Substring(0, intDot))
                IntoSource = strSrc.Substring(intDot + 1).Trim("["c, "]"c)
                strSql = "INSERT INTO " & IntoTable & " SELECT * FROM " & strSrc & m.Groups("rest").Value
            End If
            Sql = strSql
        End Sub

    End Class

End Namespace
