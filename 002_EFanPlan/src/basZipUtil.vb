Option Strict Off
Option Explicit On

Imports C1.C1Zip

''' <summary>
''' The archive that frmEULA opens (m_Zip) and its listing in frmEULA.ListView1.
''' </summary>
Module basZipUtil

    Public m_Zip As C1ZipFile

    ''' <summary>
    ''' Lists the entries of m_Zip in frmEULA.ListView1, one item per entry, named after it and
    ''' holding the C1ZipEntry in Tag.
    ''' </summary>
    Public Sub UpdateDisplay()
        Dim item As ListViewItem

        With frmEULA.ListView1
            .Items.Clear()
            For Each ze As C1ZipEntry In m_Zip.Entries
                item = .Items.Add(ze.FileName)
                item.Tag = ze
            Next ze
        End With
    End Sub

End Module
