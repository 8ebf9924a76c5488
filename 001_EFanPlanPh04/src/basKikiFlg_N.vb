' Classifies integer equipment codes, grouped in numeric bands such as 10100–10199, mostly through
' Select Case range tests that return a Short, where an assigned False stores 0. GetInOut maps a
' code to 0–3, the Is… predicates test band membership, and IsKabeFan combines the ten-thousands
' band with IsGril_12, IsKityou_Kabe, IsBath_Kabe and IsSizen_Ten. GetInOutHood, getSizenYhood,
' getSizenYhood_Hon, getDuctFanRotation and IsHoodCtrl read database rows instead, either through
' shared global commands or through new commands on gcnDatabase. IsPAC and IsPAC_Set also write
' the module-level gintKisyuNo, which callers read after the call.
Option Strict Off
Option Explicit On
Module basKikiFlg_N

    ''****************************************
    ''機器別種別の判定
    ''****************************************
    Public gintKisyuNo As Short

    '-----------------------------------
    '機器番号から給排気判定
    '-----------------------------------
    Function GetInOut(ByVal intKikiFlg_N As Integer) As Short
        ' Select Case takes the first arm whose range holds the code. The ranges here act as
        ' separate bands, so a code in no band, such as 10000 or 150000, leaves intRet at 0.
        Dim intRet As Short
        Dim intHantei As Integer

        intRet = 0

        intHantei = intKikiFlg_N
        Select Case intHantei
            ' Neighbouring bands of one family can differ: 10100–10199 gives 1 while 10200–10299
            ' gives 2, so the hundreds digit matters as much as the family.
            Case 10100 To 10199
                '天井換気孔
                intRet = 1
            Case 10200 To 10299
                '天井換気孔_AUTO㎜
                intRet = 2
            Case 20100 To 20199
                '浴室用換気孔
                intRet = 2
            Case 20200 To 20299
                '浴室用換気孔_DIY㎜
                intRet = 2
            Case 20300 To 20399
                '浴室用換気孔_AUTOSi
                intRet = 2
            Case 20400 To 20499
                '浴室用換気孔_AUTO㎜
                intRet = 2
            ' The 30000 family starts at 30001 and its next band at 30102, so 30000, 30100 and
            ' 30101 match no arm and return 0. IsQhi_All uses the same bounds.
            Case 30001 To 30099
                '天井排風機
                intRet = 3
            Case 30102 To 30199
                '天井排風機_FlowLine
                intRet = 3
            Case 30201 To 30299
                '天井排風機_DIY▪AUTO
                intRet = 3
            Case 30301 To 30399
                '天井排風機_MOGA
                intRet = 3
            Case 30400 To 30499
                'ダクト用換気扇
                intRet = 3
            Case 40100 To 40199
                'ロスナイ(1号)
                intRet = 1
            Case 40200 To 40299
                'ロスナイ(2号)
                intRet = 2
            Case 40300 To 40399
                '第一種熱回収形ロスナイ
                intRet = 1
            Case 40400 To 40499
                '第一種熱回収形ロスナイ
                intRet = 2
            ' Exit Function returns before GetInOut is assigned, and an unassigned Short result is
            ' 0. The 50101–50602 and 70100–70499 codes therefore give the same 0 as an unmatched
            ' code.
            Case 50101 To 50602
                '第一種　共通機器 ※25/03/19 00067対応
                Exit Function
            Case 60100 To 60199
                '給排気キットD給気
                intRet = 3
            Case 60200 To 60299
                '給排気キットS給気
                intRet = 3
            Case 60300 To 60399
                '給排気キットD排気
                intRet = 3
            Case 60400 To 60499
                '給排気キットS排気
                intRet = 3
            Case 70100 To 70199
                '換気口(角型)給気
                Exit Function
            Case 70200 To 70299
                '換気口(角型)給気
                Exit Function
            Case 70300 To 70399
                '換気口(角型)給気+換気孔選択
                Exit Function
            Case 70400 To 70499
                '集合住宅一体型換気孔
                Exit Function
            Case 70400 To 70499
                '集合住宅一体型換気孔
                Exit Function
            Case 80100 To 80199
                '連路ファンD
                intRet = 2
            Case 80200 To 80299
                '連路ファンS
                intRet = 2
            Case 80300 To 80399
                '連路ファンS
                intRet = 2
            Case 80400 To 80499
                '連路ファンS
                intRet = 3
            Case 90000 To 90099
                '一般送風機
                intRet = 2
            Case 90100 To 90199
                '一般送風機_DIY
                intRet = 2
            Case 90200 To 90299
                '一般送風機
                intRet = 1
            Case 100100 To 100199
                '汎用換気扇
                intRet = 1
            Case 100200 To 100299
                '汎用換気扇
                intRet = 2
            Case 100300 To 100399
                '汎用換気扇_高機能
                intRet = 1
            Case 100400 To 100499
                '汎用換気扇_VA(一般循環用)
                intRet = 2
            Case 110100 To 110199
                'ダクトファンD
                intRet = 2
            Case 110500 To 110599
                '排気ダンパー付
                intRet = 1
            ' 110201 alone gives 1 and 110202–110299 give 2, so 110201 returns 1 and 110202
            ' returns 2. The code 110200 matches nothing and returns 0.
            Case 110201
                'バランスチャンバーHD
                intRet = 1
            Case 110202 To 110299
                'バランスチャンバーHS
                intRet = 2
            Case 110300 To 110399
                'バランスチャンバーHD-LN
                intRet = 2
            Case 110400 To 110499
                'バランスチャンバーHS-LN
                intRet = 2
            Case 120100 To 120199
                'システムパネルファン(8㎝)
                intRet = 1
            Case 120200 To 120299
                'システムパネルファン(10㎝)
                intRet = 1
            Case 120300 To 120399
                'システムパネルファン(12㎝)
                intRet = 1
            Case 120400 To 120499
                'システムパネルファン(15㎝)
                intRet = 1
            Case 120500 To 120599
                'システムパネルファン(フードタイプ)
                intRet = 1
            Case 125100 To 125199
                '集中換気用ファン(EA-8)
                intRet = 2
            Case 125200 To 125299
                '集中換気用ファン(EA-10)
                intRet = 2
            Case 125300 To 125399
                '集中換気用ファン(EA-12)
                intRet = 2
            Case 125400 To 125499
                '集中換気用ファン(EA-15)
                intRet = 2
            Case 125500 To 125599
                '集中換気用ファン(EA-20)
                intRet = 2
            ' These three uncommented sub-bands all give 1. IsSonota, IsZiaTen and IsZiaTenCasse
            ' test the same 181200–181399 span.
            Case 181200 To 181249
                intRet = 1
            Case 181250 To 181299
                intRet = 1
            Case 181300 To 181399
                intRet = 1
            Case 190000 To 190099
                'ルーフ(S)
                intRet = 2
            Case 190100 To 190199
                'ルーフ(S)Case
                intRet = 1
            Case 190200 To 190299
                'ルーフ(A)S
                intRet = 1
            Case 190300 To 190399
                'ルーフ(A)S Case
                intRet = 2
            Case 190400 To 190499
                'ルーフ(A)S
                intRet = 1
            ' The 130000 arms come after the 190000 arms. Order does not change the result here,
            ' because none of these ranges overlap.
            Case 130100 To 130199
                '換気調理用
                intRet = 3
            Case 130200 To 130299
                '換気調理用
                intRet = 1
            Case 130300 To 130399
                '換気調理用
                intRet = 1
            Case 130400 To 130499
                '換気調理用
                intRet = 2
            Case 130500 To 130599
                '換気調理用
                intRet = 1
            Case 130600 To 130699
                '換気調理用
                intRet = 2
            Case 130700 To 130799
                '換気調理用
                intRet = 2
            Case 250000 To 250099
                'ID//ウォール
                intRet = 1
            Case 250100 To 250199
                'ID//サーキュレータ
                intRet = 1
            ' The 260000–339999 bands all give 1. These are the spans that IsPAC and IsPAC_Set
            ' sort into gintKisyuNo groups.
            Case 260000 To 269999
                'ID//PAC
                intRet = 1
            Case 270000 To 279999
                'ID//OP
                intRet = 1
            Case 280000 To 289999
                'ID//Pap分
                intRet = 1
            Case 290000 To 299999
                intRet = 1
            Case 300000 To 309999
                intRet = 1
            Case 310000 To 319999
                intRet = 1
            Case 320000 To 329999
                intRet = 1
            Case 330000 To 339999
                intRet = 1
            ' 400000–419999 are listed with an explicit 0, the same result an unmatched code gets.
            ' IsPAC_Buzai returns 1 for exactly this span.
            Case 400000 To 409999
                intRet = 0
            Case 410000 To 419999
                intRet = 0
        End Select

        ' Every path that reaches this line yields 0, 1, 2 or 3, and the Exit Function paths yield
        ' 0 as well.
        GetInOut = intRet

    End Function

    '-----------------------------------
    '機器番号から圧損入力か
    '-----------------------------------
    Function IsYuatu(ByVal intKikiFlg_N As Integer) As Short
        ' Assigning False to a Short stores 0 under Option Strict Off, so an unmatched code
        ' returns 0 and a match returns 1. The matched set, 90000–90299 and 100100–100499, is the
        ' union of IsIppan and IsYuuatuFan.
        IsYuatu = False

        Select Case intKikiFlg_N
            Case 90000 To 90099
                '一般送風機
                IsYuatu = 1
            Case 90100 To 90199
                '一般送風機_DIY
                IsYuatu = 1
            Case 90200 To 90299
                '一般送風機
                IsYuatu = 1
            Case 100100 To 100199
                '汎用換気扇
                IsYuatu = 1
            Case 100200 To 100299
                '汎用換気扇
                IsYuatu = 1
            Case 100300 To 100399
                '汎用換気扇_高機能
                IsYuatu = 1
            Case 100400 To 100499
                '汎用換気扇_VA(一般循環用)
                IsYuatu = 1
        End Select

    End Function

    '-----------------------------------
    '機器番号から天井換気孔か
    '-----------------------------------
    Function IsTen_In(ByVal intKikiFlg_N As Integer) As Short
        ' This is narrower than IsTen. Only 10100–10199, the band GetInOut maps to 1, gives 1
        ' here, while 10200–10299 gives 0.
        IsTen_In = False

        Select Case intKikiFlg_N
            Case 10100 To 10199
                '天井換気孔
                IsTen_In = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号から天井換気孔か
    '-----------------------------------
    Function IsTen(ByVal intKikiFlg_N As Integer) As Short
        ' Both ceiling bands give 1, so 10150 and 10250 both return 1 here, while IsTen_In accepts
        ' only the first.
        IsTen = False

        Select Case intKikiFlg_N
            Case 10100 To 10199
                '天井換気孔
                IsTen = 1
            Case 10200 To 10299
                '天井換気孔_AUTO㎜
                IsTen = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号から浴室か
    '-----------------------------------
    Function IsBath_All(ByVal intKikiFlg_N As Integer) As Short
        ' Matches all four bands from 20100 to 20499, the span GetInOut maps to 2.
        IsBath_All = False

        Select Case intKikiFlg_N
            Case 20100 To 20199
                'ロスナイ▪くるた用フィルターボックス1
                IsBath_All = 1
            Case 20200 To 20299
                '浴室用換気孔
                IsBath_All = 1
            Case 20300 To 20399
                '浴室用換気孔
                IsBath_All = 1
            Case 20400 To 20499
                '浴室用換気孔
                IsBath_All = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号から浴室か
    '-----------------------------------
    Function IsBath_Kabe(ByVal intKikiFlg_N As Integer) As Short
        ' Only 20300–20399 gives 1. IsKabeFan relies on this for band 2, so 20350 yields 2 there
        ' and 20150 yields 0.
        IsBath_Kabe = False

        Select Case intKikiFlg_N
            Case 20300 To 20399
                'DIYSi
                IsBath_Kabe = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号からボックス天井排風機か
    '-----------------------------------
    Function IsQhi_Ten(ByVal intKikiFlg_N As Integer) As Short
        ' Only the first band, 30001–30099, gives 1. IsQhi_All widens this to every band up to
        ' 30499, keeping the gaps at 30100, 30101, 30200 and 30300.
        IsQhi_Ten = False

        Select Case intKikiFlg_N
            Case 30001 To 30099
                '天井排風機
                IsQhi_Ten = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号から排風機か
    '-----------------------------------
    Function IsQhi_All(ByVal intKikiFlg_N As Integer) As Short
        IsQhi_All = False

        Select Case intKikiFlg_N
            Case 30001 To 30099
                '天井排風機
                IsQhi_All = 1
            Case 30102 To 30199
                '天井排風機 FlowLINE ※
                IsQhi_All = 1
            Case 30201 To 30299
                '天井排風機_DIY▪AUTO
                IsQhi_All = 1
            Case 30301 To 30399
                '天井排風機_MOGA
                IsQhi_All = 1
            Case 30400 To 30499
                'ダクト用換気扇
                IsQhi_All = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号からダクト用換気扇か
    '-----------------------------------
    Function IsQhi_Duct(ByVal intKikiFlg_N As Integer) As Short
        ' A subset of IsQhi_All: only the 30400–30499 band gives 1.
        IsQhi_Duct = False
        Select Case intKikiFlg_N
            Case 30400 To 30499
                'ダクト用換気扇
                IsQhi_Duct = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号からロスナイか
    '-----------------------------------
    Function IsPaipe_All(ByVal intKikiFlg_N As Integer) As Short
        ' Covers the four bands from 40100 to 40499. The _In, _8, _8_In, _9, _9_In and _9_Out
        ' variants each test one or two of these four bands.
        IsPaipe_All = False

        Select Case intKikiFlg_N
            Case 40100 To 40199
                'ロスナイ(1号)
                IsPaipe_All = 1
            Case 40200 To 40299
                'ロスナイ(2号)
                IsPaipe_All = 1
            Case 40300 To 40399
                'ロスナイ(1号)種り
                IsPaipe_All = 1
            Case 40400 To 40499
                'ロスナイ(2号)熱回収形
                IsPaipe_All = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号からロスナイか
    '-----------------------------------
    Function IsPaipe_All_In(ByVal intKikiFlg_N As Integer) As Short
        ' The two bands accepted here, 40100–40199 and 40300–40399, are the ones GetInOut maps to
        ' 1. The 40200 and 40400 bands give 0.
        IsPaipe_All_In = False

        Select Case intKikiFlg_N
            Case 40100 To 40199
                'ロスナイ(1号)
                IsPaipe_All_In = 1
            Case 40300 To 40399
                'ロスナイ(1号)熱回収形
                IsPaipe_All_In = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号からロスナイ(1号)か
    '-----------------------------------
    Function IsPaipe_8(ByVal intKikiFlg_N As Integer) As Short
        ' Splits the four bands by hundreds. 40100–40299 give 1 here and 40300–40499 give 1 in
        ' IsPaipe_9, so any code in 40100–40499 matches exactly one of the two.
        IsPaipe_8 = False

        Select Case intKikiFlg_N
            Case 40100 To 40199
                'ロスナイ(1号)
                IsPaipe_8 = 1
            Case 40200 To 40299
                'ロスナイ(2号)
                IsPaipe_8 = 1
            Case Else
        End Select

    End Function
    '-----------------------------------
    '機器番号からロスナイ(1号)か
    '-----------------------------------
    Function IsPaipe_8_In(ByVal intKikiFlg_N As Integer) As Short
        ' Only the 40100–40199 band, which IsPaipe_8 and IsPaipe_All_In both also accept.
        IsPaipe_8_In = False

        Select Case intKikiFlg_N
            Case 40100 To 40199
                'ロスナイ(1号)
                IsPaipe_8_In = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号からロスナイ(2号)か
    '-----------------------------------
    Function IsPaipe_9(ByVal intKikiFlg_N As Integer) As Short
        ' The upper two bands, 40300–40499, complementing IsPaipe_8.
        IsPaipe_9 = False

        Select Case intKikiFlg_N
            Case 40300 To 40399
                'ロスナイ(1号)種り
                IsPaipe_9 = 1
            Case 40400 To 40499
                'ロスナイ(2号)熱回収形
                IsPaipe_9 = 1
            Case Else
        End Select

    End Function
    '-----------------------------------
    '機器番号からtトルネック給気フィルター付
    '-----------------------------------
    Function IsPaipe_9_In(ByVal intKikiFlg_N As Integer) As Short
        ' IsPaipe_9_In and IsPaipe_9_Out divide IsPaipe_9's span: 40300–40399 give 1 here, and
        ' 40400–40499 give 1 in IsPaipe_9_Out.
        IsPaipe_9_In = False

        Select Case intKikiFlg_N
            Case 40300 To 40399
                'ロスナイ(1号)種り
                IsPaipe_9_In = 1
            Case Else
        End Select

    End Function
    '-----------------------------------
    '機器番号からtトルネック排気フィルター付
    '-----------------------------------
    Function IsPaipe_9_Out(ByVal intKikiFlg_N As Integer) As Short
        IsPaipe_9_Out = False

        Select Case intKikiFlg_N
            Case 40400 To 40499
                'ロスナイ(2号)熱回収形
                IsPaipe_9_Out = 1
            Case Else
        End Select

    End Function
    '-----------------------------------
    '機器番号から共通機器のロスナイ・熱交換器か
    'Kityou_11
    '-----------------------------------
    Function IsKityou_51(ByVal intKikiFlg_N As Integer) As Short
        ' Accepts 50101–50199, while IsKityou_51New starts at 50105. So 50101–50104 give 1 here
        ' and 0 there, and 50100 gives 0 in both.
        IsKityou_51 = False
        Select Case intKikiFlg_N
            Case 50101 To 50199
                'ダクト用換気扇
                IsKityou_51 = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号から共通機器のロスナイ・熱交換器か
    'Kityou_0105
    '-----------------------------------
    Function IsKityou_51New(ByVal intKikiFlg_N As Integer) As Short
        ' Adds 50600–50699, the band IsKityou_51NewT tests alone. So 50650 gives 1 in both
        ' functions, and 50110 gives 1 only here.
        IsKityou_51New = False
        Select Case intKikiFlg_N
            Case 50105 To 50199
                'ダクト用換気扇
                IsKityou_51New = 1
            Case 50600 To 50699
                '換気熱交換器
                IsKityou_51New = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号から共通機器の換気熱交換器か
    'Kityou_06
    '-----------------------------------
    Function IsKityou_51NewT(ByVal intKikiFlg_N As Integer) As Short
        ' Only 50600–50699, which sits inside GetInOut's 50101–50602 arm only up to 50602;
        ' GetInOut returns 0 for the whole band either way.
        IsKityou_51NewT = False

        Select Case intKikiFlg_N
            Case 50600 To 50699
                '換気熱交換器
                IsKityou_51NewT = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号から共通機器のシステムパネルファンか
    'Kityou_22
    '-----------------------------------
    Function IsKityou_52(ByVal intKikiFlg_N As Integer) As Short
        ' Accepts 50201–50299; 50200 matches no arm and returns 0.
        IsKityou_52 = False
        Select Case intKikiFlg_N
            Case 50201 To 50299
                'パネルファン
                IsKityou_52 = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号から共通機器のフードファンか
    'Kityou_23
    '-----------------------------------
    Function IsKityou_53(ByVal intKikiFlg_N As Integer) As Short
        ' Only the 50300–50399 band gives 1.
        IsKityou_53 = False
        Select Case intKikiFlg_N
            Case 50300 To 50399
                'フードファン
                IsKityou_53 = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号からIQA
    'Kityou_05
    '-----------------------------------
    Function IsIAQ(ByVal intKikiFlg_N As Integer) As Short
        ' Tests the 50500–50599 band, which GetInOut folds into its 50101–50602 arm and returns 0
        ' for.
        IsIAQ = False
        Select Case intKikiFlg_N
            Case 50500 To 50599
                'IAQ
                IsIAQ = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号からIQA
    '-----------------------------------
    Function IsIAQ_Filter(ByVal intKikiFlg_N As Integer) As Short
        ' Unlike IsIAQ, this tests the 150300–150399 band, so 150350 returns 1 and 50550 returns
        ' 0.
        IsIAQ_Filter = False
        Select Case intKikiFlg_N
            Case 150300 To 150399
                'IAQ
                IsIAQ_Filter = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号から壁給気口か
    'Kityou_31
    '-----------------------------------
    Function IsKityou_Kabe(ByVal intKikiFlg_N As Integer) As Short
        ' 60100–60199 and 60300–60399 give 1. IsKabeFan uses this for band 6, so 60150 stays 6
        ' there while 60250 becomes 0.
        IsKityou_Kabe = False

        Select Case intKikiFlg_N
            Case 60100 To 60199
                '壁給気口
                IsKityou_Kabe = 1
            Case 60300 To 60399
                '壁給気口_New▪壁付型給気口▪給排気キットD
                IsKityou_Kabe = 1
        End Select

    End Function

    '-----------------------------------
    '機器番号から壁給気口_New▪壁付型給気口▪給排気キットD
    'Kityou_32
    '-----------------------------------
    Function IsKityou_Kabe_New(ByVal intKikiFlg_N As Integer) As Short
        ' A subset of IsKityou_Kabe: only 60300–60399 give 1.
        IsKityou_Kabe_New = False

        Select Case intKikiFlg_N
            Case 60300 To 60399
                '壁給気口_New▪壁付型給気口▪給排気キットD
                IsKityou_Kabe_New = 1
        End Select

    End Function

    '-----------------------------------
    '機器番号から天井換気口か
    'Kityou_41
    '-----------------------------------
    Function IsKityou_Ten(ByVal intKikiFlg_N As Integer) As Short
        ' These are the complementary bands to IsKityou_Kabe, 60200–60299 and 60400–60499. Every
        ' code in 60100–60499 therefore matches exactly one of the two functions.
        IsKityou_Ten = False

        Select Case intKikiFlg_N
            Case 60200 To 60299
                '天井換気口
                IsKityou_Ten = 1
            Case 60400 To 60499
                '天井換気口_New▪天井給排気口▪給排気キットS
                IsKityou_Ten = 1
        End Select

    End Function

    '-----------------------------------
    '機器番号から天井換気口_New▪天井給排気口▪給排気キットS
    'Kityou_42
    '-----------------------------------
    Function IsKityou_Ten_New(ByVal intKikiFlg_N As Integer) As Short
        ' A subset of IsKityou_Ten: only 60400–60499 give 1.
        IsKityou_Ten_New = False

        Select Case intKikiFlg_N
            Case 60400 To 60499
                '天井換気口_New▪天井給排気口▪給排気キットS
                IsKityou_Ten_New = 1
        End Select

    End Function

    '-----------------------------------
    '機器番号から一体型換気孔ZTBか
    'Kityou_11
    '-----------------------------------
    Function IsKityou_14ZTB(ByVal intKikiFlg_N As Integer) As Short
        ' Matches the single code 60101, which lies inside IsKityou_Kabe's 60100–60199 band, so
        ' that code gives 1 in both.
        IsKityou_14ZTB = False
        Select Case intKikiFlg_N
            Case 60101
                'ZTB
                IsKityou_14ZTB = 1
            Case Else
        End Select

    End Function

    '-----------------------------------
    '機器番号から業務ケース
    '-----------------------------------
    Function IsGyoumu_Case(ByVal intKikiFlg_N As Integer) As Short
        ' Accepts 70200–70299 and 70400–70499. The 70300 band gives 0 here but 1 in IsGyoumu10.
        IsGyoumu_Case = False

        Select Case intKikiFlg_N
            Case 70200 To 70299
                '換気口(角型)給気
                IsGyoumu_Case = 1
            Case 70400 To 70499
                '集合住宅一体型換気孔
                IsGyoumu_Case = 1
        End Select

    End Function

    '-----------------------------------
    '機器番号から連路ファンか
    '-----------------------------------
    Function IsRenji(ByVal intKikiFlg_N As Integer) As Short
        ' All four bands from 80100 to 80499 give 1. GetInOut gives 2 for the first three bands
        ' and 3 for 80400–80499.
        IsRenji = False

        Select Case intKikiFlg_N
            Case 80100 To 80199
                '連路ファンD
                IsRenji = 1
            Case 80200 To 80299
                '連路ファンS
                IsRenji = 1
            Case 80300 To 80399
                '連路ファンD 2HP
                IsRenji = 1
            Case 80400 To 80499
                '連路ファンS 2HP
                IsRenji = 1
        End Select

    End Function

    '-----------------------------------
    '機器番号から一般送風機か
    '-----------------------------------
    Function IsIppan(ByVal intKikiFlg_N As Integer) As Short
        ' The three 90000 bands, 90000–90299, all give 1.
        IsIppan = False
        Select Case intKikiFlg_N
            Case 90000 To 90099
                '一般送風機
                IsIppan = 1
            Case 90100 To 90199
                '一般送風機_DIY
                IsIppan = 1
            Case 90200 To 90299
                '一般送風機
                IsIppan = 1
        End Select

    End Function

    '-----------------------------------
    '機器番号から汎用扇か
    '-----------------------------------
    Function IsYuuatuFan(ByVal intKikiFlg_N As Integer) As Short
        ' Accepts 100100–100499. IsYuuatuSangyou then splits these into 1 for 100300–100499 and 2
        ' for 100100–100299.
        IsYuuatuFan = False

        Select Case intKikiFlg_N
            Case 100100 To 100199
                '汎用
                IsYuuatuFan = 1
            Case 100200 To 100299
                '汎用
                IsYuuatuFan = 1
            Case 100300 To 100399
                '汎用高機能用
                IsYuuatuFan = 1
            Case 100400 To 100499
                '汎用 VA(一般循環用)
                IsYuuatuFan = 1
        End Select

    End Function

    '-----------------------------------
    '機器番号から産業用汎用扇か
    '-----------------------------------
    Function IsYuuatuSangyou(ByVal intKikiFlg_N As Integer) As Short
        ' Returns a code from 0 to 3 rather than a flag. 100300–100499 give 1; the 90000 bands and
        ' 100100–100299 give 2 (with an exception inside 90100–90199); 190000–190199 give 3.
        ' 190200–190499 and any unmatched code give 0.
        IsYuuatuSangyou = False

        Select Case intKikiFlg_N
            Case 100300 To 100399
                'VA高機能用は圧損表は産業用
                IsYuuatuSangyou = 1
            Case 100400 To 100499
                'VA(一般循環用)圧損表は産業用
                IsYuuatuSangyou = 1
            Case 90000 To 90099
                '一般送風機
                IsYuuatuSangyou = 2
            Case 90100 To 90199
                '一般送風機_DIY
                IsYuuatuSangyou = 2
                ' Inside 90100–90199, the offset from 90100 picks the value. Offsets 0, 1, 2 and 4
                ' give 0 and the rest give 2, so 90103 returns 2, 90104 returns 0 and 90150
                ' returns 2. The 2 assigned just above is always replaced by this inner Select.
                Select Case intKikiFlg_N - 90100
                    Case 0 To 2, 4
                        '一般送風機_DIY
                        IsYuuatuSangyou = 0
                    Case Else
                        IsYuuatuSangyou = 2
                End Select
            Case 90200 To 90299
                '一般送風機
                IsYuuatuSangyou = 2
            Case 100100 To 100199
                '汎用
                IsYuuatuSangyou = 2
            Case 100200 To 100299
                '汎用
                IsYuuatuSangyou = 2
            Case 190000 To 190099
                'ルーフ(S)　57DIYW他
                IsYuuatuSangyou = 3
            Case 190100 To 190199
                'ルーフ(S)Case
                IsYuuatuSangyou = 3
            Case 190200 To 190299
                'ルーフ(A)S
                IsYuuatuSangyou = 0
            Case 190300 To 190399
                'ルーフ(A)S Case金色
                IsYuuatuSangyou = 0
            Case 190400 To 190499
                'ルーフ(A)S
                IsYuuatuSangyou = 0
        End Select

    End Function

    '-----------------------------------
    '機器番号から住宅用中間部品か
    '-----------------------------------
    Function IsTyuukan(ByVal intKikiFlg_N As Integer) As Short
        ' Accepts 110101–110199 (110100 itself gives 0) and 110500–110599. IsDuctFan matches these
        ' plus 110201–110499.
        IsTyuukan = False
        Select Case intKikiFlg_N
            Case 110101 To 110199
                'ダクトファンD
                IsTyuukan = 1
            Case 110500 To 110599
                '排気ダンパー付
                IsTyuukan = 1
            Case Else
        End Select
    End Function

    '-----------------------------------
    '機器番号からバランスチャンバーBJか
    '-----------------------------------
    Function IsTyuukan_BJ(ByVal intKikiFlg_N As Integer) As Short
        ' The single code 110104, which also lies inside IsTyuukan's 110101–110199 band.
        IsTyuukan_BJ = False
        Select Case intKikiFlg_N
            Case 110104
                'BJ
                IsTyuukan_BJ = 1
            Case Else
        End Select
    End Function

    '-----------------------------------
    '機器番号からシステムパネルファンか
    '-----------------------------------
    Function IsSizen_All(ByVal intKikiFlg_N As Integer) As Short
        ' Matches the 120100–120599 and 125100–125599 bands plus 130200–130299. IsSizen_Ten,
        ' IsSizen_Kamati and IsSizen_YHood each pick a subset of these.
        IsSizen_All = False

        Select Case intKikiFlg_N
            Case 120100 To 120199
                '自然排気用システムパネルファン8
                IsSizen_All = 1
            Case 120200 To 120299
                '自然排気用システムパネルファン10
                IsSizen_All = 1
            Case 120300 To 120399
                '自然排気用システムパネルファン12
                IsSizen_All = 1
            Case 120400 To 120499
                '自然排気用システムパネルファン15
                IsSizen_All = 1
            Case 120500 To 120599
                '自然排気用システムパネルファン_フードタイプ
                IsSizen_All = 1
            Case 130200 To 130299
                '換気調理用
                IsSizen_All = 1
            Case 125100 To 125199
                '自然
                IsSizen_All = 1
            Case 125200 To 125299
                '自然
                IsSizen_All = 1
            Case 125300 To 125399
                '自然
                IsSizen_All = 1
            Case 125400 To 125499
                '自然
                IsSizen_All = 1
            Case 125500 To 125599
                '自然
                IsSizen_All = 1
            Case Else
        End Select
    End Function

    '-----------------------------------
    '機器番号から自然給排気口Fか
    '-----------------------------------
    Function IsSizen_Ten(ByVal intKikiFlg_N As Integer) As Short
        ' The subsets choose bands by hundreds digit across the 120000 and 125000 families: 200s
        ' here, 400s in IsSizen_Kamati and 500s in IsSizen_YHood. For example, 125250 returns 1
        ' here. This set also includes 130200–130299.
        IsSizen_Ten = False

        Select Case intKikiFlg_N
            Case 120200 To 120299
                '自然排気用システムパネルファン10
                IsSizen_Ten = 1
            Case 130200 To 130299
                '換気調理用
                IsSizen_Ten = 1
            Case 125200 To 125299
                '自然
                IsSizen_Ten = 1
        End Select
    End Function

    '-----------------------------------
    '機器番号から自然給排気口Aか
    '-----------------------------------
    Function IsSizen_Kamati(ByVal intKikiFlg_N As Integer) As Short
        ' The 400s bands, 120400–120499 and 125400–125499, give 1.
        IsSizen_Kamati = False

        Select Case intKikiFlg_N
            Case 120400 To 120499
                '自然排気用システムパネルファン15
                IsSizen_Kamati = 1
            Case 125400 To 125499
                '自然
                IsSizen_Kamati = 1
        End Select
    End Function

    '-----------------------------------
    '機器番号から自然給排気口Aか
    '-----------------------------------
    Function IsSizen_YHood(ByVal intKikiFlg_N As Integer) As Short
        ' The 500s bands, 120500–120599 and 125500–125599, give 1. getSizenYhood_Hon relies on
        ' this to classify a looked-up part number.
        IsSizen_YHood = False

        Select Case intKikiFlg_N
            Case 120500 To 120599
                '自然排気用システムパネルファンフードタイプ
                IsSizen_YHood = 1
            Case 125500 To 125599
                '自然
                IsSizen_YHood = 1
        End Select
    End Function

    '-----------------------------------
    '機器番号から集中換気かIsSizen_EA
    '-----------------------------------
    Function IsSizen_EA(ByVal intKikiFlg_N As Integer) As Short
        ' The five 125000 bands plus the roof band 190300–190399 give 1, so a code such as 190350
        ' counts here as well as in IsRoofUnit.
        IsSizen_EA = False

        Select Case intKikiFlg_N
            Case 125100 To 125199
                '集中換気用ファン(EA-8)
                IsSizen_EA = 1
            Case 125200 To 125299
                '集中換気用ファン(EA-10)
                IsSizen_EA = 1
            Case 125300 To 125399
                '集中換気用ファン(EA-12)
                IsSizen_EA = 1
            Case 125400 To 125499
                '集中換気用ファン(EA-15)
                IsSizen_EA = 1
            Case 125500 To 125599
                '集中換気用ファン(EA-20)
                IsSizen_EA = 1
            Case 190300 To 190399
                'ルーフ(A)Case
                IsSizen_EA = 1
            Case Else
        End Select
    End Function

    '-----------------------------------
    '機器番号からグリル1.2か
    '-----------------------------------
    Function IsGril_12(ByVal intKikiFlg_N As Integer) As Short
        ' The same single band, 130200–130299, that IsSizen_Ten and IsSizen_All include. IsKabeFan
        ' uses it for band 13.
        IsGril_12 = False

        Select Case intKikiFlg_N
            Case 130200 To 130299
                '換気調理用
                IsGril_12 = 1
            Case Else
        End Select
    End Function

    '-----------------------------------
    '機器番号から換気排風機Fか
    '-----------------------------------
    Function IsQhi_Hood(ByVal intKikiFlg_N As Integer) As Short
        ' Only 140100–140199 gives 1. GetInOut has no arm for this band and returns 0 for it.
        IsQhi_Hood = False

        Select Case intKikiFlg_N
            Case 140100 To 140199
                '換気排風機フード
                IsQhi_Hood = 1
            Case Else
        End Select
    End Function

    '-----------------------------------
    '機器番号からその他Wか
    '-----------------------------------
    Function IsSonota(ByVal intKikiFlg_N As Integer) As Short
        ' Nine bands between 180000 and 180999, skipping 180700–180799, plus 181200–181399 give 1.
        ' Codes such as 180750 or 181000 give 0.
        IsSonota = False

        Select Case intKikiFlg_N
            Case 180000 To 180099
                '一般
                IsSonota = 1
            Case 180100 To 180199
                '一般
                IsSonota = 1
            Case 180200 To 180299
                '一般
                IsSonota = 1
            Case 180300 To 180399
                '一般
                IsSonota = 1
            Case 180400 To 180499
                '一般
                IsSonota = 1
            Case 180500 To 180599
                '一般
                IsSonota = 1
            Case 180600 To 180699
                '一般
                IsSonota = 1
            Case 180800 To 180899
                '一般
                IsSonota = 1
            Case 180900 To 180999
                '一般
                IsSonota = 1
            Case 181200 To 181249
                IsSonota = 1
            Case 181250 To 181299
                IsSonota = 1
            Case 181300 To 181399
                IsSonota = 1
        End Select
    End Function

    '-----------------------------------
    '機器番号から部屋完結
    '-----------------------------------
    Function IsHeyaKan(ByVal intKikiFlg_N As Integer) As Short
        ' Only 180100–180199, one of IsSonota's bands, gives 1.
        IsHeyaKan = False

        Select Case intKikiFlg_N
            Case 180100 To 180199
                '部屋完結
                IsHeyaKan = 1
            Case Else
        End Select
    End Function

    '-----------------------------------
    '機器番号からSW
    '-----------------------------------
    Function IsSW(ByVal intKikiFlg_N As Integer) As Short
        ' Returns 0, 1 or 2. 210200–210299 give 2, and the rest of 210000–219999 gives 1, except
        ' 210100–210199, which matches no arm and gives 0.
        IsSW = False

        Select Case intKikiFlg_N
            Case 210000 To 210099
                'スイッチ
                IsSW = 1
            Case 210200 To 210299
                'スイッチ 作図無し
                IsSW = 2
            Case 210300 To 219999
                'スイッチ
                IsSW = 1
        End Select
    End Function

    '-----------------------------------
    '機器番号から業務10
    '-----------------------------------
    Function IsGyoumu10(ByVal intKikiFlg_N As Integer) As Short
        ' Accepts 70300–70399 and 70400–70499. IsGyoumu12 narrows each of these bands to a single
        ' code, 70301 and 70401.
        IsGyoumu10 = False
        Select Case intKikiFlg_N
            Case 70300 To 70399
                '換気口(角型)給気+換気孔選択
                IsGyoumu10 = 1
            Case 70400 To 70499
                '集合住宅一体型換気孔
                IsGyoumu10 = 1
        End Select
    End Function

    '-----------------------------------
    '機器番号から業務12
    '-----------------------------------
    Function IsGyoumu12(ByVal intKikiFlg_N As Integer) As Short
        IsGyoumu12 = False
        Select Case intKikiFlg_N
            Case 70301 '有
                IsGyoumu12 = 1
            Case 70401 '有
                IsGyoumu12 = 1
        End Select
    End Function

    '-----------------------------------
    '機器番号からエアコン
    '-----------------------------------
    Function IsAir(ByVal intKikiFlg_N As Integer) As Short
        ' Only 250000–250099 gives 1. IsAirRAC tests the next band, 250100–250199, and GetInOut
        ' gives 1 to both.
        IsAir = False

        Select Case intKikiFlg_N
            Case 250000 To 250099
                'AIR
                IsAir = 1
            Case Else
        End Select
    End Function

    '-----------------------------------
    '機器番号からエアコン
    '-----------------------------------
    Function IsAirRAC(ByVal intKikiFlg_N As Integer) As Short
        IsAirRAC = False

        Select Case intKikiFlg_N
            Case 250100 To 250199
                'AIR
                IsAirRAC = 1
            Case Else
        End Select
    End Function

    '-----------------------------------
    '機器番号からVAV
    '-----------------------------------
    Function IsVAV(ByVal intKikiFlg_N As Integer) As Short
        ' The single code 150603; neighbours such as 150600 or 150604 give 0.
        IsVAV = False

        Select Case intKikiFlg_N
            Case 150603
                'VAV
                IsVAV = 1
            Case Else
        End Select
    End Function

    '-----------------------------------
    '機器番号からのTY
    '-----------------------------------
    Function IsTY(ByVal intKikiFlg_N As Integer) As Short
        ' Only the 150900–150999 band gives 1.
        IsTY = False

        Select Case intKikiFlg_N
            Case 150900 To 150999
                'VAV
                IsTY = 1
            Case Else
        End Select
    End Function

    '----------------------------------------------------
    ' フードのインアウトを取得
    '----------------------------------------------------
    Public Function GetInOutHood(strHinban As String) As Short
        ' Both values start at -1 so the test after the loop can tell that no tbl_hood row was
        ' read.
        Dim zetaEA As Single
        Dim zetaOA As Single

        zetaEA = -1
        zetaOA = -1
        GetInOutHood = 0


        ' OleDb parameters bind by position, so the single ? takes the one value added below
        ' whatever its name. The list is cleared first so values left on the shared gcmdMst do not
        ' shift that binding.
        gcmdMst.CommandText = "select * from tbl_hood " & _
                              "WHERE Hinban_H=? " & _
                              "Order by duct,Hinban_H"
        gcmdMst.Parameters.Clear()
        ' A Nothing part number is sent as an empty string rather than as a null parameter.
        gcmdMst.Parameters.AddWithValue("@Hinban_H", If(strHinban, ""))
        gdbRDMst = gcmdMst.ExecuteReader()
        ' Cleared again right after execution so the next user of gcmdMst starts with no
        ' parameters.
        gcmdMst.Parameters.Clear()

        ' Only the first row counts; Exit While stops after it. Ordering by duct, then Hinban_H,
        ' decides which row that is when several share the part number.
        While gdbRDMst.Read()

            ' CSngSafty converts the text form of each column, so the comparisons below work on
            ' Single values.
            zetaEA = basCommon.CSngSafty(gdbRDMst.Item("zetaEA").ToString())
            zetaOA = basCommon.CSngSafty(gdbRDMst.Item("zetaOA").ToString())
            Exit While

        End While

        ' The shared reader must be closed before gcmdMst or its connection can run another query.
        gdbRDMst.Close()

        ' With no row, both values stay -1 and the result is 0.
        If zetaEA = -1 And zetaOA = -1 Then
            GetInOutHood = 0
        Else
            ' The mapping is: only zetaEA equal to 999 gives 1, only zetaOA equal to 999 gives 2,
            ' neither equal to 999 gives 3, and both equal to 999 gives 0. For example, zetaEA 999
            ' with zetaOA 1.5 returns 1.
            If zetaEA = 999 And zetaOA <> 999 Then
                GetInOutHood = 1
            ElseIf zetaEA <> 999 And zetaOA = 999 Then
                GetInOutHood = 2
            ElseIf zetaEA <> 999 And zetaOA <> 999 Then
                GetInOutHood = 3
            Else
                GetInOutHood = 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Reads the tblBuzaiD rows for one HontID in BuzaiID order. It returns the trimmed Hinban of
    ''' the first row whose Kigou is E or F, or an empty string when no such row exists. HontID is a
    ''' number concatenated into the SQL text.
    ''' </summary>
    Public Function getSizenYhood(intHontID As Short) As String
        Dim strRet As String = ""
        Dim intBuzaiID As Short = 0

        getSizenYhood = ""
        Dim cmd As New OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader = Nothing
        cmd.Connection = gcnDatabase

        'Ｄ・Ｗ専用部材
        cmd.CommandText = "select * from tblBuzaiD " & _
                          "WHERE HontID=" & intHontID & " " & _
                          "ORDER BY HontID,BuzaiID"
        ' The command is new and runs on gcnDatabase. Its reader is closed before the function
        ' returns, whether or not a row matched.
        rd = cmd.ExecuteReader()
        If rd.HasRows = False Then
        Else
            ' Exit While stops at the first E or F row; rows with any other Kigou are passed over
            ' by the empty Case Else.
            While rd.Read()
                Select Case rd.Item("Kigou").ToString
                    Case "E", "F"
                        strRet = Trim(rd.Item("Hinban").ToString)
                        intBuzaiID = CIntSafty(rd.Item("BuzaiID").ToString)
                        Exit While
                    Case Else
                End Select
            End While
        End If
        rd.Close()
        getSizenYhood = strRet

    End Function

    ''' <summary>
    ''' Runs the same tblBuzaiD lookup as getSizenYhood but takes the first row whose Kigou is D, V
    ''' or v. It returns 1 when that row's Hinban, mapped by GetKikiFlg_N, falls in IsSizen_YHood's
    ''' bands (120500–120599 or 125500–125599), and 0 otherwise.
    ''' </summary>
    Public Function getSizenYhood_Hon(intHontID As Short) As Short
        Dim strRet As String = ""
        Dim intBuzaiID As Short = 0
        Dim intRet As Short = 0
        Dim cmd As New OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader = Nothing
        cmd.Connection = gcnDatabase

        'Ｄ・Ｗ専用部材
        cmd.CommandText = "select * from tblBuzaiD " & _
                          "WHERE HontID=" & intHontID & " " & _
                          "ORDER BY HontID,BuzaiID"
        rd = cmd.ExecuteReader()
        If rd.HasRows = False Then
        Else
            While rd.Read()
                Select Case rd.Item("Kigou").ToString
                    Case "D", "V", "v"
                    Case Else
                        ' GoTo Next1 jumps to the end of the loop body, so the row is skipped and
                        ' reading continues with the next one. Only a D, V or v row reaches the
                        ' Exit While below.
                        GoTo Next1
                End Select
                strRet = Trim(rd.Item("Hinban").ToString)
                intBuzaiID = CIntSafty(rd.Item("BuzaiID").ToString)
                Exit While
