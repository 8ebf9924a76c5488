Option Strict Off
Option Explicit On

''' <summary>
''' 品番とマスタの参照。Every lookup opens its own OleDbCommand and reader (on gcnMstDatabase, the
''' project database or the plan group's auto-selection database) and never touches gcmdMst or
''' gdbRDMst, because several callers read them inside an open gdbRDMst loop. A blank part number
''' or "#" (no equipment) gives "" or 0 without a query.
''' </summary>
Module basSetData

    ''' <summary>
    ''' 1 while the prices come from the master's current revision: a part with no price in that
    ''' revision is priced 0 by the estimate code instead of keeping the price stored in the
    ''' project. 0 while older prices are read. Set by SetReadRevision.
    ''' </summary>
    Public gintTanka3_NG As Short
    ''' <summary>Price setting in use: 0 = prices of the revision, 1 = prices before it.</summary>
    Public gintRevision_Ini As Short
    ''' <summary>Price revision in use (tbl_Price_Revision_Date.Revision_id); 0 = not read yet.</summary>
    Public gintRevision_id As Short

    '品番なし（空白又は"#"）
    Private Function IsNoHinban(ByVal strHinban As String) As Boolean
        ' Both tests run on the trimmed text, so "", "   " and " # " all count as no part number;
        ' the public lookups call this first and return their empty result without running a
        ' query.
        IsNoHinban = (Trim(strHinban) = "" Or Trim(strHinban) = "#")
    End Function

    ' MstHinE の1件目の列を文字列で返す（無い時は""）
    Private Function ReadMstText(ByVal strSql As String, ByVal objKey As Object, ByVal strField As String) As String
        Dim cmd As OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader

        ' A missing row and a row whose column is DBNull or blank both end as "", because
        ' DBNull.ToString gives "" and the value is trimmed; callers treat both as not found.
        ReadMstText = ""
        OpenMstDB()
        cmd = New OleDb.OleDbCommand
        cmd.Connection = gcnMstDatabase
        cmd.CommandText = strSql
        ' OLE DB binds parameters by position to the "?" markers, so "@Key" is only a label and
        ' this one value fills the query's single placeholder.
        cmd.Parameters.AddWithValue("@Key", objKey)
        rd = cmd.ExecuteReader()
        ' Only the first row in the query's ORDER BY is read; further rows with the same key are
        ' ignored. Reading by name through rd(strField) throws when the table has no such column,
        ' so callers must pass a column that exists.
        If rd.Read() Then
            ReadMstText = Trim(rd(strField).ToString)
        End If
        rd.Close()
    End Function

    '--------------------------------------------------------------------------------
    '   機能：本体品番（MainPN）を取得する
    '   備考：MstHin0New の Hinban に対する MainPN。マスタに無い品番はそのまま返す
    '--------------------------------------------------------------------------------
    Public Function GetMainPN(ByVal strHinban As String) As String
        Dim strPN As String
        Dim strMainPN As String

        GetMainPN = ""
        strPN = Trim(strHinban)
        If IsNoHinban(strPN) Then Exit Function

        strMainPN = ReadMstText("select * from MstHin0New WHERE Hinban=? ORDER BY Hinban", strPN, "MainPN")
        ' The fallback makes an unregistered part, or one with a blank MainPN, its own main part:
        ' "X-1" not in MstHin0New gives "X-1", so Get_addPN then finds no suffix.
        If strMainPN = "" Then strMainPN = strPN
        GetMainPN = strMainPN
    End Function

    '--------------------------------------------------------------------------------
    '   機能：付加品番（サイレンサー・Ｒユニット等、本体品番の後ろに付く部分）を取得する
    '   備考：本体品番で始まらない品番、本体だけの品番は""
    '--------------------------------------------------------------------------------
    Public Function Get_addPN(ByVal strHinban As String) As String
        Dim strPN As String
        Dim strMainPN As String

        Get_addPN = ""
        strPN = Trim(strHinban)
        If IsNoHinban(strPN) Then Exit Function

        strMainPN = GetMainPN(strPN)
        ' The part must be longer than its main part and begin with it, ignoring case. Example:
        ' "AB12-S" with MainPN "AB12" gives "-S"; if the master's MainPN were "CD34", or equal to
        ' the whole part, the result stays "".
        If Len(strPN) > Len(strMainPN) And strPN.StartsWith(strMainPN, StringComparison.OrdinalIgnoreCase) Then
            Get_addPN = Mid(strPN, Len(strMainPN) + 1)
        End If
    End Function

    '--------------------------------------------------------------------------------
    '   機能：性能データ（MstHinS1New・MstHinSPEC・ノッチ表）の品番を取得する
    '   備考：付加品番を除いた品番。付加品番の無い品番はそのまま
    '--------------------------------------------------------------------------------
    Public Function GetMainPN_D(ByVal strHinban As String) As String
        Dim strPN As String

        GetMainPN_D = ""
        strPN = Trim(strHinban)
        If IsNoHinban(strPN) Then Exit Function

        ' Cuts the suffix length off the end of the trimmed part, so the caller's spelling is kept
        ' rather than the master's: "AB12-S" (6 chars) minus "-S" (2) gives Left 4 = "AB12"; a
        ' part with no suffix comes back whole.
        GetMainPN_D = Left(strPN, Len(strPN) - Len(Get_addPN(strPN)))
    End Function

    '--------------------------------------------------------------------------------
    '   機能：登録品番（マスタの表記）を取得する
    '   備考：MstHin0New に登録の表記。未登録の品番はそのまま
    '--------------------------------------------------------------------------------
    Public Function GetHinban_P(ByVal strHinban As String) As String
        Dim strPN As String
        Dim strHinbanP As String

        GetHinban_P = ""
        strPN = Trim(strHinban)
        If IsNoHinban(strPN) Then Exit Function

        ' The stored Hinban column is returned, not the input, so where the database's text match
        ' ignores differences such as letter case, the master's own form replaces the caller's.
        strHinbanP = ReadMstText("select * from MstHin0New WHERE Hinban=? ORDER BY Hinban", strPN, "Hinban")
        If strHinbanP = "" Then strHinbanP = strPN
        GetHinban_P = strHinbanP
    End Function

    '--------------------------------------------------------------------------------
    '   機能：機器判別フラグ（KikiFlg_N）を取得する
    '   備考：本体は MstHinS0New、フードは tbl_Hood。無い時は0
    '--------------------------------------------------------------------------------
    Public Function GetKikiFlg_N(ByVal strHinban As String) As Integer
        Dim strPN As String
        Dim strFlg As String

        GetKikiFlg_N = 0
        strPN = Trim(strHinban)
        If IsNoHinban(strPN) Then Exit Function

        ' MstHinS0New is searched by main part first; tbl_Hood is searched with the full trimmed
        ' part only when that gives "" (no row or a blank flag), so a unit in both tables takes
        ' the MstHinS0New flag.
        strFlg = ReadMstText("select * from MstHinS0New WHERE MainPN=? ORDER BY MainPN", GetMainPN(strPN), "KikiFlg_N")
        If strFlg = "" Then
            strFlg = ReadMstText("select * from tbl_Hood WHERE Hinban_H=? ORDER BY Hinban_H", strPN, "KikiFlg_N")
        End If
        GetKikiFlg_N = CLngSafty(strFlg)
    End Function

    '--------------------------------------------------------------------------------
    '   機能：機器種類（旧機器Type：1,2,4,5,8,9,10,13,21,22,25,41,120…）を取得する
    '   備考：tblKikiFlg.KikiType。登録の無い機器判別フラグは0
    '--------------------------------------------------------------------------------
    Public Function GetKikiType(ByVal intKikiFlg_N As Integer) As Short
        ' Flag 0 gets no shortcut: it is queried like any other value, and a flag with no
        ' tblKikiFlg row reaches CIntSafty as "".
        GetKikiType = CIntSafty(ReadMstText("select * from tblKikiFlg WHERE KikiFlg_N=? ORDER BY KikiFlg_N", intKikiFlg_N, "KikiType"))
    End Function

    '--------------------------------------------------------------------------------
    '   機能：機器形状番号（"S3","K3","K4"…）を取得する
    '   備考：tblKikiFlg.ShapeNo。無い時は""
    '--------------------------------------------------------------------------------
    Public Function GetKikiShapeNo(ByVal intKikiFlg_N As Integer) As String
        GetKikiShapeNo = ReadMstText("select * from tblKikiFlg WHERE KikiFlg_N=? ORDER BY KikiFlg_N", intKikiFlg_N, "ShapeNo")
    End Function

    '--------------------------------------------------------------------------------
    '   機能：フードの関連品（OEM区分）を取得する
    '   備考：MstHin0New.OEM_Kbn（basSub03.getOEM_Kbn と同じ列を専用のコマンドで読む）
    '--------------------------------------------------------------------------------
    Public Function GetHood_OEM(ByVal strHinban As String) As String
        GetHood_OEM = ""
        If IsNoHinban(strHinban) Then Exit Function
        GetHood_OEM = ReadMstText("select * from MstHin0New WHERE Hinban=? ORDER BY Hinban", Trim(strHinban), "OEM_Kbn")
    End Function

    '--------------------------------------------------------------------------------
    '   機能：品名を取得する（MstHin0New.Hinmei、無い時は""）
    '--------------------------------------------------------------------------------
    Public Function SetHinmei(ByVal strHinban As String) As String
        SetHinmei = ""
        If IsNoHinban(strHinban) Then Exit Function
        SetHinmei = ReadMstText("select * from MstHin0New WHERE Hinban=? ORDER BY Hinban", Trim(strHinban), "Hinmei")
    End Function

    '--------------------------------------------------------------------------------
    '   機能：品名と現在の単価を取得する（無い時は""と0）
    '--------------------------------------------------------------------------------
    Public Sub SetHinmeiTanka(ByVal strHinban As String, ByRef lngTanka As Integer, ByRef strHinmei As String)
        ' Price and name come from two separate queries on MstHin0New; the price column follows
        ' the revision globals set by SetReadRevision.
        lngTanka = GetTanka(strHinban)
        strHinmei = SetHinmei(strHinban)
    End Sub

    '--------------------------------------------------------------------------------
    '   機能：価格設定に従った単価を取得する
    '   備考：MstHin0New の Tanka<n>（n＝価格改定ID、改定前の価格はその一つ前の列）。
    '         その改定に単価の無い品番・未登録の品番は0
    '--------------------------------------------------------------------------------
    Public Function GetTanka(ByVal strHinban As String) As Integer
        Dim cmd As OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader
        Dim intRevision As Short
        Dim strColumn As String
        Dim i As Short

        GetTanka = 0
        If IsNoHinban(strHinban) Then Exit Function

        ' Column choice: the revision id (the latest when not read yet) minus gintRevision_Ini,
        ' never below 1. Example: id 3 with Ini 1 reads Tanka2; id 1 with Ini 1 gives 0, clamped
        ' to Tanka1; id 0 with latest 4 and Ini 0 reads Tanka4.
        intRevision = gintRevision_id
        If intRevision = 0 Then intRevision = GetNewRevision()
        intRevision = intRevision - gintRevision_Ini
        If intRevision < 1 Then intRevision = 1
        strColumn = "Tanka" & intRevision

        OpenMstDB()
        cmd = New OleDb.OleDbCommand
        cmd.Connection = gcnMstDatabase
        cmd.CommandText = "select * from MstHin0New WHERE Hinban=? ORDER BY Hinban"
        cmd.Parameters.AddWithValue("@Hinban", Trim(strHinban))
        rd = cmd.ExecuteReader()
        If rd.Read() Then
            ' Columns are matched by name, ignoring case, by scanning FieldCount instead of using
            ' rd(strColumn), so a revision with no TankaN column leaves the price at 0 instead of
            ' raising an error.
            For i = 0 To rd.FieldCount - 1
                If String.Compare(rd.GetName(i), strColumn, True) = 0 Then
                    GetTanka = CLngSafty(rd(i).ToString)
                    Exit For
                End If
            Next i
        End If
        rd.Close()
    End Function

    ' 最新の価格改定ID（tbl_Price_Revision_Date の最大、無い時は1）
    Private Function GetNewRevision() As Short
        Dim cmd As OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader

        GetNewRevision = 1
        OpenMstDB()
        cmd = New OleDb.OleDbCommand
        cmd.Connection = gcnMstDatabase
        cmd.CommandText = "select * from tbl_Price_Revision_Date ORDER BY Revision_id"
        rd = cmd.ExecuteReader()
        ' Every row is compared and the largest kept, so the ORDER BY does not matter: ids 1, 2
        ' and 5 give 5; an empty table, or ids all 1 or lower, leave the starting 1.
        Do While rd.Read()
            If CIntSafty(rd("Revision_id").ToString) > GetNewRevision Then GetNewRevision = CIntSafty(rd("Revision_id").ToString)
        Loop
        rd.Close()
    End Function

    '--------------------------------------------------------------------------------
    '   機能：物件の価格設定を読み込む（gintRevision_Ini, gintRevision_id, gintTanka3_NG）
    '   引数：intMode  0:物件の設定（tblMituSitei）を読む
    '   備考：設定の無い物件はプラングループのマスタ（tblHinGroupName_ACHRate）の価格設定
    '--------------------------------------------------------------------------------
    Public Sub SetReadRevision(ByVal intMode As Short)
        Dim cmd As OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader
        Dim blnRow As Boolean
        Dim intIni As Short
        Dim intId As Short
        Dim intMstFlg As Short
        Dim intMstIni As Short
        Dim intMstId As Short

        '物件の価格設定（複数行の時は最後の行）
        blnRow = False
        intIni = 0
        intId = 0
        ' gcnDatabase is not opened in this routine, so the project database must already be open;
        ' when tblMituSitei holds several rows, the last one read wins.
        cmd = New OleDb.OleDbCommand
        cmd.Connection = gcnDatabase
        cmd.CommandText = "select * from tblMituSitei"
        rd = cmd.ExecuteReader()
        Do While rd.Read()
            blnRow = True
            intIni = CIntSafty(rd("Revision_Ini").ToString)
            intId = CIntSafty(rd("Revision_id").ToString)
        Loop
        rd.Close()

        'プラングループの価格設定（RecNo順の1件目）
        intMstFlg = 0
        intMstIni = 0
        intMstId = 0
        ' OpenAutoPESDB and OpenAutoSPDB are both called before choosing: plan group 1 uses
        ' gcnMstHinAutoPESDatabase, any other group number gcnMstHinAutoSPDatabase; if the chosen
        ' connection is not open, the group values stay 0.
        Call OpenAutoPESDB()
        Call OpenAutoSPDB()
        cmd = New OleDb.OleDbCommand
        If L_W.PlanGroupNo = 1 Then
            cmd.Connection = gcnMstHinAutoPESDatabase
        Else
            cmd.Connection = gcnMstHinAutoSPDatabase
        End If
        If cmd.Connection.State = ConnectionState.Open Then
            cmd.CommandText = "select * from tblHinGroupName_ACHRate WHERE GroupNo=? ORDER BY RecNo"
            cmd.Parameters.AddWithValue("@GroupNo", L_W.PlanGroupNo)
            rd = cmd.ExecuteReader()
            If rd.Read() Then
                intMstFlg = CIntSafty(rd("Revision_flg").ToString)
                intMstIni = CIntSafty(rd("Revision_ini").ToString)
                intMstId = CIntSafty(rd("Revision_id").ToString)
            End If
            rd.Close()
        End If
        ' With no group revision, the latest master revision becomes the reference that the
        ' project revision is measured against below.
        If intMstId = 0 Then intMstId = GetNewRevision()

        ' A project revision of 0 means unset. The group's initial offset is taken only when
        ' tblMituSitei has no row at all and Revision_flg is 1; a project row with id 0 gets
        ' offset 0 even if its Revision_Ini was set. Example: no project row, group flg 1, ini 1,
        ' id 0, latest 4 gives id 4, Ini 1.
        If intId = 0 Then
            '未設定：マスタの改定、価格選択のあるグループは初期化時の価格
            intId = intMstId
            If blnRow = False And intMstFlg = 1 Then
                intIni = intMstIni
            Else
                intIni = 0
            End If
        End If

        gintRevision_Ini = intIni
        gintRevision_id = intId
        ' Compares the revision actually priced with the reference: id 4, Ini 0, reference 4 gives
        ' 4 >= 4, so 1; id 4, Ini 1 gives 3 < 4, so 0. GetTanka reads these globals, so this must
        ' run before the project's prices are read.
        If intId - intIni >= intMstId Then
            gintTanka3_NG = 1
        Else
            gintTanka3_NG = 0
        End If
    End Sub

    '--------------------------------------------------------------------------------
    '   機能：見積書外し品（持ち帰り品・メーカー支給品など）か（1:外す 0:載せる）
    '--------------------------------------------------------------------------------
    Public Function GetNoEstimate(ByVal strHinban As String) As Short
        GetNoEstimate = 0
        If IsNoHinban(strHinban) Then Exit Function
        ' Only a NoEstimate value of 1 sets the flag; blank, 0, 2 or any other value keeps the
        ' part on the estimate.
        If CIntSafty(ReadMstText("select * from MstHin0New WHERE Hinban=? ORDER BY Hinban", Trim(strHinban), "NoEstimate")) = 1 Then
            GetNoEstimate = 1
        End If
    End Function

    '--------------------------------------------------------------------------------
    '   機能：有効換気量率（天井ポット２段ダクト等）を取得する
    '   引数：intFlg  0:排気 1:給気
    '   備考：tbl_Hontai の Effect_EA／Effect_SA。率の無い機器は1、品番なしは0
    '--------------------------------------------------------------------------------
    Public Function GetEffect(ByVal strHinban As String, ByVal intFlg As Short) As Single
        Dim strEffect As String

        GetEffect = 0
        If IsNoHinban(strHinban) Then Exit Function

        ' intFlg 0 reads the exhaust rate, and every other value, not just 1, reads the supply
        ' rate; both look up tbl_Hontai by the master MainPN.
        If intFlg = 0 Then
            strEffect = ReadMstText("select * from tbl_Hontai WHERE MainPN=? ORDER BY MainPN", GetMainPN(strHinban), "Effect_EA")
        Else
            strEffect = ReadMstText("select * from tbl_Hontai WHERE MainPN=? ORDER BY MainPN", GetMainPN(strHinban), "Effect_SA")
        End If
        GetEffect = CSngSafty(strEffect)
        ' A missing row, a blank rate and a zero or negative rate all become 1, so such units
        ' count at full volume; only the no-part case returns 0.
        If GetEffect <= 0 Then GetEffect = 1
    End Function

    '--------------------------------------------------------------------------------
    '   機能：レンジフード等（機器Type 9）の換気量を取得する
    '   備考：MstHinS1New の EV 風量（L_W.Hz）で、運転ノッチのうち最も弱いもの（0でない最後の
    '         ノッチ）。データの無い品番・品番なしは0
    '--------------------------------------------------------------------------------
    Public Function GetQ9(ByVal strHinban As String) As Single
        Dim cmd As OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader
        Dim strHz As String
        Dim j As Short

        GetQ9 = 0
        If IsNoHinban(strHinban) Then Exit Function

        If L_W.Hz = 50 Then strHz = "50" Else strHz = "60"
        OpenMstDB()
        cmd = New OleDb.OleDbCommand
        cmd.Connection = gcnMstDatabase
        cmd.CommandText = "select * from MstHinS1New WHERE MainPN=? ORDER BY MainPN"
        ' Any frequency other than 50 uses the 60 Hz columns. The table is keyed by GetMainPN_D,
        ' the part with its suffix cut off, not by the master MainPN used elsewhere in this
        ' module.
        cmd.Parameters.AddWithValue("@MainPN", GetMainPN_D(strHinban))
        rd = cmd.ExecuteReader()
        If rd.Read() Then
            ' All 16 notch columns for the chosen frequency are read, and each positive value
            ' overwrites the result, so the last positive notch wins: Q1=300, Q2=200, Q3=0,
            ' Q4=120, the rest 0 gives 120. Every one of the 16 columns must exist, since rd(name)
            ' throws on a missing one.
            For j = 1 To 16
                If CSngSafty(rd("Q" & j & "_EV" & strHz).ToString) > 0 Then
                    GetQ9 = CSngSafty(rd("Q" & j & "_EV" & strHz).ToString)
                End If
            Next j
        End If
        rd.Close()
    End Function

    '--------------------------------------------------------------------------------
    '   機能：ダクト種類名からダクトコードを取得する（ＭＥＳＣ区分を見ない）
    '   備考：CodeIndexD の DuctSyu、無い時は DuctSyu_S。無い時は""
    '--------------------------------------------------------------------------------
    Public Function GetDuctCodeNon(ByVal strSyuName As String) As String
        Dim strName As String

        GetDuctCodeNon = ""
        strName = Trim(strSyuName)
        If strName = "" Then Exit Function

        ' The DuctSyu code group is searched first and DuctSyu_S only when it yields "", so a name
        ' in both groups takes the DuctSyu code.
        GetDuctCodeNon = ReadMstCode2("DuctSyu", strName)
        If GetDuctCodeNon = "" Then
            GetDuctCodeNon = ReadMstCode2("DuctSyu_S", strName)
        End If
    End Function

    ' CodeIndexD の Code2（Code1・名称で検索、RecNo順の1件目）
    Private Function ReadMstCode2(ByVal strCode1 As String, ByVal strName As String) As String
        Dim cmd As OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader

        ReadMstCode2 = ""
        OpenMstDB()
        cmd = New OleDb.OleDbCommand
        cmd.Connection = gcnMstDatabase
        cmd.CommandText = "select * from CodeIndexD WHERE Code1=? AND Name=? ORDER BY RecNo"
        ' OLE DB parameters are positional, so Code1 must be added before Name to match the order
        ' of the "?" markers.
        cmd.Parameters.AddWithValue("@Code1", strCode1)
        cmd.Parameters.AddWithValue("@Name", strName)
        rd = cmd.ExecuteReader()
        If rd.Read() Then
            ReadMstCode2 = Trim(rd("Code2").ToString)
        End If
        rd.Close()
    End Function

    '--------------------------------------------------------------------------------
    '   機能：プラングループで表示しない品番か（1:一覧から外す 0:表示）
    '   備考：グループの表示リスト（tblHinDisplayList_ND）で mesc=1 の品番。mesc<>1 で絞るのは
    '         IsHoodCtrl と同じく通常モード、又は顧客モードのグループ1
    '--------------------------------------------------------------------------------
    Public Function getMescNew(ByVal strHinban As String, ByVal intPlanGroupNo As Short) As Short
        Dim cmd As OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader

        getMescNew = 0
        If IsNoHinban(strHinban) Then Exit Function
        ' Filtering applies only in eco mode 0, or with the customer setting 1 and group 1; every
        ' other combination shows the part (0) without a query.
        If Not (gIni.intEcoMode = 0 Or (gIni.intCustomer = 1 And intPlanGroupNo = 1)) Then Exit Function

        cmd = New OleDb.OleDbCommand
        If intPlanGroupNo = 1 Then
            Call OpenAutoPESDB()
            cmd.Connection = gcnMstHinAutoPESDatabase
        Else
            Call OpenAutoSPDB()
            cmd.Connection = gcnMstHinAutoSPDatabase
        End If
        ' If the group's database connection is not open, the part is shown rather than hidden.
        If cmd.Connection.State <> ConnectionState.Open Then Exit Function

        cmd.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=? AND MainPN=? Order by Node,RecNo"
        cmd.Parameters.AddWithValue("@GroupNo", intPlanGroupNo)
        cmd.Parameters.AddWithValue("@MainPN", GetMainPN(strHinban))
        ' Only the first matching row by Node then RecNo is checked; a part listed under several
        ' nodes is hidden only when that first row has mesc 1.
        rd = cmd.ExecuteReader()
        If rd.Read() Then
            If CIntSafty(rd("mesc").ToString) = 1 Then getMescNew = 1
        End If
        rd.Close()
    End Function

    '--------------------------------------------------------------------------------
    '   機能：生産区分を取得する
    '   引数：intKbnNo  (戻り) 0:通常 1:生産終了 2:生産終了予定（frmHinban.DisplaySeisan：1 は両方のチェックで、2 は「生産終了予定を除外する」で隠す）
    '   備考：MstHin0New.SeisanEnd（生産終了日 yyyy/MM/dd）が今日以前なら生産終了、
    '         先なら生産終了予定。通常品は""
    '--------------------------------------------------------------------------------
    Public Function getSeisanKbn(ByVal strHinban As String, ByRef intKbnNo As Short) As String
        Dim strEnd As String

        getSeisanKbn = ""
        intKbnNo = 0
        If IsNoHinban(strHinban) Then Exit Function

        strEnd = ReadMstText("select * from MstHin0New WHERE Hinban=? ORDER BY Hinban", Trim(strHinban), "SeisanEnd")
        ' A blank or unparsable SeisanEnd leaves the part as normal: "" with kind 0.
        If Not IsDate(strEnd) Then Exit Function

        ' Today has no time part, so an end date equal to today already counts as ended (kind 1);
        ' only later dates give kind 2.
        If CDate(strEnd) <= Today Then
            intKbnNo = 1
            getSeisanKbn = "生産終了"
        Else
            intKbnNo = 2
            getSeisanKbn = "生産終了予定"
        End If
    End Function

    '--------------------------------------------------------------------------------
    '   機能：自然給気口の標準ルーバー品番を取得する
    '   備考：frmHinban（SetLouverDisp）と同じ tbl_grille_V.LVMainPN（本体の MainPN の1件目）。
    '         MstHinS0New.LVMainPN は品番の後ろに付く記号（-LW 等）で、ルーバー品番ではない。無い時は""
    '--------------------------------------------------------------------------------
    Public Function getLVHinban_INI(ByVal strHinban As String) As String
        getLVHinban_INI = ""
        If IsNoHinban(strHinban) Then Exit Function
        getLVHinban_INI = ReadMstText("select * from tbl_grille_V WHERE MainPN_GR=? Order by MainPN_GR", GetMainPN(strHinban), "LVMainPN")
    End Function

    '--------------------------------------------------------------------------------
    '   機能：保存するルーバー品番（tblBuzai Syu=11）を取得する
    '   備考：frmHinban（SetLouverDisp）と同じく、MstHinS4LNew のルーバーはそのまま、
    '         それ以外（自動選定で入る MstHinS0New.LVMainPN の記号）は本体の標準ルーバー
    '--------------------------------------------------------------------------------
    Public Function getLVHinban_Buzai(ByVal strHinban As String, ByVal strLVHinban As String) As String
        getLVHinban_Buzai = Trim(strLVHinban)
        ' The given louver is checked against MstHinS4LNew even when blank; anything not found
        ' there, including "", is replaced by the unit's standard louver, which is itself "" when
        ' tbl_grille_V has no row.
        If ReadMstText("select * from MstHinS4LNew WHERE Hinban=? Order by Hinban", getLVHinban_Buzai, "Hinban") = "" Then
            getLVHinban_Buzai = getLVHinban_INI(strHinban)
        End If
    End Function

    '--------------------------------------------------------------------------------
    '   機能：品番の写真ファイル（PictFolder\品番.jpg／.bmp、無い時は本体品番）を取得する
    '   備考：ファイルが無い時は""
    '--------------------------------------------------------------------------------
    Public Function SetPicFile(ByVal strHinban As String) As String
        Dim strName As String
        Dim strExt As String
        Dim strFile As String

        SetPicFile = ""
        If IsNoHinban(strHinban) Then Exit Function

        ' Search order is part .jpg, part .bmp, main part .jpg, main part .bmp, stopping at the
        ' first file that exists; when the part is its own main part, the same two files are
        ' tested again.
        For Each strName In New String() {Trim(strHinban), GetMainPN(strHinban)}
            For Each strExt In New String() {".jpg", ".bmp"}
                strFile = gIni.strPictFolder & "\" & strName & strExt
                If System.IO.File.Exists(strFile) Then
                    SetPicFile = strFile
                    Exit Function
                End If
            Next strExt
        Next strName
    End Function

End Module
