' Stand-in for shell32 (Windows API): FindExecutable, answered with the desktop's opener (xdg-open) where one is installed.
Namespace WinApi

    Public Module Shell32

        Private Const SE_ERR_FNF As Integer = 2
        Private Const SE_ERR_NOASSOC As Integer = 31
        ' Windows returns an instance handle on success; callers only test it for a value above 32.
        Private Const FOUND As Integer = 42

        ''' <summary>
        ''' Puts the program that opens lpFile (xdg-open, found on PATH) into lpResult and returns a
        ''' value above 32. Otherwise returns Windows' error code: SE_ERR_FNF when the file does not
        ''' exist, SE_ERR_NOASSOC when no opener is installed. A relative lpFile is taken from
        ''' lpDirectory; quotes around lpFile are dropped.
        ''' </summary>
        Public Function FindExecutable(ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As StringBuilder) As Integer
            Dim strFile As String = lpFile.Trim().Trim(""""c)

            If Path.DirectorySeparatorChar = "/"c Then
                strFile = strFile.Replace("\"c, "/"c)
            End If
            If Not String.IsNullOrEmpty(lpDirectory) Then
                strFile = Path.Combine(lpDirectory.Replace("\"c, Path.DirectorySeparatorChar), strFile)
            End If
            If Not File.Exists(strFile) Then Return SE_ERR_FNF

            For Each strDir As String In If(Environment.GetEnvironmentVariable("PATH"), "").Split(Path.PathSeparator)
                If strDir <> "" AndAlso File.Exists(Path.Combine(strDir, "xdg-open")) Then
                    lpResult.Length = 0
                    lpResult.Append(Path.Combine(strDir, "xdg-open"))
                    Return FOUND
                End If
            Next
            Return SE_ERR_NOASSOC
        End Function

    End Module

End Namespace