Next1:
            End While
        End If
        rd.Close()

        ' strRet stays empty when no D, V or v row exists, and that empty value is what
        ' GetKikiFlg_N receives.
        If IsSizen_YHood(GetKikiFlg_N(strRet)) = 1 Then
            intRet = 1
        Else
            intRet = 0
        End If
        getSizenYhood_Hon = intRet

    End Function

    ''' <summary>
    ''' Returns 1 for 140300–140399 and for codes 144302 and 144303. Codes 144300 and 144301 get an
    ''' explicit 0, as does any other code.
    ''' </summary>
    Public Function Is_YHood(ByVal intKikiFlg_N As Integer) As Short
        Is_YHood = 0
        Select Case intKikiFlg_N
            Case 140300 To 140399
                Is_YHood = 1
            Case 144300, 144301
                '■カウンター付排煙口 ルーマ 左 右 
                Is_YHood = 0
            Case 144302, 144303
                '■カウンター付排煙口 ルーマ 左 右 
                Is_YHood = 1
            Case Else
        End Select

    End Function

    ''' <summary>
    ''' Returns a group number for the bands from 151100 to 151999: 151800s give 10, 151900s give
    ''' 11, 151300s give 20 and 151500s give 21. 151400s give 30, 151600–151799 give 31, 151100s
    ''' give 40 and 151200s give 41. Anything else stays 0.
    ''' </summary>
    Public Function Is_KukeiBuzai(ByVal intKikiFlg_N As Integer) As Short
        Is_KukeiBuzai = 0
        Select Case intKikiFlg_N
            Case 151800 To 151899
                '一体型専用ファン
                Is_KukeiBuzai = 10
            Case 151900 To 151999
                '一体型専用ファン
                Is_KukeiBuzai = 11
            Case 151300 To 151399
                '一体型専用給気チャンバー
                Is_KukeiBuzai = 20
            Case 151400 To 151499
                '一体型専用連結給排気チャンバー
                Is_KukeiBuzai = 30
            Case 151500 To 151599
                '一体型専用　DIY機種連結フランジ
                Is_KukeiBuzai = 21
            Case 151600 To 151699
                '一体型専用中継四角止板
                Is_KukeiBuzai = 31
            Case 151700 To 151799
                '一体型専用中継四角止板
                Is_KukeiBuzai = 31
            Case 151100 To 151199
                '一体型専用排気チャンバー
                Is_KukeiBuzai = 40
            Case 151200 To 151299
                '一体型専用排気チャンバー　排気落し
                Is_KukeiBuzai = 41
        End Select

    End Function

    ''' <summary>
    ''' Matches IsTyuukan's bands plus 110201–110499. Codes 110100 and 110200 give 0.
    ''' </summary>
    Public Function IsDuctFan(ByVal intKikiFlg_N As Integer) As Short
        IsDuctFan = False

        Select Case intKikiFlg_N
            Case 110101 To 110199
                'ダクトファンD
                IsDuctFan = 1
            Case 110500 To 110599
                '排気ダンパー付
                IsDuctFan = 1
            Case 110201
                'ダクトディフィーザ
                IsDuctFan = 1
            Case 110202 To 110299
                'ダクトディフィーザ
                IsDuctFan = 1
            Case 110300 To 110399
                'ダクトディフィーザ
                IsDuctFan = 1
            Case 110400 To 110499
                'ダクトディフィーザ
                IsDuctFan = 1
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' Returns the Rotation of the tblHinbanD row for a BuzaiID, but only when strHinban, mapped by
    ''' GetKikiFlg_N, is a code IsDuctFan accepts. The part number decides eligibility, while
    ''' BuzaiID alone selects the row.
    ''' </summary>
    Public Function getDuctFanRotation(ByVal strHinban As String, ByVal intBuzaiID As Short) As Short
        Dim rotationStr As String = ""
        Dim intRet As Short = 0

        ' Exit Function here leaves the result unassigned, which VB returns as 0. This cannot be
        ' told apart from a stored rotation of 0 or a missing row.
        If IsDuctFan(GetKikiFlg_N(strHinban)) = 0 Then Exit Function

        Dim cmd As New OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader = Nothing
        cmd.Connection = gcnDatabase

        cmd.CommandText = "select * from tblHinbanD " & _
                          "WHERE BuzaiID=" & intBuzaiID & " " & _
                          "ORDER BY HontID,BuzaiID"
        rd = cmd.ExecuteReader()
        If rd.HasRows = False Then
        Else
            ' Only the first row in HontID, BuzaiID order is read. CIntSafty converts its Rotation
            ' text into the Short result.
            While rd.Read()

                rotationStr = rd.Item("Rotation").ToString
                intRet = basCommon.CIntSafty(rotationStr)

                Exit While
            End While
        End If
        rd.Close()
        getDuctFanRotation = intRet
    End Function

    ''' <summary>
    ''' All five roof bands, 190000–190499, give 1.
    ''' </summary>
    Public Function IsRoofUnit(ByVal intKikiFlg_N As Integer) As Short
        IsRoofUnit = False

        Select Case intKikiFlg_N
            Case 190000 To 190099
                'ルーフ(S)　57DIYW他
                IsRoofUnit = 1
            Case 190100 To 190199
                'ルーフ(S)Case
                IsRoofUnit = 1
            Case 190200 To 190299
                'ルーフ(A)
                IsRoofUnit = 1
            Case 190300 To 190399
                'ルーフ(A)Case
                IsRoofUnit = 1
            Case 190400 To 190499
                'ルーフ(A)
                IsRoofUnit = 1
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' Only 190200–190399 give 1. The other roof bands are listed with False, which stores 0 just
    ''' as an unmatched code does.
    ''' </summary>
    Public Function IsRoofUnitSizen(ByVal intKikiFlg_N As Integer) As Short
        IsRoofUnitSizen = False

        Select Case intKikiFlg_N
            Case 190000 To 190099
                'ルーフ(S)　57DIYW他
                IsRoofUnitSizen = False
            Case 190100 To 190199
                'ルーフ(S)Case
                IsRoofUnitSizen = False
            Case 190200 To 190299
                'ルーフ(A)G
                IsRoofUnitSizen = 1
            Case 190300 To 190399
                'ルーフ(A)CaseG
                IsRoofUnitSizen = 1
            Case 190400 To 190499
                'ルーフ(A)
                IsRoofUnitSizen = False
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' Only 70500 and 70501 give 1. The 70300 and 70400 bands are named with False, which stores 0
    ''' like any other code.
    ''' </summary>
    Public Function IsGyoumuYuka(ByVal intKikiFlg_N As Integer) As Short
        '床レスケース
        IsGyoumuYuka = False

        Select Case intKikiFlg_N
            Case 70300 To 70399
                '換気口(角型)給気+換気孔選択
                IsGyoumuYuka = False
            Case 70400 To 70499
                '集合住宅一体型換気孔
                IsGyoumuYuka = False
            Case 70500 To 70501
                '集合住宅一体型換気孔
                IsGyoumuYuka = 1
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' The three arms together cover 144300–144399, so every code in that band gives 1, and Case
    ''' Else sets 0 for all others.
    ''' </summary>
    Public Function IsHoodNon(ByVal intKikiFlg_N As Integer) As Short
        IsHoodNon = False
        Select Case intKikiFlg_N
            Case 144300, 144301
                IsHoodNon = 1
            Case 144302, 144303
                IsHoodNon = 1
            Case 144304 To 144399
                IsHoodNon = 1
            Case Else
                IsHoodNon = False
        End Select
    End Function

    ''' <summary>
    ''' No default is set before the Select, but an unassigned Short result is 0. Unmatched codes
    ''' and the False arms therefore both yield 0, and only 181200–181399 give 1.
    ''' </summary>
    Public Function IsZiaTen(ByVal intKikiFlg_N As Integer) As Short
        '人感センサー付自在給気パネル
        Select Case intKikiFlg_N
            Case 180000 To 180099
                '一般
                IsZiaTen = False
            Case 180100 To 180199
                '一般
                IsZiaTen = False
            Case 180200 To 180299
                '一般
                IsZiaTen = False
            Case 180300 To 180399
                '一般
                IsZiaTen = False
            Case 180400 To 180499
                '一般
                IsZiaTen = False
            Case 180500 To 180599
                '一般
                IsZiaTen = False
            Case 180600 To 180699
                '一般
                IsZiaTen = False
            Case 180800 To 180899
                '一般
                IsZiaTen = False
            Case 180900 To 180999
                '一般
                IsZiaTen = False
            Case 181200 To 181249
                IsZiaTen = 1
            Case 181250 To 181299
                IsZiaTen = 1
            Case 181300 To 181399
                IsZiaTen = 1
        End Select
    End Function

   
    ''' <summary>
    ''' Only the middle sub-band, 181250–181299, gives 1. The 181200–181249 and 181300–181399
    ''' sub-bands, which IsZiaTen accepts, give 0 here.
    ''' </summary>
    Public Function IsZiaTenCasse(ByVal intKikiFlg_N As Integer) As Short
        '人感センサー付自在給気パネル
        Select Case intKikiFlg_N
            Case 181250 To 181299
                IsZiaTenCasse = 1
        End Select
    End Function
    ''' <summary>
    ''' Besides its result, this sets the module-level gintKisyuNo. A caller must read gintKisyuNo
    ''' after this call and before another IsPAC or IsPAC_Set call overwrites it.
    ''' </summary>
    Public Function IsPAC(ByVal intKikiFlg_N As Integer) As Short
        ' Reset to 1 first, so a code in no arm leaves gintKisyuNo at 1 instead of a value from an
        ' earlier call. The result then defaults to 0. For example, 275000 returns 1 with 41;
        ' 405000 returns 0 with 41; 290050 matches no arm and returns 0 with 1.
        gintKisyuNo = 1
        Select Case intKikiFlg_N
            Case 260000 To 269999
                IsPAC = 1
                gintKisyuNo = 41

            Case 270000 To 279999
                IsPAC = 1
                gintKisyuNo = 41
            Case 280000 To 289999
                IsPAC = 1
                gintKisyuNo = 41
            Case 290100 To 299999
                IsPAC = 1
                gintKisyuNo = 51
            Case 300000 To 309999
                IsPAC = 1
                gintKisyuNo = 51
            Case 310000 To 319999
                IsPAC = 1
                gintKisyuNo = 51
            Case 320000 To 329999
                IsPAC = 1
                gintKisyuNo = 51
            Case 330000 To 339999
                IsPAC = 1
                gintKisyuNo = 51
            Case 400000 To 409999
                IsPAC = 0
                gintKisyuNo = 41
            Case 410000 To 419999
                IsPAC = 0
                gintKisyuNo = 51
        End Select
    End Function
    ''' <summary>
    ''' Sets gintKisyuNo just as IsPAC does for matching codes, except that 290000–290099 also set
    ''' 51 here. The result is 1 only for 280000–299999; all other codes give 0.
    ''' </summary>
    Public Function IsPAC_Set(ByVal intKikiFlg_N As Integer) As Short
        gintKisyuNo = 1
        Select Case intKikiFlg_N
            Case 260000 To 269999
                IsPAC_Set = 0
                gintKisyuNo = 41
            Case 270000 To 279999
                IsPAC_Set = 0
                gintKisyuNo = 41
            Case 280000 To 289999
                IsPAC_Set = 1
                gintKisyuNo = 41
            Case 290000 To 299999
                IsPAC_Set = 1
                gintKisyuNo = 51
            Case 300000 To 309999
                IsPAC_Set = 0
                gintKisyuNo = 51
            Case 310000 To 319999
                IsPAC_Set = 0
                gintKisyuNo = 51
            Case 320000 To 329999
                IsPAC_Set = 0
                gintKisyuNo = 51
            Case 330000 To 339999
                IsPAC_Set = 0
                gintKisyuNo = 51
            Case 400000 To 409999
                IsPAC_Set = 0
                gintKisyuNo = 41
            Case 410000 To 419999
                IsPAC_Set = 0
                gintKisyuNo = 51
        End Select
    End Function

    ''' <summary>
    ''' 400000–419999 give 1 and everything else gives 0. These are the bands IsPAC and IsPAC_Set
    ''' return 0 for while still setting gintKisyuNo to 41 or 51.
    ''' </summary>
    Public Function IsPAC_Buzai(ByVal intKikiFlg_N As Integer) As Short
        Select Case intKikiFlg_N
            Case 400000 To 409999
                IsPAC_Buzai = 1
            Case 410000 To 419999
                IsPAC_Buzai = 1
            Case Else
                IsPAC_Buzai = False
        End Select
    End Function
    ''' <summary>
    ''' Reads the HoodCtrl column of the first tblHinDisplayList_ND row for the current plan group
    ''' and code. It returns 1 when no row is found.
    ''' </summary>
    Public Function IsHoodCtrl(ByVal intKikiFlg_N As Integer) As Short
        ' Debug.Print writes only in debug builds; this line and the matching one at the end
        ' bracket the query with timestamps.
        System.Diagnostics.Debug.Print("Before IsHoodCtrl=" + Now.ToLongDateString + ":" + Now.ToLongTimeString)
        IsHoodCtrl = 1
        ' PlanGroupNo 1 reads through gcnMstHinAutoPESDatabase and any other value reads through
        ' gcnMstHinAutoSPDatabase. The GroupNo filter below uses the same number.
        If L_W.PlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If

        ' The mesc<>1 filter is added when intEcoMode is 0, or otherwise when intCustomer is 1 and
        ' PlanGroupNo is 1. In every other case, rows with mesc 1 are included.
        If gIni.intEcoMode = 0 Then
            ' GroupNo is concatenated as a number, while KikiFlg_N is wrapped in quotes and so
            ' compared as text.
            gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND " & _
                              "WHERE GroupNo=" & L_W.PlanGroupNo &
                              " AND KikiFlg_N='" & intKikiFlg_N &
                              "' AND mesc<>1 " &
                              "Order by Node,RecNo"
        Else
            '常にリニューアル以外ではこれ追加 2013/2/6
            If gIni.intCustomer = 1 And L_W.PlanGroupNo = 1 Then
                gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND " & _
                              "WHERE GroupNo=" & L_W.PlanGroupNo &
                              " AND KikiFlg_N='" & intKikiFlg_N &
                              "' AND mesc<>1 " &
                              "Order by Node,RecNo"
            Else
                gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND " & _
                              "WHERE GroupNo=" & L_W.PlanGroupNo &
                              " AND KikiFlg_N='" & intKikiFlg_N &
                              "' " &
                              "Order by Node,RecNo"
            End If
        End If

        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader()
        ' Only the first row in Node, RecNo order is used; Exit While ends the loop after it.
        While gdbRDMstHinAuto.Read()


            ' CShort throws on empty or non-numeric text, so a row with a blank HoodCtrl raises an
            ' exception rather than falling back to 1.
            IsHoodCtrl = CShort(gdbRDMstHinAuto.Item("HoodCtrl").ToString())
            Exit While
        End While
        ' The shared reader must be closed so that gcmdMstHinAuto can execute again.
        gdbRDMstHinAuto.Close()

        System.Diagnostics.Debug.Print("After IsHoodCtrl=" + Now.ToLongDateString + ":" + Now.ToLongTimeString)
    End Function

    ''' <summary>
    ''' Returns the ten-thousands band of a code when that band counts here, or 0 otherwise. Bands
    ''' 3, 4, 9, 10 and 12 are kept as they are. Bands 13, 6 and 2 count only when IsGril_12,
    ''' IsKityou_Kabe or IsBath_Kabe accept the code, and band 13 then becomes 12. A final
    ''' IsSizen_Ten check forces 0.
    ''' </summary>
    Public Function IsKabeFan(ByVal intKikiFlg_N As Integer) As Short
        Dim intRet As Integer = 0
        Dim intTmp As Integer

        ' Int floors the floating-point quotient, so 60150 / 10000 = 6.015 gives 6 and 125250 /
        ' 10000 = 12.525 gives 12.
        intTmp = Int(intKikiFlg_N / 10000)
        intRet = intTmp
        Select Case intRet
            ' Empty arms leave intRet equal to the band number, so 30400 gives 3 and 100250 gives
            ' 10.
            Case 3
            Case 4
            Case 12
            Case 13
                ' Band 13 yields 12, not 13, when IsGril_12 accepts the code; otherwise it yields
                ' 0.
                If IsGril_12(intKikiFlg_N) = 1 Then
                    intRet = 12
                Else
                    intRet = 0
                End If
            Case 9, 10
            Case 6
                ' Band 6 keeps its number only for 60100–60199 and 60300–60399; 60250 becomes 0.
                If IsKityou_Kabe(intKikiFlg_N) = 1 Then
                    intRet = 6
                Else
                    intRet = 0
                End If
            Case 2
                If IsBath_Kabe(intKikiFlg_N) = 1 Then
                    intRet = 2
                Else
                    intRet = 0
                End If
            ' Band 18 and every unlisted band, such as 1, 5, 7, 8 or 11, give 0.
            Case 18
                intRet = 0
            Case Else
                intRet = 0
        End Select

        ' This runs after the band check and overrides it. 120250 gives band 12, which the Select
        ' keeps, and IsSizen_Ten then turns it into 0, while 120150 stays 12.
        If IsSizen_Ten(intKikiFlg_N) = 1 Then
            intRet = 0
        End If

        ' intRet is an Integer narrowed to the Short result. Its possible values, 0, 2, 3, 4, 6,
        ' 9, 10 and 12, all fit.
        IsKabeFan = intRet

    End Function

End Module
