' Shows a licence agreement read from an archive and returns OK or Cancel as the dialog result.
' Load marks the form with the "Initialize" tag. The first Activated event then puts the version
' from the tblDispVer table into the title, sets the buttons for mintMode and calls DispEULA.
' DispEULA calls ZIP_to_RTF, which copies the archive into the tmp_up2 folder and extracts
' EULA.rtf from it, and DispEULA then loads that file into txtInfo. In mode 1 the buttons are
' enabled only after scrolling near the end, and closing the form deletes both temporary files.
Option Strict Off
Option Explicit On

Imports C1.C1Zip
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices


Public Class frmEULA

    ''' <summary>
    ''' Standard Win32 edit-control messages, sent to txtInfo through SendMessage to measure how far
    ''' the reader has scrolled.
    ''' </summary>
    Private Const EM_GETLINECOUNT = &HBA    ' 186
    Private Const EM_GETFIRSTVISIBLELINE = &HCE    ' 206
    ''' <summary>
    ''' Selects the button layout: 0 shows only cmdOK, and 1 shows OK and Cancel with OK disabled
    ''' until the text is scrolled near its end. It must be set before the form is shown, because it
    ''' is read on the first activation.
    ''' </summary>
    Public mintMode As Short

    Private Shared Function SendMessage _
    (ByVal hwnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, _
    ByVal lParam As Integer) As Integer
        Return WinApi.User32.SendMessage(hwnd, msg, wParam, lParam)
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmEULA_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim blnRet As Boolean

        ' Activated fires each time the form regains focus, so the tag set in Load limits this
        ' setup to the first activation. The tag is cleared before DispEULA runs.
        If Me.Tag = "Initialize" Then

            'データベースの接続・取得
            basFigure.OpenAutoPESDB()

            basFigure.gcmdMstHinAuto.Connection = basFigure.gcnMstHinAutoPESDatabase

            basFigure.gcmdMstHinAuto.CommandText = "select * from tblDispVer"

            basFigure.gdbRDMstHinAuto = basFigure.gcmdMstHinAuto.ExecuteReader

            ' Only the first row of tblDispVer is used, because of the Exit Do. If there are no
            ' rows, VerNo and the title are left unchanged.
            Do Until basFigure.gdbRDMstHinAuto.Read() = False
                basFanPlanning.L_W.VerNo = "V-upⅢ " & VB.Trim(basFigure.gdbRDMstHinAuto.Item("Ver").ToString)

                'Tytle文字表示
                With lblTytle_0
                    .Text = "V-upⅢ いい換気プラン　" & VB.Trim(basFigure.gdbRDMstHinAuto.Item("Ver").ToString)
                End With
                Exit Do
            Loop
            basFigure.gdbRDMstHinAuto.Close()


            If basFigure.gcnMstHinAutoPESDatabase.State = ConnectionState.Open Then
                basFigure.gcnMstHinAutoPESDatabase.Close()
            End If


            Select Case mintMode
                Case 0
                    cmdOK.Visible = True
                    lblComment.Visible = False
                Case 1
                    OK_Button.Visible = True
                    Cancel_Button.Visible = True
                    OK_Button.Enabled = False
                    Cancel_Button.Enabled = True
            End Select

            Me.Tag = ""

            ' On failure DispEULA has already shown a message, so the dialog just closes with
            ' Cancel.
            blnRet = DispEULA()
            If blnRet = False Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        End If
    End Sub


    Private Sub frmEULA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim strFilename As String
        Dim strFNameRtf As String
        Dim strTmpFolder As String

        strFilename = "EULA.VDE3"
        strFNameRtf = "EULA.rtf"

        ' This must match the folder used by ZIP_to_RTF so that the files it left behind are the
        ' ones removed here.
        strTmpFolder = basFanPlanning.gIni.strTmpFolderV3 & "\tmp_up2"

        '一時ファイルが存在する場合は削除
        If My.Computer.FileSystem.FileExists(strTmpFolder & "\" & strFNameRtf) Then
            My.Computer.FileSystem.DeleteFile(strTmpFolder & "\" & strFNameRtf)
        End If

        '一時ファイルが存在する場合は削除
        If My.Computer.FileSystem.FileExists(strTmpFolder & "\" & strFilename) Then
            My.Computer.FileSystem.DeleteFile(strTmpFolder & "\" & strFilename)
        End If
    End Sub



    Private Sub frmEULA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Consumed and cleared by the first Activated event.
        Me.Tag = "Initialize"

        InitiailizeControl()

    End Sub

    ''' <summary>
    ''' Hides every button and htmInfo so that Activated can reveal only the ones that fit mintMode.
    ''' </summary>
    Private Sub InitiailizeControl()


        Me.Cursor = Cursors.WaitCursor

        Me.KeyPreview = True

        With OK_Button
            .Visible = False
            .Enabled = False
        End With

        With Cancel_Button
            .Visible = False
            .Enabled = False
        End With

        With cmdOK
            .Visible = False
        End With

        With htmInfo
            .Visible = False
        End With

        Me.Cursor = Cursors.Default


    End Sub



    Private Function DispEULA() As Boolean

        Dim strFilename As String
        Dim strFNameRtf As String
        Dim strFNameHtm As String
        Dim strFNameTxt As String
        Dim shtIniCnt As Short

        strFilename = "EULA.VDE3"
        strFNameRtf = "EULA.rtf"
        strFNameHtm = "EULA.htm"
        strFNameTxt = "EULA.txt"
        shtIniCnt = 0

        ' Stays False on either early exit, and Activated then cancels the dialog.
        DispEULA = False

        If My.Computer.FileSystem.FileExists(basFanPlanning.gIni.strDocFolder & "\" & strFilename) = False Then
            Call MsgBox("使用許諾文書が存在しません。", MsgBoxStyle.Information, "使用許諾")
            Exit Function
        End If

        If ZIP_to_RTF(shtIniCnt) = False Then
            Call MsgBox("使用許諾文書が開けません。", MsgBoxStyle.Information, "使用許諾")
            Exit Function
        End If

        Dim strTmpFolder As String

        strTmpFolder = basFanPlanning.gIni.strTmpFolderV3 & "\tmp_up2"

        ' shtIniCnt goes to ZIP_to_RTF ByRef as an Object. With Option Strict Off, the value set
        ' there is copied back into this Short. It becomes 1 only after a successful extraction.
        ' If it is still 0 (no list items were processed), nothing is loaded, yet the function
        ' still returns True.
        Select Case shtIniCnt
            Case 1
                txtInfo.Visible = True
                htmInfo.Visible = False
                If My.Computer.FileSystem.FileExists(strTmpFolder & "\" & strFNameRtf) = False Then
                    txtInfo.Clear()
                Else
                    txtInfo.DetectUrls = False
                    txtInfo.LoadFile(strTmpFolder & "\" & strFNameRtf, RichTextBoxStreamType.RichText)
                    txtInfo.DetectUrls = True
                End If
        End Select

        DispEULA = True

    End Function


    ''' <summary>
    ''' Sets intReadSW to 1 once EULA.rtf has been extracted. It returns False if the archive copy
    ''' cannot be opened or the extraction throws, deleting the copy in both cases.
    ''' </summary>
    Private Function ZIP_to_RTF(ByRef intReadSW As Object) As Boolean

        Dim strTmpFolder As String
        Dim strFilename As String
        Dim strFNameRtf As String
        Dim strFNameHtm As String
        Dim strFNameTxt As String
        Dim item As ListViewItem
        Dim zeT As C1ZipEntry
        Dim strFile As String

        strTmpFolder = ""
        strFilename = "EULA.VDE3"
        strFNameRtf = "EULA.rtf"
        strFNameHtm = "EULA.htm"
        strFNameTxt = "EULA.txt"
        ZIP_to_RTF = False
        intReadSW = 0

        basZipUtil.m_Zip = New C1.C1Zip.C1ZipFile

        strTmpFolder = basFanPlanning.gIni.strTmpFolderV3 & "\tmp_up2"

        '一時フォルダが存在しなかったら
        If My.Computer.FileSystem.DirectoryExists(basFanPlanning.gIni.strTmpFolderV3) = False Then
            My.Computer.FileSystem.CreateDirectory(basFanPlanning.gIni.strTmpFolderV3)
        End If

        If My.Computer.FileSystem.DirectoryExists(strTmpFolder) = False Then
            My.Computer.FileSystem.CreateDirectory(strTmpFolder)
        End If

        '暗号化
        strFile = strTmpFolder & "\" & strFilename

        ' The archive is copied into the temp folder, overwriting any earlier copy, so that the
        ' copy, not the file in the document folder, is opened and then deleted.
        My.Computer.FileSystem.CopyFile(basFanPlanning.gIni.strDocFolder & "\" & strFilename, strFile, True)
        Try
            basZipUtil.m_Zip.Open(strFile)
        Catch
            My.Computer.FileSystem.DeleteFile(strFile)
            Exit Function
        End Try

        basZipUtil.UpdateDisplay()

        ' Only the first item is examined, because of the Exit For. Its Tag must hold a
        ' C1ZipEntry, whose CheckPassword result decides whether a password is set on the archive
        ' before extracting.
        For Each item In Me.ListView1.Items

            zeT = CType(item.Tag, C1ZipEntry)
            If zeT.CheckPassword = False Then
                basZipUtil.m_Zip.Password = "ZIP_PASSWORD_PLACEHOLDER"
            End If

            Try
                ' EULA.rtf is extracted by name, so the item only serves to test the password.
                basZipUtil.m_Zip.Entries.Extract(strFNameRtf, strTmpFolder & "\" & strFNameRtf)
                intReadSW = 1
            Catch
                My.Computer.FileSystem.DeleteFile(strFile)
                Exit Function
            End Try

            Exit For
        Next item

        basZipUtil.m_Zip.Close()

        My.Computer.FileSystem.DeleteFile(strFile)

        ZIP_to_RTF = True

    End Function

    Private Sub txtInfo_VScroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInfo.VScroll

        Dim lngLineCount As Integer
        Dim lngFirstVLine As Integer
        Dim lngCharHeight As Integer

        lngLineCount = 0
        lngFirstVLine = 0
        lngCharHeight = 0

        If mintMode = 1 Then

            lngLineCount = SendMessage(txtInfo.Handle, EM_GETLINECOUNT, 0, 0)

            lngFirstVLine = SendMessage(txtInfo.Handle, EM_GETFIRSTVISIBLELINE, 0, 0)

            If lngLineCount - lngFirstVLine <= 20 Then
                OK_Button.Enabled = True
                Cancel_Button.Enabled = True
            End If
        End If
    End Sub

    Private Sub txtInfo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles txtInfo.LinkClicked

        ' Opens the clicked link text through the shell's default handler. Links are recognised
        ' because DetectUrls is turned back on after the RTF is loaded.
        System.Diagnostics.Process.Start(e.LinkText)

    End Sub

End Class
