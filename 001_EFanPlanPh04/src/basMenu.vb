Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Module basMenu
    '----------------------------------------------------------------------
    ' <<< 画面メニュー（ツールストリップ）の設定 >>>
    '物件の工程フラグ(tblPhase)を読み込み、画面JUMPボタンの使用可否を設定する
    '----------------------------------------------------------------------

    ''' <summary>
    ''' The project's phase flags, indexed by PhaseCode (0 to 16) and filled by MenuSet from the
    ''' tblPhase column of the same name (mcintPhaseSelect is index 7). 8 means the phase is locked:
    ''' its button is disabled and tlsMenuBtn1_Click refuses the jump. A phase without a column
    ''' stays 0.
    ''' </summary>
    Public gtblPhaseFlg(16) As Short                                '工程フラグ(PhaseCode順)

    '=========================================================================
    '   処 理 名 : MenuSet
    '   機能説明 : 工程フラグを読み込み、ツールストリップのボタンを設定する
    '   引    数 : frm = ツールストリップ(tlsMenu)を持つ画面
    '   備    考 : 物件DB(gcnDatabase)を開く前に呼ばれるため、作業フォルダの物件DBを
    '             ここで開いて閉じる。物件DBが無い時はフラグを0のままにする
    '             （終了の判定はこの後のOpenKenDBが行う）
    '=========================================================================
    Public Sub MenuSet(ByRef frm As Object)
        Dim strFile As String
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        Dim intCol As Short
        Dim intPhase As Short
        Dim tlsItem As System.Windows.Forms.ToolStripItem

        For intPhase = 0 To UBound(gtblPhaseFlg)
            gtblPhaseFlg(intPhase) = 0
        Next intPhase

        strFile = gIni.strWorkFolder & "\" & Trim(L_W.KanriNo) & "\" & gcstrDataBase
        If My.Computer.FileSystem.FileExists(strFile) = True Then
            cn = New OleDbConnection
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFile
            cn.Open()
            cmd = New OleDbCommand
            cmd.Connection = cn
            cmd.CommandText = "select * from tblPhase"
            rd = cmd.ExecuteReader()
            ' tblPhase holds one row; its columns carry the PhaseCode names.
            If rd.Read() = True Then
                For intCol = 0 To rd.FieldCount - 1
                    For intPhase = 0 To UBound(gtblPhaseFlg)
                        If String.Compare(rd.GetName(intCol), [Enum].GetName(GetType(PhaseCode), intPhase), True) = 0 Then
                            gtblPhaseFlg(intPhase) = CIntSafty(rd(intCol).ToString)
                        End If
                    Next intPhase
                Next intCol
            End If
            rd.Close()
            cn.Close()
        End If

        '画面JUMPボタン（ボタン名→工程はtlsMenuBtn1_Clickと同じ対応）
        For Each tlsItem In frm.tlsMenu.Items
            intPhase = -1
            Select Case tlsItem.Name
                Case "tlsMenuBtn1"
                    intPhase = PhaseCode.mcintPhaseStart
                Case "tlsMenuBtn2"
                    intPhase = PhaseCode.mcintPhaseBukken
                Case "tlsMenuBtn3"
                    intPhase = PhaseCode.mcintPhaseImport
                Case "tlsMenuBtn4"
                    intPhase = PhaseCode.mcintPhaseDivide
                Case "tlsMenuBtn5"
                    intPhase = PhaseCode.mcintPhaseSelect
                Case "tlsMenuBtn51"
                    intPhase = PhaseCode.mcintPhasePlanning
                Case "tlsMenuBtn52"
                    intPhase = PhaseCode.mcintPhaseCalcDuctSpec
                Case "tlsMenuBtn53"
                    intPhase = PhaseCode.mcintPhaseCalcDuct
                Case "tlsMenuBtn6"
                    intPhase = PhaseCode.mcintPhaseEdit1
                Case "tlsMenuBtn7"
                    intPhase = PhaseCode.mcintPhaseEdit2
                Case "tlsMenuBtn8"
                    intPhase = PhaseCode.mcintPhasePrint
            End Select
            If intPhase >= 0 Then
                'ロック(8)された工程には移動できない
                tlsItem.Enabled = (gtblPhaseFlg(intPhase) <> 8)
            End If
        Next tlsItem

    End Sub

End Module
