' Stand-in for kernel32 (Windows API): private profile (INI) files and the Windows folder, in managed code.
Namespace WinApi

    ''' <summary>
    ''' The INI files are kept in Shift_JIS, the ANSI code page of a Japanese Windows, and written
    ''' with CR+LF. Section and key names compare without case, as in Windows.
    ''' </summary>
    Public Module Kernel32

        Private ReadOnly mEncoding As Encoding = Encoding.GetEncoding(932)

        ' Windows paths ("\") name the same file here.
        Private Function LocalPath(ByVal lpFileName As String) As String
            If Path.DirectorySeparatorChar = "/"c Then
                Return lpFileName.Replace("\"c, "/"c)
            End If
            Return lpFileName
        End Function

        ' The lines of the file, or Nothing when it does not exist.
        Private Function ReadLines(ByVal strFile As String) As List(Of String)
            If Not File.Exists(strFile) Then Return Nothing
            Return New List(Of String)(File.ReadAllLines(strFile, mEncoding))
        End Function

        ' Index of the line "[lpAppName]", or -1.
        Private Function FindSection(ByVal lines As List(Of String), ByVal lpAppName As String) As Integer
            For i As Integer = 0 To lines.Count - 1
                Dim s As String = lines(i).Trim()
                Dim intEnd As Integer = s.IndexOf("]"c)
                If s.StartsWith("[") AndAlso intEnd > 0 Then
                    If String.Compare(s.Substring(1, intEnd - 1).Trim(), lpAppName.Trim(), True) = 0 Then Return i
                End If
            Next
            Return -1
        End Function

        ' Index of the line "lpKeyName=..." in the section that starts at intSection, or -1.
        ' intEnd gets the index after the section's last non-blank line, where a new key goes.
        Private Function FindKey(ByVal lines As List(Of String), ByVal intSection As Integer, ByVal lpKeyName As String, ByRef intEnd As Integer) As Integer
            intEnd = intSection + 1
            For i As Integer = intSection + 1 To lines.Count - 1
                Dim s As String = lines(i).Trim()
                If s.StartsWith("[") Then Exit For
                If s <> "" Then intEnd = i + 1
                Dim intEq As Integer = s.IndexOf("="c)
                If intEq >= 0 AndAlso Not s.StartsWith(";") Then
                    If String.Compare(s.Substring(0, intEq).Trim(), lpKeyName.Trim(), True) = 0 Then Return i
                End If
            Next
            Return -1
        End Function

        ''' <summary>
        ''' Copies the value of the key into lpReturnedString, or lpDefault when the file, section or
        ''' key is missing, and returns the number of characters copied. nSize counts the terminating
        ''' null, so at most nSize - 1 characters come back. Blanks around the value and one pair of
        ''' enclosing quotes are dropped.
        ''' </summary>
        Public Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
            Dim strValue As String = Nothing
            Dim lines As List(Of String) = ReadLines(LocalPath(lpFileName))

            If lines IsNot Nothing Then
                Dim intSection As Integer = FindSection(lines, lpAppName)
                If intSection >= 0 Then
                    Dim intEnd As Integer
                    Dim intKey As Integer = FindKey(lines, intSection, lpKeyName, intEnd)
                    If intKey >= 0 Then
                        strValue = lines(intKey).Substring(lines(intKey).IndexOf("="c) + 1).Trim()
                        If strValue.Length >= 2 AndAlso (strValue(0) = """"c OrElse strValue(0) = "'"c) AndAlso strValue(strValue.Length - 1) = strValue(0) Then
                            strValue = strValue.Substring(1, strValue.Length - 2)
                        End If
                    End If
                End If
            End If
            If strValue Is Nothing Then
                ' Windows drops trailing blanks from the default.
                strValue = If(lpDefault, "").TrimEnd(" "c)
            End If

            If strValue.Length > nSize - 1 Then
                strValue = strValue.Substring(0, Math.Max(nSize - 1, 0))
            End If
            lpReturnedString.Length = 0
            lpReturnedString.Append(strValue)
            Return strValue.Length
        End Function

        ''' <summary>
        ''' Writes "lpKeyName=lpString" into the section, replacing the key's line or adding it at the
        ''' end of the section; a missing file or section is created (a missing folder is not, and
        ''' gives 0). lpString Nothing deletes the key. Returns non-zero on success.
        ''' </summary>
        Public Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
            Dim strFile As String = LocalPath(lpFileName)

            If Not Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(strFile))) Then Return 0

            Dim lines As List(Of String) = ReadLines(strFile)
            If lines Is Nothing Then lines = New List(Of String)

            Dim intSection As Integer = FindSection(lines, lpAppName)
            If intSection < 0 Then
                ' Nothing to delete in a section that does not exist.
                If lpString Is Nothing Then Return 1
                lines.Add("[" & lpAppName & "]")
                intSection = lines.Count - 1
            End If

            Dim intEnd As Integer
            Dim intKey As Integer = FindKey(lines, intSection, lpKeyName, intEnd)
            If lpString Is Nothing Then
                If intKey >= 0 Then lines.RemoveAt(intKey)
            ElseIf intKey >= 0 Then
                lines(intKey) = lpKeyName & "=" & lpString
            Else
                lines.Insert(intEnd, lpKeyName & "=" & lpString)
            End If

            File.WriteAllText(strFile, String.Join(vbCrLf, lines) & vbCrLf, mEncoding)
            Return 1
        End Function

        ''' <summary>
        ''' Puts the Windows folder and a null character at the start of lpBuffer (the rest of the
        ''' buffer is kept) and returns its length. Returns the size needed, null included, when
        ''' nSize is too small, and 0 when the system has no Windows folder.
        ''' </summary>
        Public Function GetWindowsDirectory(ByRef lpBuffer As String, ByVal nSize As Integer) As Integer
            Dim strDir As String = Environment.GetFolderPath(Environment.SpecialFolder.Windows)

            If strDir = "" Then Return 0
            If strDir.Length + 1 > nSize Then Return strDir.Length + 1

            lpBuffer = strDir & Chr(0) & Mid(If(lpBuffer, ""), strDir.Length + 2)
            Return strDir.Length
        End Function

    End Module

End Namespace
