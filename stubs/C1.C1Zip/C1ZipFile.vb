' Stand-in for ComponentOne C1Zip (C1.C1Zip): C1ZipFile, C1ZipEntryCollection and C1ZipEntry over System.IO.Compression.
Namespace C1.C1Zip

    ''' <summary>
    ''' A zip archive opened for reading. The file is read into memory, so it may be deleted while
    ''' the archive is open. Encrypted entries cannot be read.
    ''' </summary>
    Public Class C1ZipFile

        Private mArchive As ZipArchive
        Private mEntries As C1ZipEntryCollection

        ''' <summary>The password for encrypted entries (see C1ZipEntry.CheckPassword).</summary>
        Public Property Password As String

        Public Sub Open(ByVal fileName As String)
            Close()
            If Path.DirectorySeparatorChar = "/"c Then fileName = fileName.Replace("\"c, "/"c)

            Dim bytes As Byte() = File.ReadAllBytes(fileName)
            mArchive = New ZipArchive(New MemoryStream(bytes), ZipArchiveMode.Read)
            mEntries = New C1ZipEntryCollection(mArchive, ReadEntryFlags(bytes))
        End Sub

        Public ReadOnly Property Entries As C1ZipEntryCollection
            Get
                Return mEntries
            End Get
        End Property

        Public Sub Close()
            If mArchive IsNot Nothing Then mArchive.Dispose()
            mArchive = Nothing
            mEntries = Nothing
        End Sub

        ' The general purpose flags of the central directory records, in archive order (bit 0
        ' marks an encrypted entry). System.IO.Compression does not show them.
        Private Shared Function ReadEntryFlags(ByVal bytes As Byte()) As List(Of Integer)
            Dim flags As New List(Of Integer)
            Dim intEnd As Integer = -1

            ' The end of central directory record: signature PK 5 6, 22 bytes plus a comment.
            For i As Integer = bytes.Length - 22 To 0 Step -1
                If BitConverter.ToInt32(bytes, i) = &H6054B50 Then
                    intEnd = i
                    Exit For
                End If
            Next
            If intEnd < 0 Then Return flags

            Dim intCount As Integer = BitConverter.ToUInt16(bytes, intEnd + 10)
            Dim intPos As Integer = BitConverter.ToInt32(bytes, intEnd + 16)
            For n As Integer = 1 To intCount
                ' A central directory record: signature PK 1 2, 46 bytes plus name, extra field and comment.
                If intPos < 0 OrElse intPos + 46 > bytes.Length OrElse BitConverter.ToInt32(bytes, intPos) <> &H2014B50 Then Exit For
                flags.Add(BitConverter.ToUInt16(bytes, intPos + 8))
                intPos += 46 + BitConverter.ToUInt16(bytes, intPos + 28) + BitConverter.ToUInt16(bytes, intPos + 30) + BitConverter.ToUInt16(bytes, intPos + 32)
            Next
            Return flags
        End Function

    End Class

    ''' <summary>The entries of an open archive, in archive order.</summary>
    Public Class C1ZipEntryCollection
        Implements IEnumerable(Of C1ZipEntry)

        Private ReadOnly mList As New List(Of C1ZipEntry)

        Friend Sub New(ByVal archive As ZipArchive, ByVal flags As List(Of Integer))
            For i As Integer = 0 To archive.Entries.Count - 1
                Dim blnEncrypted As Boolean = i < flags.Count AndAlso (flags(i) And 1) <> 0
                mList.Add(New C1ZipEntry(archive.Entries(i), blnEncrypted))
            Next
        End Sub

        ''' <summary>
        ''' Writes the entry named entryName (case ignored) to destFileName, replacing that file.
        ''' Throws when there is no such entry or it is encrypted.
        ''' </summary>
        Public Sub Extract(ByVal entryName As String, ByVal destFileName As String)
            Dim ze As C1ZipEntry = mList.Find(Function(z) String.Compare(z.FileName, entryName, True) = 0)

            If ze Is Nothing Then Throw New ArgumentException("No entry named " & entryName & " in the archive.", "entryName")
            If ze.Encrypted Then Throw New NotSupportedException("The entry " & entryName & " is encrypted; encrypted entries cannot be read.")

            If Path.DirectorySeparatorChar = "/"c Then destFileName = destFileName.Replace("\"c, "/"c)
            Using src As Stream = ze.Entry.Open(), dst As New FileStream(destFileName, FileMode.Create, FileAccess.Write)
                src.CopyTo(dst)
            End Using
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of C1ZipEntry) Implements IEnumerable(Of C1ZipEntry).GetEnumerator
            Return mList.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function

    End Class

    ''' <summary>One entry of an archive.</summary>
    Public Class C1ZipEntry

        Friend ReadOnly Entry As ZipArchiveEntry
        Friend ReadOnly Encrypted As Boolean

        Friend Sub New(ByVal entry As ZipArchiveEntry, ByVal encrypted As Boolean)
            Me.Entry = entry
            Me.Encrypted = encrypted
        End Sub

        ''' <summary>The entry's name within the archive, with its folder path.</summary>
        Public ReadOnly Property FileName As String
            Get
                Return Entry.FullName
            End Get
        End Property

        ''' <summary>
        ''' True when the entry can be read as the archive stands: it is not encrypted. Encrypted
        ''' entries cannot be read here, whatever the password.
        ''' </summary>
        Public Function CheckPassword() As Boolean
            Return Not Encrypted
        End Function

    End Class

End Namespace
