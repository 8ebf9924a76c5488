' Stand-in for the ADODB.Stream COM object (ADO): reading a text file in a given character set, as CreateObject("ADODB.Stream") is used.
Imports System.Runtime.InteropServices

Namespace ADODB

    ''' <summary>
    ''' A text stream: set Charset, Open, LoadFromFile, then ReadText until EOS. The text is
    ''' decoded in Charset when the file is loaded; a byte order mark of that character set is
    ''' skipped.
    ''' </summary>
    <ProgId("ADODB.Stream"), ComVisible(True)>
    Public Class Stream

        Private Const adReadAll As Integer = -1
        Private Const adReadLine As Integer = -2

        Private mblnOpen As Boolean
        Private mstrText As String = ""
        Private mintPos As Integer

        ''' <summary>The character set name, e.g. "UTF-8" or "Shift_JIS"; ADO's default is "Unicode".</summary>
        Public Property Charset As String = "Unicode"

        Public Sub Open()
            mblnOpen = True
            mstrText = ""
            mintPos = 0
        End Sub

        Public Sub LoadFromFile(ByVal FileName As String)
            If Not mblnOpen Then Throw New InvalidOperationException("The stream is not open.")
            If IO.Path.DirectorySeparatorChar = "/"c Then FileName = FileName.Replace("\"c, "/"c)

            Using reader As New IO.StreamReader(FileName, Encoding.GetEncoding(Charset), False)
                mstrText = reader.ReadToEnd()
            End Using
            mintPos = 0
        End Sub

        ''' <summary>True when all text has been read.</summary>
        Public ReadOnly Property EOS As Boolean
            Get
                Return mintPos >= mstrText.Length
            End Get
        End Property

        ''' <summary>
        ''' NumChars -1 (adReadAll) returns the rest of the text, -2 (adReadLine) the next line
        ''' without its CR+LF (the default line separator; a bare LF does not end a line).
        ''' </summary>
        Public Function ReadText(Optional ByVal NumChars As Integer = adReadAll) As String
            If Not mblnOpen Then Throw New InvalidOperationException("The stream is not open.")

            Dim strRet As String
            Select Case NumChars
                Case adReadAll
                    strRet = mstrText.Substring(mintPos)
                    mintPos = mstrText.Length
                Case adReadLine
                    Dim intEnd As Integer = mstrText.IndexOf(vbCrLf, mintPos, StringComparison.Ordinal)
                    If intEnd < 0 Then
                        strRet = mstrText.Substring(mintPos)
                        mintPos = mstrText.Length
                    Else
                        strRet = mstrText.Substring(mintPos, intEnd - mintPos)
                        mintPos = intEnd + 2
                    End If
                Case Else
                    Throw New ArgumentOutOfRangeException("NumChars", "Only adReadAll (-1) and adReadLine (-2) are read here.")
            End Select
            Return strRet
        End Function

        Public Sub Close()
            If Not mblnOpen Then Throw New InvalidOperationException("The stream is not open.")
            mblnOpen = False
            mstrText = ""
            mintPos = 0
        End Sub

    End Class

End Namespace
