' Holds two equipment configurations, index 0 and index 1, and moves them between the plan tables,
' the master hood-control tables and the diaKiki dialog. InitKikiBaseFlg fills every field with 9
' so that SetKikiBaseFlg_mdb copies master values only into fields still at 9. ReadKikiBaseFlg
' loads stored values instead, and UpdateKikiBaseFlg writes them back into one-row tables.
' DispKikiControl_mdb, chkHoodPtn and chkHoodPtnQhi query the same master connection to enable
' dialog panels and to show the hood series that matches each side. setNowBaseFlg copies one index
' into mTarKikiBaseFlg, and setNowBaseInout splits that copy into an EA entry and an OA entry. All
' queries share module-level command and reader objects, so each reader is closed before the next
' query on it runs.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

Module basKikiBaseSet
    ''' <summary>
    ''' Every method here indexes entries 0 and 1 (the _0/_1 plan tables, the _D/_V master tables),
    ''' so the array must hold at least two elements before any of them runs.
    ''' </summary>
    Public KikiBaseFlgNew() As KikiBase                            '機器構成フラグ
    ''' <summary>
    ''' ReadKikiBaseFlg ReDims it to exactly two elements and setNowBaseInout fills it: element 0
    ''' carries the EA fields of mTarKikiBaseFlg and element 1 carries the OA fields.
    ''' </summary>
    Public mtargetKikiBaseInout() As KikiBase_Inout
    ''' <summary>
    ''' KikiBase is a Structure, so setNowBaseFlg stores a value copy here; changing fields of this
    ''' variable does not change the matching KikiBaseFlgNew entry.
    ''' </summary>
    Public mTarKikiBaseFlg As New KikiBase                          '現在の機器構成フラグ
    ''' <summary>
    ''' Set by setNowBaseFlg to the index it copied; ReadKikiBaseFlg resets it to 0 before selecting
    ''' index 0.
    ''' </summary>
    Public mintNowBase_HinbanSw As Short = 0                        '現在の適用品番SW
    ''' <summary>
    ''' ReadKikiBaseFlg resets this to 0 together with the selected index.
    ''' </summary>
    Public mintNowBase_InOut As Short = 0                           '現在の構成選択入力・出力
    Public mintSameFD As Short = 0                                  '強制的Qhi FD指定
    Public mstrTa_Form As String = ""                               '搬送風向き
    ''' <summary>
    ''' One configuration made of a Qhi group, an EA group and an OA group with the same kinds of
    ''' fields, plus shared HiLo, air-inlet and sensor flags. After InitKikiBaseFlg the value 9, or
    ''' the string "9" for the colour fields, marks a field as not yet chosen. Every loader replaces
    ''' an empty colour with "S".
    ''' </summary>
    Public Structure KikiBase
        ''' <summary>
        ''' Held in memory as a code from 0 to 4. The stored code 41 is read back as 4 with
        ''' QhiKW_KWC set to 1.
        ''' </summary>
        Dim QhiType As Short                                        'Qhiタイプ
        Dim QhiHiLo As Short
        Dim QhiFD As Short                                          'Qhi Fan Direction
        Dim QhiZai As Short
        Dim QhiShape As Short
        Dim QhiVB As Short                                          'ベルト、ダイレクト Div
        Dim QhiIro As String                                        'Qhi 色
        ''' <summary>
        ''' Holds 0 or 1 once resolved, or 9 after InitKikiBaseFlg until SetKikiBaseFlg_mdb resolves
        ''' it. UpdateKikiBaseFlg stores a 1 by writing QhiType 4 as 41.
        ''' </summary>
        Dim QhiKW_KWC As Short                                      'Qhiタイプ
        Dim FD_EA As Short
        Dim Zai_EA As Short
        Dim Shape_EA As Short
        Dim Use_EA As Short
        Dim Garari_EA As Short
        Dim Ami_EA As Short
        Dim VB_EA As Short                                          'ベルト、ダイレクト Div
        Dim Iro_EA As String
        Dim FD_OA As Short
        Dim Zai_OA As Short
        Dim Shape_OA As Short
        Dim Use_OA As Short
        Dim Garari_OA As Short
        Dim Ami_OA As Short
        Dim VB_OA As Short                                          'ベルト、ダイレクト Div
        Dim Iro_OA As String
        Dim HiLo As Short                                           'HiLo フラグ
        Dim AirInType As Short                                      '吸込Type
        Dim AirInHiLo As Short                                      '吸込Hi-Lo
        Dim SwType As Short                                         'CO2センサータイプフラグ
        Dim SWFlg As Short                                          'CO2センサーフラグ
        ''' <summary>
        ''' Not loaded or saved by this module. setNowBaseFlg stamps it on the current copy with the
        ''' index that copy came from.
        ''' </summary>
        Public HinbanSW As Short                                    '適用品番
    End Structure
    ''' <summary>
    ''' The field set of one side, used for element 0 (EA) and element 1 (OA) of
    ''' mtargetKikiBaseInout.
    ''' </summary>
    Public Structure KikiBase_Inout
        Dim FD As Short
        Dim Zai As Short
        Dim Shape As Short
        Dim Use As Short
        Dim Garari As Short
        Dim Ami As Short
        Dim VB As Short                                          'ベルト、ダイレクト Div
        Dim Iro As String
    End Structure
    '構成Flg読込
    Public Sub ReadKikiBaseFlg()

        ' Loads both configurations from the plan tables and then makes index 0 current. Whether
        ' tblKikiBaseFlgNew_0 has any rows decides which table layout is read. Fields are
        ' overwritten only by rows that exist, so an index whose table is empty keeps the values
        ' it held before the call.
        Dim iFor As Short
        Dim iOLD As Short
        Dim strWork As String = ""

        iFor = 0
        iOLD = 0
        ' Gives the inout array exactly the two elements that setNowBaseInout, called at the end
        ' through setNowBaseFlg, writes into.
        ReDim mtargetKikiBaseInout(1)

        ' Only the presence of rows is tested. An empty tblKikiBaseFlgNew_0 sets iOLD to 1 and
        ' switches to the legacy single-table layout below; any row selects the per-index tables.
        gcmd.CommandText = "select * from tblKikiBaseFlgNew_0"
        gdbRD = gcmd.ExecuteReader
        If gdbRD.HasRows = False Then
            iOLD = 1
        Else
            iOLD = 0
        End If
        ' The probe reader is closed before gdbRD is reassigned, so only one reader is open on the
        ' shared command at a time.
        gdbRD.Close()

        ' Read in both layouts. In the legacy layout it supplies every field of index 0. Otherwise
        ' it supplies only the HiLo, air-inlet and sensor flags, for both indexes.
        gcmd.CommandText = "select * from tblKikiBaseFlg"
        gdbRD = gcmd.ExecuteReader
        If gdbRD.HasRows = False Then
        Else
            ' With several rows, each row overwrites the same entries, so the values of the last
            ' row read remain.
            While gdbRD.Read
                If iOLD = 1 Then
                    ' The legacy table has a single set of hood columns, so the EA fields and the
                    ' OA fields below are filled from the same FD, Zai, Shape, Use, Garari, Ami,
                    ' VB and Iro columns.
                    With KikiBaseFlgNew(0)
                        .QhiType = CIntSafty(gdbRD("QhiType").ToString)
                        .QhiHiLo = CIntSafty(gdbRD("QhiHiLo").ToString)
                        .QhiFD = CIntSafty(gdbRD("QhiFD").ToString)
                        .QhiZai = CIntSafty(gdbRD("QhiZai").ToString)
                        .QhiShape = CIntSafty(gdbRD("QhiShape").ToString)
                        ' The legacy layout stores no 41 type code, so the KW flag always starts
                        ' at 0 on this path.
                        .QhiKW_KWC = 0

                        .FD_EA = CIntSafty(gdbRD("FD").ToString)
                        .Zai_EA = CIntSafty(gdbRD("Zai").ToString)
                        .Shape_EA = CIntSafty(gdbRD("Shape").ToString)
                        .Use_EA = CIntSafty(gdbRD("Use").ToString)
                        .Garari_EA = CIntSafty(gdbRD("Garari").ToString)
                        .Ami_EA = CIntSafty(gdbRD("Ami").ToString)
                        ' Use code 3 is split into Use 0 plus Ami 1; for example, a stored Use 3
                        ' with Ami 0 loads as Use_EA 0 and Ami_EA 1. Ami must be read before this
                        ' check, or the read would overwrite the forced 1. The OA side repeats the
                        ' same split.
                        If .Use_EA = 3 Then
                            .Use_EA = 0
                            .Ami_EA = 1
                        End If
                        .VB_EA = CIntSafty(gdbRD("VB").ToString)
                        .Iro_EA = Trim(gdbRD("Iro").ToString)
                        ' An empty or null colour becomes "S", the default every colour field in
                        ' this module falls back to.
                        If .Iro_EA = "" Then
                            .Iro_EA = "S"
                        End If
                        .FD_OA = CIntSafty(gdbRD("FD").ToString)
                        .Zai_OA = CIntSafty(gdbRD("Zai").ToString)
                        .Shape_OA = CIntSafty(gdbRD("Shape").ToString)
                        .Use_OA = CIntSafty(gdbRD("Use").ToString)
                        .Garari_OA = CIntSafty(gdbRD("Garari").ToString)
                        .Ami_OA = CIntSafty(gdbRD("Ami").ToString)
                        If .Use_OA = 3 Then
                            .Use_OA = 0
                            .Ami_OA = 1
                        End If
                        .VB_OA = CIntSafty(gdbRD("VB").ToString)
                        .Iro_OA = Trim(gdbRD("Iro").ToString)
                        If .Iro_OA = "" Then
                            .Iro_OA = "S"
                        End If

                        .HiLo = CIntSafty(gdbRD("HiLo").ToString)
                        .AirInType = CIntSafty(gdbRD("AirInType").ToString)
                        .AirInHiLo = CIntSafty(gdbRD("AirInHiLo").ToString)
                        .SwType = CIntSafty(gdbRD("SwType").ToString)
                        .SWFlg = CIntSafty(gdbRD("SwFlg").ToString)
                    End With
                Else
                    ' New layout: only these shared flags come from the legacy table, and they are
                    ' copied to both indexes. When tblKikiBaseFlgNew_0 or _1 has a row, the loop
                    ' below sets them again from that table's own columns.
                    With KikiBaseFlgNew(0)
                        .HiLo = CIntSafty(gdbRD("HiLo").ToString)
                        .AirInType = CIntSafty(gdbRD("AirInType").ToString)
                        .AirInHiLo = CIntSafty(gdbRD("AirInHiLo").ToString)
                        .SwType = CIntSafty(gdbRD("SwType").ToString)
                        .SWFlg = CIntSafty(gdbRD("SwFlg").ToString)
                    End With
                    With KikiBaseFlgNew(1)
                        .HiLo = CIntSafty(gdbRD("HiLo").ToString)
                        .AirInType = CIntSafty(gdbRD("AirInType").ToString)
                        .AirInHiLo = CIntSafty(gdbRD("AirInHiLo").ToString)
                        .SwType = CIntSafty(gdbRD("SwType").ToString)
                        .SWFlg = CIntSafty(gdbRD("SwFlg").ToString)
                    End With
                End If
            End While
        End If
        gdbRD.Close()

        ' Legacy layout: index 1 becomes a field-for-field value copy of index 0, so both sides
        ' start identical and later edits to one do not affect the other.
        If iOLD = 1 Then
            '強制的ツインファン
            KikiBaseFlgNew(1) = KikiBaseFlgNew(0)
        End If

        ' New layout: entry i is loaded from tblKikiBaseFlgNew_i, for i = 0 and 1.
        If iOLD = 0 Then
            Dim Tablename As String
            Dim i As Short = 0
            Tablename = ""

            For i = 0 To 1
                Select Case i
                    Case 0
                        Tablename = "tblKikiBaseFlgNew_0"
                    Case 1
                        Tablename = "tblKikiBaseFlgNew_1"
                End Select

                ' The table name comes only from the two literals selected above.
                gcmd.CommandText = "select * from " & Tablename
                gdbRD = gcmd.ExecuteReader
                If gdbRD.HasRows = False Then
                Else
                    While gdbRD.Read
                        With KikiBaseFlgNew(i)
                            .QhiType = CIntSafty(gdbRD("QhiType").ToString)
                            .QhiHiLo = CIntSafty(gdbRD("QhiHiLo").ToString)
                            .QhiFD = CIntSafty(gdbRD("QhiFD").ToString)
                            .QhiZai = CIntSafty(gdbRD("QhiZai").ToString)
                            .QhiShape = CIntSafty(gdbRD("QhiShape").ToString)
                            ' QhiVB and QhiIro are read only in this layout; the legacy path above
                            ' does not assign them.
                            .QhiVB = CIntSafty(gdbRD("QhiVB").ToString)
                            .QhiIro = Trim(gdbRD("QhiIro").ToString)
                            If .QhiIro = "" Then
                                .QhiIro = "S"
                            End If
                            ' A stored type 41 is decoded into type 4 with QhiKW_KWC = 1, and any
                            ' other type sets QhiKW_KWC to 0. UpdateKikiBaseFlg performs the
                            ' reverse, so a saved pair of 4 and 1 round-trips: 4/1 is written as
                            ' 41 and read back as 4/1.
                            If .QhiType = 41 Then
                                .QhiType = 4
                                .QhiKW_KWC = 1
                            Else
                                .QhiKW_KWC = 0
                            End If
                            ' Unlike the legacy layout, OA and EA have separate columns here, so
                            ' the two sides can differ.
                            .FD_OA = CIntSafty(gdbRD("FD_OA").ToString)
                            .Zai_OA = CIntSafty(gdbRD("Zai_OA").ToString)
                            .Shape_OA = CIntSafty(gdbRD("Shape_OA").ToString)
                            .Use_OA = CIntSafty(gdbRD("Use_OA").ToString)
                            .Garari_OA = CIntSafty(gdbRD("Garari_OA").ToString)
                            .Ami_OA = CIntSafty(gdbRD("Ami_OA").ToString)
                            .VB_OA = CIntSafty(gdbRD("VB_OA").ToString)
                            .Iro_OA = Trim(gdbRD("Iro_OA").ToString)
                            If .Iro_OA = "" Then
                                .Iro_OA = "S"
                            End If
                            .FD_EA = CIntSafty(gdbRD("FD_EA").ToString)
                            .Zai_EA = CIntSafty(gdbRD("Zai_EA").ToString)
                            .Shape_EA = CIntSafty(gdbRD("Shape_EA").ToString)
                            .Use_EA = CIntSafty(gdbRD("Use_EA").ToString)
                            .Garari_EA = CIntSafty(gdbRD("Garari_EA").ToString)
                            .Ami_EA = CIntSafty(gdbRD("Ami_EA").ToString)
                            .VB_EA = CIntSafty(gdbRD("VB_EA").ToString)
                            .Iro_EA = Trim(gdbRD("Iro_EA").ToString)
                            If .Iro_EA = "" Then
                                .Iro_EA = "S"
                            End If
                            .HiLo = CIntSafty(gdbRD("HiLo").ToString)

                            .AirInType = CIntSafty(gdbRD("AirInType").ToString)
                            .AirInHiLo = CIntSafty(gdbRD("AirInHiLo").ToString)
                            .SwType = CIntSafty(gdbRD("SwType").ToString)
                            .SWFlg = CIntSafty(gdbRD("SwFlg").ToString)
                        End With
                    End While
                End If
                gdbRD.Close()
            Next
        End If

        ' The selection always returns to index 0 after a load, whatever was selected before.
        mintNowBase_HinbanSw = 0
        mintNowBase_InOut = 0
        ' Rebuilds mTarKikiBaseFlg and mtargetKikiBaseInout from the freshly loaded entries.
        ' Without this call they would still reflect the previous plan.
        Call setNowBaseFlg(0)

    End Sub

    '構成Flg更新
    Public Sub UpdateKikiBaseFlg(ByRef intPlanGroupNo As Short, ByRef intPlanNo As Short)
        ' Saves the configurations into three one-row tables: the legacy tblKikiBaseFlg receives
        ' index 0 only, and tblKikiBaseFlgNew_0 and _1 receive indexes 0 and 1. The plan numbers
        ' are passed ByRef but are only read.
        Dim iFor As Short
        Dim strWork As String = ""

        iFor = 0

        Dim Tablename As String = ""
        Tablename = "tblKikiBaseFlg"

        '表用
        gcmd.CommandText = "delete from " & Tablename
        ' Deleting every row and then inserting one row with the plan numbers leaves the table
        ' holding exactly that row. That is why the UPDATE below can run without a WHERE clause;
        ' without the delete, it would also rewrite any older rows.
        gcmd.ExecuteNonQuery()
        gcmd.CommandText = "INSERT INTO " & Tablename & _
                   " (PlanGroupNo,PlanNo) VALUES (" & _
                   CStr(intPlanGroupNo) & "," & _
                   CStr(intPlanNo) & ")"
        gcmd.ExecuteNonQuery()

        iFor = 0
        ' The legacy table has one set of hood columns and receives the OA fields of index 0;
        ' ShapeRev is always written as 2. QhiType is written as held, for example 4 rather than
        ' 41, because the 41 encoding is applied only after this statement.
        gcmd.CommandText = "UPDATE " & Tablename & _
           " SET QhiType=" & KikiBaseFlgNew(iFor).QhiType & _
           ",QhiHiLo=" & KikiBaseFlgNew(iFor).QhiHiLo & _
           ",QhiFD=" & KikiBaseFlgNew(iFor).QhiFD & _
           ",QhiZai=" & KikiBaseFlgNew(iFor).QhiZai & _
           ",QhiShape=" & KikiBaseFlgNew(iFor).QhiShape & _
           ",FD=" & KikiBaseFlgNew(iFor).FD_OA & _
           ",Zai=" & KikiBaseFlgNew(iFor).Zai_OA & _
           ",Shape=" & KikiBaseFlgNew(iFor).Shape_OA & _
           ",Use=" & KikiBaseFlgNew(iFor).Use_OA & _
           ",HiLo=" & KikiBaseFlgNew(iFor).HiLo & _
           ",AirInType=" & KikiBaseFlgNew(iFor).AirInType & _
           ",AirInHiLo=" & KikiBaseFlgNew(iFor).AirInHiLo & _
           ",VB=" & KikiBaseFlgNew(iFor).VB_OA & _
           ",SwType=" & KikiBaseFlgNew(iFor).SwType & _
           ",ShapeRev=2" & _
           ",Garari=" & KikiBaseFlgNew(iFor).Garari_OA & _
           ",Ami=" & KikiBaseFlgNew(iFor).Ami_OA & _
           ",Iro=?" & _
           ",SWFlg=" & KikiBaseFlgNew(iFor).SWFlg & _
           ""
        ' Iro is bound as a parameter rather than concatenated. The ? marker is bound by position,
        ' and If(..., "") sends an empty string when the field is Nothing.
        gcmd.Parameters.Clear()
        gcmd.Parameters.AddWithValue("@Iro", If(KikiBaseFlgNew(iFor).Iro_OA, ""))
        gcmd.ExecuteNonQuery()
        ' Clearing the parameters after execution keeps this value from being bound to the next
        ' statement on the shared command.
        gcmd.Parameters.Clear()

        'Ａ２社内用
        Tablename = "tblKikiBaseFlgNew_0"

        '表用
        gcmd.CommandText = "delete from " & Tablename
        ' Same delete-then-insert pattern as for the legacy table, so the unconditional UPDATE
        ' below touches a single row.
        gcmd.ExecuteNonQuery()
        gcmd.CommandText = "INSERT INTO " & Tablename & _
                   " (PlanGroupNo,PlanNo) VALUES (" & _
                   CStr(intPlanGroupNo) & "," & _
                   CStr(intPlanNo) & ")"
        gcmd.ExecuteNonQuery()

        iFor = 0
        ' Temporarily encodes the KW flag into the stored type: QhiType 4 with QhiKW_KWC 1 is
        ' written as 41. For example, 4/1 gives 41, 4/0 stays 4, and 3/1 stays 3 because only type
        ' 4 is encoded.
        If KikiBaseFlgNew(iFor).QhiKW_KWC = 1 Then
            If KikiBaseFlgNew(iFor).QhiType = 4 Then
                KikiBaseFlgNew(iFor).QhiType = 41
            End If
        End If
        ' Every field of index 0 is written to its own column, with EA and OA kept separate. The
        ' three colour values go through ? markers.
        gcmd.CommandText = "UPDATE " & Tablename & _
           " SET QhiType=" & KikiBaseFlgNew(iFor).QhiType & _
           ",QhiHiLo=" & KikiBaseFlgNew(iFor).QhiHiLo & _
           ",QhiFD=" & KikiBaseFlgNew(iFor).QhiFD & _
           ",QhiZai=" & KikiBaseFlgNew(iFor).QhiZai & _
           ",QhiShape=" & KikiBaseFlgNew(iFor).QhiShape & _
           ",QhiVB=" & KikiBaseFlgNew(iFor).QhiVB & _
           ",QhiIro=?" & _
           ",FD_OA=" & KikiBaseFlgNew(iFor).FD_OA & _
           ",Zai_OA=" & KikiBaseFlgNew(iFor).Zai_OA & _
           ",Shape_OA=" & KikiBaseFlgNew(iFor).Shape_OA & _
           ",Use_OA=" & KikiBaseFlgNew(iFor).Use_OA & _
           ",Garari_OA=" & KikiBaseFlgNew(iFor).Garari_OA & _
           ",Ami_OA=" & KikiBaseFlgNew(iFor).Ami_OA & _
           ",VB_OA=" & KikiBaseFlgNew(iFor).VB_OA & _
           ",Iro_OA=?" & _
           ",FD_EA=" & KikiBaseFlgNew(iFor).FD_EA & _
           ",Zai_EA=" & KikiBaseFlgNew(iFor).Zai_EA & _
           ",Shape_EA=" & KikiBaseFlgNew(iFor).Shape_EA & _
           ",Use_EA=" & KikiBaseFlgNew(iFor).Use_EA & _
           ",Garari_EA=" & KikiBaseFlgNew(iFor).Garari_EA & _
           ",Ami_EA=" & KikiBaseFlgNew(iFor).Ami_EA & _
           ",VB_EA=" & KikiBaseFlgNew(iFor).VB_EA & _
           ",Iro_EA=?" & _
           ",HiLo=" & KikiBaseFlgNew(iFor).HiLo & _
           ",AirInType=" & KikiBaseFlgNew(iFor).AirInType & _
           ",AirInHiLo=" & KikiBaseFlgNew(iFor).AirInHiLo & _
           ",SwType=" & KikiBaseFlgNew(iFor).SwType & _
           ",SWFlg=" & KikiBaseFlgNew(iFor).SWFlg & _
           ""
        ' The ? markers are bound in the order the parameters are added, which must match their
        ' order in the SQL: QhiIro, then Iro_OA, then Iro_EA. Reordering these lines would swap
        ' the stored colours.
        gcmd.Parameters.Clear()
        gcmd.Parameters.AddWithValue("@QhiIro", If(KikiBaseFlgNew(iFor).QhiIro, ""))
        gcmd.Parameters.AddWithValue("@Iro_OA", If(KikiBaseFlgNew(iFor).Iro_OA, ""))
        gcmd.Parameters.AddWithValue("@Iro_EA", If(KikiBaseFlgNew(iFor).Iro_EA, ""))
        gcmd.ExecuteNonQuery()
        gcmd.Parameters.Clear()
        ' Restores 41 to 4 so the in-memory type stays in the 0–4 range that DispKikiControl_mdb
        ' and chkHoodPtnQhi compare against.
        If KikiBaseFlgNew(iFor).QhiType = 41 Then
            KikiBaseFlgNew(iFor).QhiType = 4
        End If

        'Ａ２社内用
        Tablename = "tblKikiBaseFlgNew_1"

        '表用
        gcmd.CommandText = "delete from " & Tablename
        gcmd.ExecuteNonQuery()
        gcmd.CommandText = "INSERT INTO " & Tablename & _
                   " (PlanGroupNo,PlanNo) VALUES (" & _
                   CStr(intPlanGroupNo) & "," & _
                   CStr(intPlanNo) & ")"
        gcmd.ExecuteNonQuery()

        ' Same steps as for index 0, against tblKikiBaseFlgNew_1 and entry 1.
        iFor = 1
        If KikiBaseFlgNew(iFor).QhiKW_KWC = 1 Then
            If KikiBaseFlgNew(iFor).QhiType = 4 Then
                KikiBaseFlgNew(iFor).QhiType = 41
            End If
        End If
        ' Column list and parameter order are identical to the _0 statement, so both tables keep
        ' the same layout for ReadKikiBaseFlg.
        gcmd.CommandText = "UPDATE " & Tablename & _
           " SET QhiType=" & KikiBaseFlgNew(iFor).QhiType & _
           ",QhiHiLo=" & KikiBaseFlgNew(iFor).QhiHiLo & _
           ",QhiFD=" & KikiBaseFlgNew(iFor).QhiFD & _
           ",QhiZai=" & KikiBaseFlgNew(iFor).QhiZai & _
           ",QhiShape=" & KikiBaseFlgNew(iFor).QhiShape & _
           ",QhiVB=" & KikiBaseFlgNew(iFor).QhiVB & _
           ",QhiIro=?" & _
           ",FD_OA=" & KikiBaseFlgNew(iFor).FD_OA & _
           ",Zai_OA=" & KikiBaseFlgNew(iFor).Zai_OA & _
           ",Shape_OA=" & KikiBaseFlgNew(iFor).Shape_OA & _
           ",Use_OA=" & KikiBaseFlgNew(iFor).Use_OA & _
           ",Garari_OA=" & KikiBaseFlgNew(iFor).Garari_OA & _
           ",Ami_OA=" & KikiBaseFlgNew(iFor).Ami_OA & _
           ",VB_OA=" & KikiBaseFlgNew(iFor).VB_OA & _
           ",Iro_OA=?" & _
           ",FD_EA=" & KikiBaseFlgNew(iFor).FD_EA & _
           ",Zai_EA=" & KikiBaseFlgNew(iFor).Zai_EA & _
           ",Shape_EA=" & KikiBaseFlgNew(iFor).Shape_EA & _
           ",Use_EA=" & KikiBaseFlgNew(iFor).Use_EA & _
           ",Garari_EA=" & KikiBaseFlgNew(iFor).Garari_EA & _
           ",Ami_EA=" & KikiBaseFlgNew(iFor).Ami_EA & _
           ",VB_EA=" & KikiBaseFlgNew(iFor).VB_EA & _
           ",Iro_EA=?" & _
           ",HiLo=" & KikiBaseFlgNew(iFor).HiLo & _
           ",AirInType=" & KikiBaseFlgNew(iFor).AirInType & _
           ",AirInHiLo=" & KikiBaseFlgNew(iFor).AirInHiLo & _
           ",SwType=" & KikiBaseFlgNew(iFor).SwType & _
           ",SWFlg=" & KikiBaseFlgNew(iFor).SWFlg & _
           ""
        gcmd.Parameters.Clear()
        gcmd.Parameters.AddWithValue("@QhiIro", If(KikiBaseFlgNew(iFor).QhiIro, ""))
        gcmd.Parameters.AddWithValue("@Iro_OA", If(KikiBaseFlgNew(iFor).Iro_OA, ""))
        gcmd.Parameters.AddWithValue("@Iro_EA", If(KikiBaseFlgNew(iFor).Iro_EA, ""))
        gcmd.ExecuteNonQuery()
        gcmd.Parameters.Clear()
        ' Entry 1's type is restored in memory, as for entry 0.
        If KikiBaseFlgNew(iFor).QhiType = 41 Then
            KikiBaseFlgNew(iFor).QhiType = 4
        End If

    End Sub

    '構成Flg設定
    Public Sub SetKikiBaseFlg_mdb(ByRef intPlanGroupNo As Short, ByRef intPlanNo As Short)

        ' Completes fields still at 9 from the master hood-control rows for this group and button
        ' number: the _D tables feed index 0, the _V tables feed index 1, and tblHinHoodControl
        ' feeds the shared flags of both. Fields that hold other values keep them, except QhiType,
        ' which is forced into the master row's type family. It is meant to follow
        ' InitKikiBaseFlg, which sets every field to 9.
        Dim iFor As Short
        Dim strSQL As String = ""
        Dim Tablename As String = ""

        iFor = 0

        ' Group 1 queries gcnMstHinAutoPESDatabase and every other group number queries
        ' gcnMstHinAutoSPDatabase; the same rule recurs in each master lookup below.
        If intPlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If

        ' tblHinHoodControl_Qhi_D feeds the Qhi group of index 0.
        Tablename = "tblHinHoodControl_Qhi_D"

        iFor = 0
        ' Filters on GroupNo and ButtonNo built from the two Short parameters. When several rows
        ' match, each row is applied in turn to the same entry.
        gcmdMstHinAuto.CommandText = "select * from " & Tablename & _
                                   " WHERE GroupNo=" & intPlanGroupNo & _
                                   " AND ButtonNo=" & intPlanNo & _
                                   " ORDER BY GroupNo,ButtonNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        ' No matching row leaves entry 0's Qhi fields unchanged, including any that are still 9.
        If gdbRDMstHinAuto.HasRows = False Then
        Else
            While gdbRDMstHinAuto.Read
                With KikiBaseFlgNew(iFor)
                    ' A null master value leaves the field untouched, so a field that was 9 stays
                    ' 9.
                    If IsDBNull(gdbRDMstHinAuto("QhiType")) = False Then
                        If (.QhiType = 9) Then
                            .QhiType = CType(gdbRDMstHinAuto("QhiType"), Short)
                        End If
                        ' Keeps QhiType in the master row's family. A master value of 0 or 1
                        ' replaces a current 2, 3 or 4, and a master value above 1 replaces a
                        ' current 0 or 1. For example, current 3 with master 0 becomes 0, current
                        ' 3 with master 2 stays 3, and current 9 with master 4 becomes 4 through
                        ' the check above.
                        If (gdbRDMstHinAuto("QhiType") <= 1) Then
                            If (.QhiType = 2) Or (.QhiType = 3) Or (.QhiType = 4) Then
                                .QhiType = CType(gdbRDMstHinAuto("QhiType"), Short)
                            End If
                        Else
                            If (.QhiType = 0) Or (.QhiType = 1) Then
                                .QhiType = CType(gdbRDMstHinAuto("QhiType"), Short)
                            End If
                        End If
                    End If
                    ' The remaining Qhi fields follow the plain rule: the master value is copied
                    ' only while the field still holds 9.
                    If IsDBNull(gdbRDMstHinAuto("QhiHiLo")) = False Then
                        If (.QhiHiLo = 9) Then
                            .QhiHiLo = CType(gdbRDMstHinAuto("QhiHiLo"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("QhiFD")) = False Then
                        If (.QhiFD = 9) Then
                            .QhiFD = CType(gdbRDMstHinAuto("QhiFD"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("QhiZai")) = False Then
                        If (.QhiZai = 9) Then
                            .QhiZai = CType(gdbRDMstHinAuto("QhiZai"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("QhiShape")) = False Then
                        If (.QhiShape = 9) Then
                            .QhiShape = CType(gdbRDMstHinAuto("QhiShape"), Short)
                        End If
                    End If
                    ' The master column is named VB but fills QhiVB.
                    If IsDBNull(gdbRDMstHinAuto("VB")) = False Then
                        If (.QhiVB = 9) Then
                            .QhiVB = CType(gdbRDMstHinAuto("VB"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Iro")) = False Then
                        ' Colours use the string "9" as their marker. A null master colour leaves
                        ' "9" in place, while an empty master colour becomes "S" through the check
                        ' below.
                        If (.QhiIro = "9") Then
                            .QhiIro = CType(gdbRDMstHinAuto("Iro"), String)
                        End If
                    End If
                    If .QhiIro = "" Then
                        .QhiIro = "S"
                    End If
                End With
            End While
        End If
        gdbRDMstHinAuto.Close()

        ' tblHinHoodControl_Qhi_V applies the same rules, including the type-family check, to
        ' entry 1.
        Tablename = "tblHinHoodControl_Qhi_V"

        iFor = 1
        gcmdMstHinAuto.CommandText = "select * from " & Tablename & _
                                   " WHERE GroupNo=" & intPlanGroupNo & _
                                   " AND ButtonNo=" & intPlanNo & _
                                   " ORDER BY GroupNo,ButtonNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        If gdbRDMstHinAuto.HasRows = False Then
        Else
            While gdbRDMstHinAuto.Read
                With KikiBaseFlgNew(iFor)
                    If IsDBNull(gdbRDMstHinAuto("QhiType")) = False Then
                        If (.QhiType = 9) Then
                            .QhiType = CType(gdbRDMstHinAuto("QhiType"), Short)
                        End If
                        If (gdbRDMstHinAuto("QhiType") <= 1) Then
                            If (.QhiType = 2) Or (.QhiType = 3) Or (.QhiType = 4) Then
                                .QhiType = CType(gdbRDMstHinAuto("QhiType"), Short)
                            End If
                        Else
                            If (.QhiType = 0) Or (.QhiType = 1) Then
                                .QhiType = CType(gdbRDMstHinAuto("QhiType"), Short)
                            End If
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("QhiHiLo")) = False Then
                        If (.QhiHiLo = 9) Then
                            .QhiHiLo = CType(gdbRDMstHinAuto("QhiHiLo"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("QhiFD")) = False Then
                        If (.QhiFD = 9) Then
                            .QhiFD = CType(gdbRDMstHinAuto("QhiFD"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("QhiZai")) = False Then
                        If (.QhiZai = 9) Then
                            .QhiZai = CType(gdbRDMstHinAuto("QhiZai"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("QhiShape")) = False Then
                        If (.QhiShape = 9) Then
                            .QhiShape = CType(gdbRDMstHinAuto("QhiShape"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("VB")) = False Then
                        If (.QhiVB = 9) Then
                            .QhiVB = CType(gdbRDMstHinAuto("VB"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Iro")) = False Then
                        If (.QhiIro = "9") Then
                            .QhiIro = CType(gdbRDMstHinAuto("Iro"), String)
                        End If
                    End If
                    If .QhiIro = "" Then
                        .QhiIro = "S"
                    End If
                End With
            End While
        End If
        gdbRDMstHinAuto.Close()

        ' OA_D and EA_D fill entry 0's OA and EA groups. Both tables use the same column names, so
        ' only the target fields differ.
        Tablename = "tblHinHoodControl_OA_D"

        iFor = 0
        gcmdMstHinAuto.CommandText = "select * from " & Tablename & _
                                   " WHERE GroupNo=" & intPlanGroupNo & _
                                   " AND ButtonNo=" & intPlanNo & _
                                   " ORDER BY GroupNo,ButtonNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        If gdbRDMstHinAuto.HasRows = False Then
        Else
            While gdbRDMstHinAuto.Read
                With KikiBaseFlgNew(iFor)
                    ' Each OA field is replaced only while it is 9 and the master column is not
                    ' null.
                    If IsDBNull(gdbRDMstHinAuto("FD")) = False Then
                        If (.FD_OA = 9) Then
                            .FD_OA = CType(gdbRDMstHinAuto("FD"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Zai")) = False Then
                        If (.Zai_OA = 9) Then
                            .Zai_OA = CType(gdbRDMstHinAuto("Zai"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Shape")) = False Then
                        If (.Shape_OA = 9) Then
                            .Shape_OA = CType(gdbRDMstHinAuto("Shape"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Use")) = False Then
                        If (.Use_OA = 9) Then
                            .Use_OA = CType(gdbRDMstHinAuto("Use"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Garari")) = False Then
                        If (.Garari_OA = 9) Then
                            .Garari_OA = CType(gdbRDMstHinAuto("Garari"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Ami")) = False Then
                        If (.Ami_OA = 9) Then
                            .Ami_OA = CType(gdbRDMstHinAuto("Ami"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("VB")) = False Then
                        If (.VB_OA = 9) Then
                            .VB_OA = CType(gdbRDMstHinAuto("VB"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Iro")) = False Then
                        If (.Iro_OA = "9") Then
                            .Iro_OA = CType(gdbRDMstHinAuto("Iro"), String)
                        End If
                    End If
                    If .Iro_OA = "" Then
                        .Iro_OA = "S"
                    End If
                End With
            End While
        End If
        gdbRDMstHinAuto.Close()

        ' The same rules again, targeting the EA fields of entry 0.
        Tablename = "tblHinHoodControl_EA_D"

        iFor = 0
        gcmdMstHinAuto.CommandText = "select * from " & Tablename & _
                                   " WHERE GroupNo=" & intPlanGroupNo & _
                                   " AND ButtonNo=" & intPlanNo & _
                                   " ORDER BY GroupNo,ButtonNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        If gdbRDMstHinAuto.HasRows = False Then
        Else
            While gdbRDMstHinAuto.Read
                With KikiBaseFlgNew(iFor)
                    If IsDBNull(gdbRDMstHinAuto("FD")) = False Then
                        If (.FD_EA = 9) Then
                            .FD_EA = CType(gdbRDMstHinAuto("FD"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Zai")) = False Then
                        If (.Zai_EA = 9) Then
                            .Zai_EA = CType(gdbRDMstHinAuto("Zai"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Shape")) = False Then
                        If (.Shape_EA = 9) Then
                            .Shape_EA = CType(gdbRDMstHinAuto("Shape"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Use")) = False Then
                        If (.Use_EA = 9) Then
                            .Use_EA = CType(gdbRDMstHinAuto("Use"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Garari")) = False Then
                        If (.Garari_EA = 9) Then
                            .Garari_EA = CType(gdbRDMstHinAuto("Garari"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Ami")) = False Then
                        If (.Ami_EA = 9) Then
                            .Ami_EA = CType(gdbRDMstHinAuto("Ami"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("VB")) = False Then
                        If (.VB_EA = 9) Then
                            .VB_EA = CType(gdbRDMstHinAuto("VB"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Iro")) = False Then
                        If (.Iro_EA = "9") Then
                            .Iro_EA = CType(gdbRDMstHinAuto("Iro"), String)
                        End If
                    End If
                    If .Iro_EA = "" Then
                        .Iro_EA = "S"
                    End If
                End With
            End While
        End If
        gdbRDMstHinAuto.Close()

        ' OA_V and EA_V repeat the OA and EA steps for entry 1.
        Tablename = "tblHinHoodControl_OA_V"

        iFor = 1
        gcmdMstHinAuto.CommandText = "select * from " & Tablename & _
                                   " WHERE GroupNo=" & intPlanGroupNo & _
                                   " AND ButtonNo=" & intPlanNo & _
                                   " ORDER BY GroupNo,ButtonNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        If gdbRDMstHinAuto.HasRows = False Then
        Else
            While gdbRDMstHinAuto.Read
                With KikiBaseFlgNew(iFor)
                    If IsDBNull(gdbRDMstHinAuto("FD")) = False Then
                        If (.FD_OA = 9) Then
                            .FD_OA = CType(gdbRDMstHinAuto("FD"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Zai")) = False Then
                        If (.Zai_OA = 9) Then
                            .Zai_OA = CType(gdbRDMstHinAuto("Zai"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Shape")) = False Then
                        If (.Shape_OA = 9) Then
                            .Shape_OA = CType(gdbRDMstHinAuto("Shape"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Use")) = False Then
                        If (.Use_OA = 9) Then
                            .Use_OA = CType(gdbRDMstHinAuto("Use"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Garari")) = False Then
                        If (.Garari_OA = 9) Then
                            .Garari_OA = CType(gdbRDMstHinAuto("Garari"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Ami")) = False Then
                        If (.Ami_OA = 9) Then
                            .Ami_OA = CType(gdbRDMstHinAuto("Ami"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("VB")) = False Then
                        If (.VB_OA = 9) Then
                            .VB_OA = CType(gdbRDMstHinAuto("VB"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Iro")) = False Then
                        If (.Iro_OA = "9") Then
                            .Iro_OA = CType(gdbRDMstHinAuto("Iro"), String)
                        End If
                    End If
                    If .Iro_OA = "" Then
                        .Iro_OA = "S"
                    End If
                End With
            End While
        End If
        gdbRDMstHinAuto.Close()

        ' Last per-side table: the EA group of entry 1.
        Tablename = "tblHinHoodControl_EA_V"

        iFor = 1
        gcmdMstHinAuto.CommandText = "select * from " & Tablename & _
                                   " WHERE GroupNo=" & intPlanGroupNo & _
                                   " AND ButtonNo=" & intPlanNo & _
                                   " ORDER BY GroupNo,ButtonNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        If gdbRDMstHinAuto.HasRows = False Then
        Else
            While gdbRDMstHinAuto.Read
                With KikiBaseFlgNew(iFor)
                    If IsDBNull(gdbRDMstHinAuto("FD")) = False Then
                        If (.FD_EA = 9) Then
                            .FD_EA = CType(gdbRDMstHinAuto("FD"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Zai")) = False Then
                        If (.Zai_EA = 9) Then
                            .Zai_EA = CType(gdbRDMstHinAuto("Zai"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Shape")) = False Then
                        If (.Shape_EA = 9) Then
                            .Shape_EA = CType(gdbRDMstHinAuto("Shape"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Use")) = False Then
                        If (.Use_EA = 9) Then
                            .Use_EA = CType(gdbRDMstHinAuto("Use"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Garari")) = False Then
                        If (.Garari_EA = 9) Then
                            .Garari_EA = CType(gdbRDMstHinAuto("Garari"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Ami")) = False Then
                        If (.Ami_EA = 9) Then
                            .Ami_EA = CType(gdbRDMstHinAuto("Ami"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("VB")) = False Then
                        If (.VB_EA = 9) Then
                            .VB_EA = CType(gdbRDMstHinAuto("VB"), Short)
                        End If
                    End If
                    If IsDBNull(gdbRDMstHinAuto("Iro")) = False Then
                        If (.Iro_EA = "9") Then
                            .Iro_EA = CType(gdbRDMstHinAuto("Iro"), String)
                        End If
                    End If
                    If .Iro_EA = "" Then
                        .Iro_EA = "S"
                    End If
                End With
            End While
        End If
        gdbRDMstHinAuto.Close()

        ' tblHinHoodControl supplies the shared HiLo, air-inlet, sensor and KW values.
        Tablename = "tblHinHoodControl"

        iFor = 0
        gcmdMstHinAuto.CommandText = "select * from " & Tablename & _
                                   " WHERE GroupNo=" & intPlanGroupNo & _
                                   " AND ButtonNo=" & intPlanNo & _
                                   " ORDER BY GroupNo,ButtonNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        If gdbRDMstHinAuto.HasRows = False Then
        Else
            While gdbRDMstHinAuto.Read
                ' One master row feeds the shared flags of both entries.
                For iFor = 0 To 1
                    With KikiBaseFlgNew(iFor)
                        If IsDBNull(gdbRDMstHinAuto("HiLo")) = False Then
                            If (.HiLo = 9) Then
                                .HiLo = CType(gdbRDMstHinAuto("HiLo"), Short)
                            End If
                        End If
                        If IsDBNull(gdbRDMstHinAuto("AirInType")) = False Then
                            If (.AirInType = 9) Then
                                .AirInType = CType(gdbRDMstHinAuto("AirInType"), Short)
                            End If
                        End If
                        If IsDBNull(gdbRDMstHinAuto("AirInHiLo")) = False Then
                            If (.AirInHiLo = 9) Then
                                .AirInHiLo = CType(gdbRDMstHinAuto("AirInHiLo"), Short)
                            End If
                        End If
                        ' SwType and SWFlg take the SWC and SW columns whenever they still hold 9.
                        If (.SwType = 9) Then
                            .SwType = CType(gdbRDMstHinAuto("SWC"), Short)
                        End If
                        If (.SWFlg = 9) Then
                            .SWFlg = CType(gdbRDMstHinAuto("SW"), Short)
                        End If
                        ' An unresolved KW flag takes frmMain.mintKW_KWC. After a matching row,
                        ' QhiKW_KWC therefore holds either that value or the one set earlier.
                        If (.QhiKW_KWC = 9) Then
                            .QhiKW_KWC = frmMain.mintKW_KWC
                        End If
                    End With
                Next iFor
            End While
        End If
        gdbRDMstHinAuto.Close()

    End Sub

    '構成フラグの初期化
    Public Sub InitKikiBaseFlg()

        ' Sets every field of both entries to 9, or "9" for the colours, so that
        ' SetKikiBaseFlg_mdb treats all of them as unset. QhiKW_KWC is included so it too can be
        ' taken from frmMain.mintKW_KWC. HinbanSW is not touched.
        Dim iFor As Short = 0

        iFor = 0
        For iFor = 0 To 1
            With KikiBaseFlgNew(iFor)
                .QhiType = 9
                .QhiHiLo = 9
                .QhiFD = 9
                .QhiZai = 9
                .QhiShape = 9
                .QhiVB = 9
                .QhiIro = "9"
                .FD_EA = 9
                .Zai_EA = 9
                .Shape_EA = 9
                .Use_EA = 9
                .Garari_EA = 9
                .Ami_EA = 9
                .VB_EA = 9
                .Iro_EA = "9"
                .FD_OA = 9
                .Zai_OA = 9
                .Shape_OA = 9
                .Use_OA = 9
                .Garari_OA = 9
                .Ami_OA = 9
                .VB_OA = 9
                .Iro_OA = "9"
                .HiLo = 9
                .AirInType = 9
                .AirInHiLo = 9
                .SwType = 9
                .SWFlg = 9
                .QhiKW_KWC = 9
            End With
        Next
    End Sub

    ''' <summary>
    ''' Configures the diaKiki dialog for one plan. Display flags come from the master
    ''' tblHinHoodControl row, the KW buttons and type lists come from the current KikiBaseFlgNew
    ''' entries, and mTarKikiBaseFlg.AirInType is moved to an enabled option when needed. QhiType
    ''' and QhiKW_KWC should already be resolved, because QhiKW_KWC is used as a radio-button index.
    ''' </summary>
    Public Sub DispKikiControl_mdb(ByRef intPlanGroupNo As Short, ByRef intPlanNo As Short)

        Dim strSQL As String = ""
        Dim iFor As Short
        Dim intInOut As Short

        Dim intQhiTh As Short = 0
        Dim intHood_OA As Short = 0
        Dim intQhiTh_V As Short = 0
        Dim intHood_EA As Short = 0
        Dim intNet As Short = 0
        Dim intHiLo As Short = 0
        Dim intAIR_In As Short = 0
        Dim intAIR_In_N As Short = 0
        Dim intAIR_In_F As Short = 0
        Dim intSlit As Short = 0
        Dim intVB As Short = 0
        Dim intQhiTheControl As Short = 0
        Dim intQhiKW_KWC As Short = 0
        Dim intQhi_Type As Short = 0
        Dim intQhiType_D As Short = 0
        Dim intQhiType_V As Short = 0
        Dim intSw As Short = 0
        Dim intSWC As Short = 0
        Dim intKW_KWC_D As Short
        Dim intKW_KWC_V As Short

        Dim wORM As String                    'Qhi Akdフラグ

        ' Same group-to-connection rule as SetKikiBaseFlg_mdb.
        If intPlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If

        ' Each display flag counts only when its column converts to 1. With no matching row every
        ' flag stays 0, so the panels below are disabled and tagged OFF and the air-inlet frame is
        ' disabled.
        gcmdMstHinAuto.CommandText = "select * from tblHinHoodControl" & _
                                   " WHERE GroupNo=" & intPlanGroupNo & _
                                   " AND ButtonNo=" & intPlanNo & _
                                   " ORDER BY GroupNo,ButtonNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        If gdbRDMstHinAuto.HasRows = False Then
        Else
            While gdbRDMstHinAuto.Read
                ' wORM only holds each column's text before CIntSafty converts it; with several
                ' rows, the last row's values remain.
                wORM = gdbRDMstHinAuto("QhiDisp").ToString
                intQhiTh = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("HoodDisp").ToString
                intHood_OA = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("QhiDisp_V").ToString
                intQhiTh_V = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("HoodDisp_V").ToString
                intHood_EA = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("NetDisp").ToString
                intNet = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("HiLoDisp").ToString
                intHiLo = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("AirInDisp").ToString
                intAIR_In = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("AirInDispN").ToString
                intAIR_In_N = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("AirInDispF").ToString
                intAIR_In_F = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("SlitDisp").ToString
                intSlit = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("VBDisp").ToString
                intVB = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("QhiType").ToString
                intQhi_Type = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("SW").ToString
                intSw = CIntSafty(wORM)
                wORM = gdbRDMstHinAuto("SWC").ToString
                intSWC = CIntSafty(wORM)
            End While
        End If
        gdbRDMstHinAuto.Close()

        iFor = 0
        intInOut = 0

        ' Types are taken from the entries as loaded or completed earlier. A type still at 9
        ' counts as 2 or more below and gets the three-item list.
        intQhiType_D = KikiBaseFlgNew(0).QhiType
        intQhiType_V = KikiBaseFlgNew(1).QhiType

        ' These KW values select radio buttons by index, so they must be valid indexes into
        ' optKW_D and optKW_V.
        intKW_KWC_D = KikiBaseFlgNew(0).QhiKW_KWC
        intKW_KWC_V = KikiBaseFlgNew(1).QhiKW_KWC

        '機器登録設定
        With diaKiki
            .optKW_D(intKW_KWC_D).Checked = True
            .optKW_V(intKW_KWC_V).Checked = True
            ' The KW choice group is enabled only for type 4, matching the 41 encoding used when
            ' saving.
            If intQhiType_D = 4 Then
                .gpKW_KWC_0.Enabled = True
            Else
                .gpKW_KWC_0.Enabled = False
            End If
            If intQhiType_V = 4 Then
                .gpKW_KWC_1.Enabled = True
            Else
                .gpKW_KWC_1.Enabled = False
            End If
        End With

        iFor = 0
        ' The combo texts and lstQhiType entries are parallel: the list holds the type code for
        ' the combo item at the same position. Types 2–4 get the three-item set, where type 3
        ' matches item 1 with code "3". Types 0 and 1 get the two-item set, where type 1 matches
        ' item 1 with code "1".
        If intQhiType_D >= 2 Then
            With diaKiki.cboQhiType(iFor)
                .Items.Clear()
                .Items.Add("W,WJﾀｲﾌﾟ")
                .Items.Add("X,XJﾀｲﾌﾟ")
                .Items.Add("KWﾀｲﾌﾟ")
            End With
            With diaKiki.lstQhiType(iFor)
                .Items.Clear()
                .Items.Add("2")
                .Items.Add("3")
                .Items.Add("4")
            End With
        Else
            With diaKiki.cboQhiType(iFor)
                .Items.Clear()
                .Items.Add("A2ﾀｲﾌﾟ")
                .Items.Add("Vﾀｲﾌﾟ")
            End With
            With diaKiki.lstQhiType(iFor)
                .Items.Clear()
                .Items.Add("0")
                .Items.Add("1")
            End With
        End If

        ' Same choice for index 1, based on its own type.
        iFor = 1
        If intQhiType_V >= 2 Then
            With diaKiki.cboQhiType(iFor)
                .Items.Clear()
                .Items.Add("W,WJﾀｲﾌﾟ")
                .Items.Add("X,XJﾀｲﾌﾟ")
                .Items.Add("KWﾀｲﾌﾟ")
            End With
            With diaKiki.lstQhiType(iFor)
                .Items.Clear()
                .Items.Add("2")
                .Items.Add("3")
                .Items.Add("4")
            End With
        Else
            With diaKiki.cboQhiType(iFor)
                .Items.Clear()
                .Items.Add("A2ﾀｲﾌﾟ")
                .Items.Add("Vﾀｲﾌﾟ")
            End With
            With diaKiki.lstQhiType(iFor)
                .Items.Clear()
                .Items.Add("0")
                .Items.Add("1")
            End With
        End If

        ' Tag records the same state as Enabled, as the text "ON" or "OFF".
        iFor = 0
        '搬送Qhi設置
        If intQhiTh = 1 Then
            diaKiki.pan_Qhi(iFor).Enabled = True
            diaKiki.pan_Qhi(iFor).Tag = "ON"
        Else
            diaKiki.pan_Qhi(iFor).Enabled = False
            diaKiki.pan_Qhi(iFor).Tag = "OFF"
        End If

        iFor = 1
        '搬送Qhi設置
        If intQhiTh_V = 1 Then
            diaKiki.pan_Qhi(iFor).Enabled = True
            diaKiki.pan_Qhi(iFor).Tag = "ON"
        Else
            diaKiki.pan_Qhi(iFor).Enabled = False
            diaKiki.pan_Qhi(iFor).Tag = "OFF"
        End If

        ' One flag governs both the OA and EA panels of a side: HoodDisp for index 0 and
        ' HoodDisp_V for index 1.
        iFor = 0
        'フードタイプOA
        If intHood_OA = 1 Then
            diaKiki.pan_HoodOA(iFor).Enabled = True
            diaKiki.pan_HoodOA(iFor).Tag = "ON"
            diaKiki.pan_HoodEA(iFor).Enabled = True
            diaKiki.pan_HoodEA(iFor).Tag = "ON"
        Else
            diaKiki.pan_HoodOA(iFor).Enabled = False
            diaKiki.pan_HoodOA(iFor).Tag = "OFF"
            diaKiki.pan_HoodEA(iFor).Enabled = False
            diaKiki.pan_HoodEA(iFor).Tag = "OFF"
        End If

        ' Index 1 uses the flag read from HoodDisp_V.
        iFor = 1
        'フードタイプOA
        If intHood_EA = 1 Then
            diaKiki.pan_HoodOA(iFor).Enabled = True
            diaKiki.pan_HoodOA(iFor).Tag = "ON"
            diaKiki.pan_HoodEA(iFor).Enabled = True
            diaKiki.pan_HoodEA(iFor).Tag = "ON"
        Else
            diaKiki.pan_HoodOA(iFor).Enabled = False
            diaKiki.pan_HoodOA(iFor).Tag = "OFF"
            diaKiki.pan_HoodEA(iFor).Enabled = False
            diaKiki.pan_HoodEA(iFor).Tag = "OFF"
        End If

        'Hi-Lo設定
        If intHiLo = 1 Then
            ' The Hi-Lo frame follows HiLoDisp only.
            diaKiki.fra_HiLo.Enabled = True
        Else
            diaKiki.fra_HiLo.Enabled = False
        End If

        'ＡＩＲIN設定
        If intAIR_In = 1 Then
            ' Inside the enabled frame, option 0 follows AirInDispN, while option 1 and the inlet
            ' Hi-Lo group follow AirInDispF.
            diaKiki.fra_In.Enabled = True
            If intAIR_In_N = 1 Then
                diaKiki.optAirInType_0.Enabled = True
            Else
                diaKiki.optAirInType_0.Enabled = False
            End If
            If intAIR_In_F = 1 Then
                diaKiki.optAirInType_1.Enabled = True
                diaKiki.gpIn_HiLo.Enabled = True
            Else
                diaKiki.optAirInType_1.Enabled = False
                diaKiki.gpIn_HiLo.Enabled = False
            End If
            '新タイプ2を選択して本体の共用に移動したらタイプ2のまま切り替える
            If mTarKikiBaseFlg.AirInType = 0 Then
                ' Moves the current AirInType off a disabled option: 0 switches to 1 only when
                ' option 0 is disabled and option 1 is enabled.
                If diaKiki.optAirInType_0.Enabled = False Then
                    If diaKiki.optAirInType_1.Enabled = True Then
                        mTarKikiBaseFlg.AirInType = 1
                    End If
                End If
            End If
            ' The reverse case: 1 switches to 0 only when option 1 is disabled and option 0 is
            ' enabled. A value just changed from 0 to 1 above already has option 1 enabled, so it
            ' is not switched back.
            If mTarKikiBaseFlg.AirInType = 1 Then
                If diaKiki.optAirInType_1.Enabled = False Then
                    If diaKiki.optAirInType_0.Enabled = True Then
                        mTarKikiBaseFlg.AirInType = 0
                    End If
                End If
            End If
            ' For type 2 with its option disabled, 0 is tried first and 1 second. When both
            ' options are enabled the result is 1, and when neither is, it stays 2.
            If mTarKikiBaseFlg.AirInType = 2 Then
                If diaKiki.optAirInType_2.Enabled = False Then
                    If diaKiki.optAirInType_0.Enabled = True Then
                        mTarKikiBaseFlg.AirInType = 0
                    End If
                    If diaKiki.optAirInType_1.Enabled = True Then
                        mTarKikiBaseFlg.AirInType = 1
                    End If
                End If
            End If
        Else
            ' With AirInDisp off, the whole frame is disabled and AirInType is left as it was.
            diaKiki.fra_In.Enabled = False
        End If

        'ＡＩＲスリット
        If intSlit = 1 Then
            ' The slit flag controls option 2 whether or not the air-inlet frame is enabled.
            diaKiki.optAirInType_2.Enabled = True
        Else
            diaKiki.optAirInType_2.Enabled = False
        End If

        'ベルト、ダイレクト
        If intVB = 1 Then
        End If

    End Sub

    ''' <summary>
    ''' For each index, shows the hood series for the OA side and then for the EA side by looking up
    ''' tblHinHood with that side's material, shape, use, Garari and Ami codes. The passed array is
    ''' only read. Results go to lblMsgHood_OA and lblMsgHood_EA of the dialog, one label pair per
    ''' index.
    ''' </summary>
    Public Sub chkHoodPtn(ByRef intPlanGroupNo As Short, ByVal KikiBaseFlgPtn() As basKikiBaseSet.KikiBase)
        Dim Fuzoku_Musiami As Short
        ' Every lookup in this method uses duct 100; a different duct value occurs only in
        ' chkHoodPtnQhi.
        Dim Duct As Short = 100
        Dim Fuzoku_Garari As Short
        Dim iEAOA As Short
        Dim iErr As Short
        Dim iFor As Short
        Dim Keijyou As Short
        Dim Youto As Short
        Dim Wind As Short
        Dim Zaisitu As Short = 0
        Dim lblHood As System.Windows.Forms.Label
        Dim strFY_Hinban As String = ""
        Dim strFY_Hinban_FD As String = ""
        Dim strSQL As String
        Dim strHoodName As String
        Dim strOther_Hinban As String
        Dim strOther_Hinban_FD As String
        Dim strVB_Hinban As String = ""
        Dim strVB_Hinban_FD As String = ""

        Keijyou = 0
        Youto = 0
        Wind = 0
        Fuzoku_Garari = 0
        Fuzoku_Musiami = 0
        strOther_Hinban = ""
        strOther_Hinban_FD = ""
        iErr = 0
        iFor = 0
        iEAOA = 0
        strHoodName = ""
        strSQL = ""

        For iFor = 0 To 1
            ' iEAOA set to 1 selects the OA pass; it is set to 0 before the EA pass further down.
            iEAOA = 1
            Zaisitu = KikiBaseFlgPtn(iFor).Zai_OA
            Keijyou = KikiBaseFlgPtn(iFor).Shape_OA
            Youto = KikiBaseFlgPtn(iFor).Use_OA
            ' Wind code per index and side: index 0 gives 0 for OA and 1 for EA, and index 1 gives
            ' 3 for OA and 4 for EA.
            If iFor = 0 Then
                If iEAOA = 0 Then
                    Wind = 1
                Else
                    Wind = 0
                End If
            Else
                If iEAOA = 0 Then
                    Wind = 4
                Else
                    Wind = 3
                End If
            End If
            Fuzoku_Garari = KikiBaseFlgPtn(iFor).Garari_OA
            Fuzoku_Musiami = KikiBaseFlgPtn(iFor).Ami_OA
            ' The connection is chosen on every pass, by the same group rule as the other master
            ' lookups.
            If intPlanGroupNo = 1 Then
                gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
            Else
                gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
            End If
            ' Zaisitu, Keijyou and Youto take the side's Zai, Shape and Use codes unchanged, and
            ' the Garari and Ami codes must also match.
            gcmdMstHinAuto.CommandText = "select * from tblHinHood" & _
                                " WHERE GroupNo=" & intPlanGroupNo & _
                                " AND duct=" & Duct & _
                                " AND Zaisitu=" & Zaisitu & _
                                " AND Keijyou=" & Keijyou & _
                                " AND Youto=" & Youto & _
                                " AND Wind=" & Wind & _
                                " AND Fuzoku_Garari=" & Fuzoku_Garari & _
                                " AND Fuzoku_Musiami=" & Fuzoku_Musiami & _
                                " ORDER BY GroupNo"

            gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
            ' No match clears all six series columns, so the selection below reports no hood for
            ' any VB value from 0 to 2.
            If gdbRDMstHinAuto.HasRows = False Then
                strFY_Hinban = ""
                strFY_Hinban_FD = ""
                strVB_Hinban = ""
                strVB_Hinban_FD = ""
                strOther_Hinban = ""
                strOther_Hinban_FD = ""
            Else
                ' If several rows match, the last row read supplies the names.
                While gdbRDMstHinAuto.Read
                    strFY_Hinban = Trim(gdbRDMstHinAuto("FY_Hinban").ToString)
                    strFY_Hinban_FD = Trim(gdbRDMstHinAuto("FY_Hinban_FD").ToString)
                    strVB_Hinban = Trim(gdbRDMstHinAuto("VB_Hinban").ToString)
                    strVB_Hinban_FD = Trim(gdbRDMstHinAuto("VB_Hinban_FD").ToString)
                    strOther_Hinban = Trim(gdbRDMstHinAuto("Other_Hinban").ToString)
                    strOther_Hinban_FD = Trim(gdbRDMstHinAuto("Other_Hinban_FD").ToString)
                End While
            End If
            gdbRDMstHinAuto.Close()

            'フード表示
            strHoodName = ""
            iErr = 0
            ' Column choice: FD 0 uses the plain columns and any other FD uses the _FD columns,
            ' and VB 0, 1 and 2 pick the FY, VB and Other columns. For example, FD 1 with VB 2
            ' reads Other_Hinban_FD. An empty chosen column sets iErr, while a VB outside 0–2 sets
            ' neither a name nor iErr, which leaves the label blank.
            If iEAOA = 0 Then
                If KikiBaseFlgPtn(iFor).FD_EA = 0 Then
                    Select Case KikiBaseFlgPtn(iFor).VB_EA
                        Case 0
                            If Trim(strFY_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strFY_Hinban
                            End If
                        Case 1
                            If Trim(strVB_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strVB_Hinban
                            End If
                        Case 2
                            If Trim(strOther_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strOther_Hinban
                            End If
                    End Select
                Else
                    Select Case KikiBaseFlgPtn(iFor).VB_EA
                        Case 0
                            If Trim(strFY_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strFY_Hinban_FD
                            End If
                        Case 1
                            If Trim(strVB_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strVB_Hinban_FD
                            End If
                        Case 2
                            If Trim(strOther_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strOther_Hinban_FD
                            End If
                    End Select
                End If
            Else
                ' The OA pass applies the same rule with FD_OA and VB_OA.
                If KikiBaseFlgPtn(iFor).FD_OA = 0 Then
                    Select Case KikiBaseFlgPtn(iFor).VB_OA
                        Case 0
                            If Trim(strFY_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strFY_Hinban
                            End If
                        Case 1
                            If Trim(strVB_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strVB_Hinban
                            End If
                        Case 2
                            If Trim(strOther_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strOther_Hinban
                            End If
                    End Select
                Else
                    Select Case KikiBaseFlgPtn(iFor).VB_OA
                        Case 0
                            If Trim(strFY_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strFY_Hinban_FD
                            End If
                        Case 1
                            If Trim(strVB_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strVB_Hinban_FD
                            End If
                        Case 2
                            If Trim(strOther_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strOther_Hinban_FD
                            End If
                    End Select
                End If
            End If


            strSQL = ""
            If iEAOA = 0 Then
                lblHood = diaKiki.lblMsgHood_EA(iFor)
            Else
                lblHood = diaKiki.lblMsgHood_OA(iFor)
            End If
            ' A found name is wrapped in the series brackets; an empty name is left empty.
            If strHoodName = "" Then
            Else
                strHoodName = "｢" & strHoodName & "」シリーズ"
            End If

            ' iErr replaces the text with the message that no hood matches the selected
            ' conditions.
            If iErr = 1 Then
                lblHood.Text = "選択条件のフードはありません。"
            Else
                lblHood.Text = strHoodName
            End If
            ' The label is made visible in every case, even when its text is empty.
            lblHood.Visible = True

            ' Second pass for the same index, now using the EA fields and the EA label.
            iEAOA = 0

            ' The EA codes feed the same query shape as the OA pass, with the Wind code derived
            ' again for the EA side.
            Zaisitu = KikiBaseFlgPtn(iFor).Zai_EA
            Keijyou = KikiBaseFlgPtn(iFor).Shape_EA
            Youto = KikiBaseFlgPtn(iFor).Use_EA
            If iFor = 0 Then
                If iEAOA = 0 Then
                    Wind = 1
                Else
                    Wind = 0
                End If
            Else
                If iEAOA = 0 Then
                    Wind = 4
                Else
                    Wind = 3
                End If
            End If
            Fuzoku_Garari = KikiBaseFlgPtn(iFor).Garari_EA
            Fuzoku_Musiami = KikiBaseFlgPtn(iFor).Ami_EA
            If intPlanGroupNo = 1 Then
                gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
            Else
                gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
            End If
            gcmdMstHinAuto.CommandText = "select * from tblHinHood" & _
                                " WHERE GroupNo=" & intPlanGroupNo & _
                                " AND duct=" & Duct & _
                                " AND Zaisitu=" & Zaisitu & _
                                " AND Keijyou=" & Keijyou & _
                                " AND Youto=" & Youto & _
                                " AND Wind=" & Wind & _
                                " AND Fuzoku_Garari=" & Fuzoku_Garari & _
                                " AND Fuzoku_Musiami=" & Fuzoku_Musiami & _
                                " ORDER BY GroupNo"

            gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
            If gdbRDMstHinAuto.HasRows = False Then
                strFY_Hinban = ""
                strFY_Hinban_FD = ""
                strVB_Hinban = ""
                strVB_Hinban_FD = ""
                strOther_Hinban = ""
                strOther_Hinban_FD = ""
            Else
                While gdbRDMstHinAuto.Read
                    strFY_Hinban = Trim(gdbRDMstHinAuto("FY_Hinban").ToString)
                    strFY_Hinban_FD = Trim(gdbRDMstHinAuto("FY_Hinban_FD").ToString)
                    strVB_Hinban = Trim(gdbRDMstHinAuto("VB_Hinban").ToString)
                    strVB_Hinban_FD = Trim(gdbRDMstHinAuto("VB_Hinban_FD").ToString)
                    strOther_Hinban = Trim(gdbRDMstHinAuto("Other_Hinban").ToString)
                    strOther_Hinban_FD = Trim(gdbRDMstHinAuto("Other_Hinban_FD").ToString)
                End While
            End If
            gdbRDMstHinAuto.Close()

            'フード表示
            strHoodName = ""
            iErr = 0
            ' Same column selection as the OA pass, now driven by FD_EA and VB_EA.
            If iEAOA = 0 Then
                If KikiBaseFlgPtn(iFor).FD_EA = 0 Then
                    Select Case KikiBaseFlgPtn(iFor).VB_EA
                        Case 0
                            If Trim(strFY_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strFY_Hinban
                            End If
                        Case 1
                            If Trim(strVB_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strVB_Hinban
                            End If
                        Case 2
                            If Trim(strOther_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strOther_Hinban
                            End If
                    End Select
                Else
                    Select Case KikiBaseFlgPtn(iFor).VB_EA
                        Case 0
                            If Trim(strFY_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strFY_Hinban_FD
                            End If
                        Case 1
                            If Trim(strVB_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strVB_Hinban_FD
                            End If
                        Case 2
                            If Trim(strOther_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strOther_Hinban_FD
                            End If
                    End Select
                End If
            Else
                If KikiBaseFlgPtn(iFor).FD_OA = 0 Then
                    Select Case KikiBaseFlgPtn(iFor).VB_OA
                        Case 0
                            If Trim(strFY_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strFY_Hinban
                            End If
                        Case 1
                            If Trim(strVB_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strVB_Hinban
                            End If
                        Case 2
                            If Trim(strOther_Hinban) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strOther_Hinban
                            End If
                    End Select
                Else
                    Select Case KikiBaseFlgPtn(iFor).VB_OA
                        Case 0
                            If Trim(strFY_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strFY_Hinban_FD
                            End If
                        Case 1
                            If Trim(strVB_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strVB_Hinban_FD
                            End If
                        Case 2
                            If Trim(strOther_Hinban_FD) = "" Then
                                iErr = 1
                            Else
                                strHoodName = strOther_Hinban_FD
                            End If
                    End Select
                End If
            End If

            strSQL = ""
            If iEAOA = 0 Then
                lblHood = diaKiki.lblMsgHood_EA(iFor)
            Else
                lblHood = diaKiki.lblMsgHood_OA(iFor)
            End If
            If strHoodName = "" Then
            Else
                strHoodName = "｢" & strHoodName & "」シリーズ"
            End If

            If iErr = 1 Then
                lblHood.Text = "選択条件のフードはありません。"
            Else
                lblHood.Text = strHoodName
            End If
            lblHood.Visible = True

        Next iFor

    End Sub

    ''' <summary>
    ''' Like chkHoodPtn, but for the Qhi group of each index. The lookup codes are derived from the
    ''' Qhi fields and the result goes to lblMsgHoodQhi of that index. Garari and Ami are not part
    ''' of this query.
    ''' </summary>
    Public Sub chkHoodPtnQhi(ByRef intPlanGroupNo As Short, ByVal KikiBaseFlgPtn() As basKikiBaseSet.KikiBase)
        Dim Duct As Short = 100
        Dim iFor As Short
        Dim iErr As Short
        Dim Keijyou As Short
        Dim Youto As Short
        Dim Wind As Short
        Dim Zaisitu As Short = 0
        Dim lblHood As System.Windows.Forms.Label
        Dim strFY_Hinban As String = ""
        Dim strFY_Hinban_FD As String = ""
        Dim strSQL As String
        Dim strHoodName As String
        Dim strOther_Hinban As String
        Dim strOther_Hinban_FD As String
        Dim strVB_Hinban As String = ""
        Dim strVB_Hinban_FD As String = ""

        Keijyou = 0
        Youto = 0
        Wind = 0
        strOther_Hinban = ""
        strOther_Hinban_FD = ""
        iErr = 0
        iFor = 0
        strHoodName = ""
        strSQL = ""

        iFor = 0
        For iFor = 0 To 1
            ' Flags map to master codes: QhiZai 0 gives Zaisitu 93, otherwise 91; QhiShape 0 gives
            ' Keijyou 91, otherwise 94; Youto is 0; Wind is 2 for index 0 and 5 for index 1. For
            ' example, index 1 with QhiZai 1, QhiShape 0 and type 4 queries Zaisitu 91, Keijyou
            ' 91, Wind 5 and duct 150.
            If KikiBaseFlgPtn(iFor).QhiZai = 0 Then
                Zaisitu = 93
            Else
                Zaisitu = 91
            End If
            If KikiBaseFlgPtn(iFor).QhiShape = 0 Then
                Keijyou = 91
            Else
                Keijyou = 94
            End If
            Youto = 0
            If iFor = 0 Then
                Wind = 2
            Else
                Wind = 5
            End If


            ' Type 4 selects duct 150 and every other type selects duct 100. QhiType must already
            ' be decoded from 41 to 4 for the larger duct to be chosen.
            If KikiBaseFlgPtn(iFor).QhiType = 4 Then
                Duct = 150
            Else
                Duct = 100
            End If

            ' Same group-to-connection rule as the other lookups.
            If intPlanGroupNo = 1 Then
                gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
            Else
                gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
            End If
            gcmdMstHinAuto.CommandText = "select * from tblHinHood" & _
                                " WHERE GroupNo=" & intPlanGroupNo & _
                                " AND duct=" & Duct & _
                                " AND Zaisitu=" & Zaisitu & _
                                " AND Keijyou=" & Keijyou & _
                                " AND Youto=" & Youto & _
                                " AND Wind=" & Wind & _
                                " ORDER BY GroupNo"

            gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
            ' No match clears every series column, so any QhiVB from 0 to 2 produces the no-hood
            ' message.
            If gdbRDMstHinAuto.HasRows = False Then
                strFY_Hinban = ""
                strFY_Hinban_FD = ""
                strVB_Hinban = ""
                strVB_Hinban_FD = ""
                strOther_Hinban = ""
                strOther_Hinban_FD = ""
            Else
                While gdbRDMstHinAuto.Read
                    strFY_Hinban = Trim(gdbRDMstHinAuto("FY_Hinban").ToString)
                    strFY_Hinban_FD = Trim(gdbRDMstHinAuto("FY_Hinban_FD").ToString)
                    strVB_Hinban = Trim(gdbRDMstHinAuto("VB_Hinban").ToString)
                    strVB_Hinban_FD = Trim(gdbRDMstHinAuto("VB_Hinban_FD").ToString)
                    strOther_Hinban = Trim(gdbRDMstHinAuto("Other_Hinban").ToString)
                    strOther_Hinban_FD = Trim(gdbRDMstHinAuto("Other_Hinban_FD").ToString)
                End While
            End If
            gdbRDMstHinAuto.Close()

            'フード表示
            strHoodName = ""
            iErr = 0
            ' Same column selection as chkHoodPtn, driven by QhiFD and QhiVB.
            If KikiBaseFlgPtn(iFor).QhiFD = 0 Then
                Select Case KikiBaseFlgPtn(iFor).QhiVB
                    Case 0
                        If Trim(strFY_Hinban) = "" Then
                            iErr = 1
                        Else
                            strHoodName = strFY_Hinban
                        End If
                    Case 1
                        If Trim(strVB_Hinban) = "" Then
                            iErr = 1
                        Else
                            strHoodName = strVB_Hinban
                        End If
                    Case 2
                        If Trim(strOther_Hinban) = "" Then
                            iErr = 1
                        Else
                            strHoodName = strOther_Hinban
                        End If
                End Select
            Else
                Select Case KikiBaseFlgPtn(iFor).QhiVB
                    Case 0
                        If Trim(strFY_Hinban_FD) = "" Then
                            iErr = 1
                        Else
                            strHoodName = strFY_Hinban_FD
                        End If
                    Case 1
                        If Trim(strVB_Hinban_FD) = "" Then
                            iErr = 1
                        Else
                            strHoodName = strVB_Hinban_FD
                        End If
                    Case 2
                        If Trim(strOther_Hinban_FD) = "" Then
                            iErr = 1
                        Else
                            strHoodName = strOther_Hinban_FD
                        End If
                End Select
            End If

            strSQL = ""
            ' Each index writes to its own Qhi label.
            lblHood = diaKiki.lblMsgHoodQhi(iFor)
            If strHoodName = "" Then
            Else
                strHoodName = "｢" & strHoodName & "」シリーズ"
            End If

            If iErr = 1 Then
                lblHood.Text = "選択条件のフードはありません。"
            Else
                lblHood.Text = strHoodName
            End If
            lblHood.Visible = True

        Next iFor

    End Sub

    ''' <summary>
    ''' Makes the entry at intHinbanSW current: copies that entry into mTarKikiBaseFlg, stamps
    ''' HinbanSW, and then rebuilds the EA/OA pair. Any value other than 0 or 1 keeps the previous
    ''' copy but is still stored in mintNowBase_HinbanSw and HinbanSW.
    ''' </summary>
    Public Sub setNowBaseFlg(ByVal intHinbanSW As Short)
        mintNowBase_HinbanSw = intHinbanSW
        Select Case mintNowBase_HinbanSw
            Case 0
                ' The assignment copies the structure, so later edits to mTarKikiBaseFlg leave
                ' KikiBaseFlgNew unchanged.
                mTarKikiBaseFlg = KikiBaseFlgNew(0)
            Case 1
                mTarKikiBaseFlg = KikiBaseFlgNew(1)
        End Select
        ' HinbanSW is set on the copy only, not on the KikiBaseFlgNew entry.
        mTarKikiBaseFlg.HinbanSW = mintNowBase_HinbanSw

        ' Runs after the copy so the inout entries reflect the newly selected index.
        Call setNowBaseInout()

    End Sub

    ''' <summary>
    ''' Splits mTarKikiBaseFlg into element 0 (EA fields) and element 1 (OA fields) of
    ''' mtargetKikiBaseInout, which must already have two elements; ReadKikiBaseFlg gives it that
    ''' size. The Qhi fields and the shared flags are not carried over.
    ''' </summary>
    Public Sub setNowBaseInout()
        Dim i As Short = 0

        For i = 0 To 1
            With mtargetKikiBaseInout(i)
                Select Case i
                    Case 0
                        ' Element 0 takes the EA group, including its colour string.
                        .FD = mTarKikiBaseFlg.FD_EA
                        .Zai = mTarKikiBaseFlg.Zai_EA
                        .Shape = mTarKikiBaseFlg.Shape_EA
                        .Use = mTarKikiBaseFlg.Use_EA
                        .Garari = mTarKikiBaseFlg.Garari_EA
                        .Ami = mTarKikiBaseFlg.Ami_EA
                        .VB = mTarKikiBaseFlg.VB_EA
                        .Iro = mTarKikiBaseFlg.Iro_EA
                    Case 1
                        ' Element 1 takes the OA group.
                        .FD = mTarKikiBaseFlg.FD_OA
                        .Zai = mTarKikiBaseFlg.Zai_OA
                        .Shape = mTarKikiBaseFlg.Shape_OA
                        .Use = mTarKikiBaseFlg.Use_OA
                        .Garari = mTarKikiBaseFlg.Garari_OA
                        .Ami = mTarKikiBaseFlg.Ami_OA
                        .VB = mTarKikiBaseFlg.VB_OA
                        .Iro = mTarKikiBaseFlg.Iro_OA
                End Select
            End With
        Next i
    End Sub

End Module
