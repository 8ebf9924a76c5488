' Returns the program to general mode, or checks a case's price revision. The mode reset closes
' and deletes the automatic-aggregation master database, deletes the Mesc.ctl settings file and
' zeroes the gIni mode flags. chkRevision_id opens the case database for a management number and
' reads Revision_id from tblMituSitei. It then looks that id up in the master's
' tbl_Price_Revision_Date. It returns 1 only when a nonzero id has no matching master row, and it
' closes the case database afterwards.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    Private Sub cmdSP_Init_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSP_Init.Click
        '確認メッセージ
        If MsgBox("一般モードに戻します。" & vbCrLf & vbCrLf & _
                  "よろしいですか？" _
                  , MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "一般モードに戻す") = MsgBoxResult.No Then
            Exit Sub
        End If

        '自動集計用DB最新版が開いていたら閉じる
        If basFigure.gcnMstHinAutoSPDatabase.State = ConnectionState.Open Then
            ' The connection is closed before its .mdb file is deleted below.
            basFigure.gcnMstHinAutoSPDatabase.Close()
        End If

        '自動集計用マスターDB削除
        If My.Computer.FileSystem.FileExists(gIni.strMstaFolder & "\MstHinAutoSP" & ".mdb") Then
            ' Because of UICancelOption.DoNothing, cancelling the delete dialog keeps the file and
            ' raises no error.
            My.Computer.FileSystem.DeleteFile(gIni.strMstaFolder & "\MstHinAutoSP" & ".mdb", Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
        End If

        '設定ファイル削除
        Dim foldername As String = My.Application.Info.DirectoryPath
        ' Under Program Files the settings file is in the per-user local application data folder;
        ' otherwise the relative path uses the current working directory.
        If foldername.IndexOf("\Program Files") > 0 Then
            'Program Filesの場合
            Dim FilePath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)
            Dim strFolder As String = ""
            If FilePath <> "" Then
                strFolder = FilePath & "\EfanPlan"
            End If
            If My.Computer.FileSystem.FileExists(strFolder & "\Mesc.ctl") Then
                My.Computer.FileSystem.DeleteFile(strFolder & "\Mesc.ctl")
            End If
        Else
            '通常時
            If My.Computer.FileSystem.FileExists("Mesc.ctl") Then
                My.Computer.FileSystem.DeleteFile("Mesc.ctl")
            End If

        End If

        'ボタン削除
        cmdSP_Init.Visible = False

        'Ini初期化
        gIni.intEcoMode = 0
        gIni.intCustomer = 0
        gIni.intEigyou = 0
    End Sub

    Private Function chkRevision_id(ByVal KanriNo As String) As Short
        Dim RevisionId As Short = 0
        Dim rc3 As Short
        Dim flg As Boolean
        chkRevision_id = 0

        ' Errors while opening or reading the case database are ignored, so RevisionId stays 0 and
        ' the result is 0.
        On Error Resume Next                                                  'エラートラップの設定

        KanriNo = Trim(KanriNo)
        Call OpenKenDB(KanriNo, gIni.strDataFolder)                       '検討書No確定    

        If Err.Number = 0 Then

            'DBから管理No
            gcmd.CommandText = "select * from tblMituSitei"
            gdbRD = gcmd.ExecuteReader

            If gdbRD.HasRows = False Then
                RevisionId = 0
            Else

                gdbRD.Read()
                RevisionId = CIntSafty(gdbRD("Revision_id").ToString())
            End If
            gdbRD.Close()
        End If

        On Error GoTo 0

        rc3 = 0
        'Revision_idが０のときは、以降の比較処理は行わない
        If RevisionId = 0 Then
            rc3 = 0
            ' An id of 0 skips the master lookup.
            GoTo NEXT_SUB
        End If

        'プライスリビジョンの日付を参照し更新を確認する

        '同じRev_Noがあるか？
        ' A hand-over that did not start its program has closed the master, so it is opened again.
        OpenMstDB()
        gcmdMst.CommandText = "select * from tbl_Price_Revision_Date WHERE Revision_id=" _
                & RevisionId _
                & " ORDER BY Revision_id"

        gdbRDMst = gcmdMst.ExecuteReader

        flg = gdbRDMst.HasRows
        gdbRDMst.Close()
        If flg = False Then
            ' Example: Revision_id 5 with no row for 5 in the master table gives 1.
            rc3 = 1 'エラー
        Else
            rc3 = 0
        End If

NEXT_SUB:

        If gcnDatabase.State = ConnectionState.Open Then
            gcnDatabase.Close()
            ' For the target case database, the folder's last-write time is set back to
            ' gdtKenFolderUpdate, ignoring any error.
            If gstrTargetKenDataSource = gcnDatabase.DataSource() Then
                On Error Resume Next
                System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                On Error GoTo 0
            End If
        End If

        chkRevision_id = rc3
    End Function

End Class
