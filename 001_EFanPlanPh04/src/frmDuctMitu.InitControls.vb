Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal
Imports C1.Win.C1FlexGrid

Partial Friend Class frmDuctMitu
    Inherits System.Windows.Forms.Form


    '------------------------------------------------------------------------------------
    '   処理順は　InitiailizeControl("初期化")→全消し⇒Fan番号読込⇒部品データ読込⇒編集
    '------------------------------------------------------------------------------------
    Public Sub InitiailizeControl()
        ' Fills the control arrays from the individually named designer controls, then lays out
        ' flexNeedLen, flexDuctList and flexConnWork. This is the first step in the order noted
        ' above. The wait cursor stays on for the whole method.
        Me.Cursor = Cursors.WaitCursor

        ' Only KeyPreview is set in this block. It is set before the master database is opened, so
        ' it is already on if a later step stops the method.
        With Me
            ' With KeyPreview on, the form's key events fire before those of the focused control.
            ' Form-level key handling therefore sees keys typed into any control.
            .KeyPreview = True
        End With

        ' The master database is opened before any array or grid is set up here.
        basCommon.OpenMstDB()

        ' Each array slot refers to the designer control whose name ends in the same index, so
        ' code can reach the controls by number. Each array must already have room for the indexes
        ' assigned to it.
        cmdCopy(0) = cmdCopy_0
        ' Only slots 0 and 1 of cmdCopy are filled here, and any higher slot the array may have is
        ' left as this method found it.
        cmdCopy(1) = cmdCopy_1

        ' Each lstN group has eight entries, 0 to 7. That is the same count as the diameter
        ' columns in each half of flexNeedLen. The group numbers 0 to 50 match the N0 to N50 codes
        ' used as row keys in flexNeedLen. Swapping two assignments would send an indexed access
        ' to the wrong control without any error.
        lstN0(0) = lstN0_0
        ' Group 0 shares its number with code N0, which is set on flexNeedLen row 7, the first N
        ' row in that grid.
        lstN0(1) = lstN0_1
        lstN0(2) = lstN0_2
        lstN0(3) = lstN0_3
        lstN0(4) = lstN0_4
        lstN0(5) = lstN0_5
        lstN0(6) = lstN0_6
        ' Slot 7 is the highest index assigned in every group of every array filled in this
        ' method. If an array has fewer slots, the assignment throws IndexOutOfRangeException, and
        ' the method stops with the wait cursor still on and no grid laid out.
        lstN0(7) = lstN0_7

        ' Group 1 shares its number with code N1, set on flexNeedLen row 8, directly below N0.
        lstN1(0) = lstN1_0
        lstN1(1) = lstN1_1
        lstN1(2) = lstN1_2
        lstN1(3) = lstN1_3
        lstN1(4) = lstN1_4
        lstN1(5) = lstN1_5
        lstN1(6) = lstN1_6
        lstN1(7) = lstN1_7

        ' Group 2 goes with code N2 on row 9, the last of the three N rows (7 to 9) placed among
        ' the early mixed codes.
        lstN2(0) = lstN2_0
        lstN2(1) = lstN2_1
        lstN2(2) = lstN2_2
        lstN2(3) = lstN2_3
        lstN2(4) = lstN2_4
        lstN2(5) = lstN2_5
        lstN2(6) = lstN2_6
        lstN2(7) = lstN2_7

        ' Group 3's code N3 is not next to N2 in flexNeedLen. It sits on row 16, after the H, S,
        ' D3 and D4 rows.
        lstN3(0) = lstN3_0
        lstN3(1) = lstN3_1
        lstN3(2) = lstN3_2
        lstN3(3) = lstN3_3
        lstN3(4) = lstN3_4
        lstN3(5) = lstN3_5
        lstN3(6) = lstN3_6
        lstN3(7) = lstN3_7

        ' Group 4 goes with code N4 on row 17, directly below N3.
        lstN4(0) = lstN4_0
        lstN4(1) = lstN4_1
        lstN4(2) = lstN4_2
        lstN4(3) = lstN4_3
        lstN4(4) = lstN4_4
        lstN4(5) = lstN4_5
        lstN4(6) = lstN4_6
        lstN4(7) = lstN4_7

        ' From group 5 to group 15, the code with the same number lies on flexNeedLen row 38 + n,
        ' so N5 is on row 43.
        lstN5(0) = lstN5_0
        lstN5(1) = lstN5_1
        lstN5(2) = lstN5_2
        lstN5(3) = lstN5_3
        lstN5(4) = lstN5_4
        lstN5(5) = lstN5_5
        lstN5(6) = lstN5_6
        lstN5(7) = lstN5_7

        ' Group 6 goes with code N6 on row 44 (38 + 6).
        lstN6(0) = lstN6_0
        lstN6(1) = lstN6_1
        lstN6(2) = lstN6_2
        lstN6(3) = lstN6_3
        lstN6(4) = lstN6_4
        lstN6(5) = lstN6_5
        lstN6(6) = lstN6_6
        lstN6(7) = lstN6_7

        ' Group 7 goes with code N7 on row 45 (38 + 7).
        lstN7(0) = lstN7_0
        lstN7(1) = lstN7_1
        lstN7(2) = lstN7_2
        lstN7(3) = lstN7_3
        lstN7(4) = lstN7_4
        lstN7(5) = lstN7_5
        lstN7(6) = lstN7_6
        lstN7(7) = lstN7_7

        ' Group 8 goes with code N8 on row 46 (38 + 8).
        lstN8(0) = lstN8_0
        lstN8(1) = lstN8_1
        lstN8(2) = lstN8_2
        lstN8(3) = lstN8_3
        lstN8(4) = lstN8_4
        lstN8(5) = lstN8_5
        lstN8(6) = lstN8_6
        lstN8(7) = lstN8_7

        ' Group 9 goes with code N9 on row 47 (38 + 9).
        lstN9(0) = lstN9_0
        lstN9(1) = lstN9_1
        lstN9(2) = lstN9_2
        lstN9(3) = lstN9_3
        lstN9(4) = lstN9_4
        lstN9(5) = lstN9_5
        lstN9(6) = lstN9_6
        lstN9(7) = lstN9_7

        ' Group 10 goes with code N10 on row 48 (38 + 10). The numbering does not change at two
        ' digits.
        lstN10(0) = lstN10_0
        lstN10(1) = lstN10_1
        lstN10(2) = lstN10_2
        lstN10(3) = lstN10_3
        lstN10(4) = lstN10_4
        lstN10(5) = lstN10_5
        lstN10(6) = lstN10_6
        lstN10(7) = lstN10_7


        ' Group 11 goes with code N11 on row 49 (38 + 11).
        lstN11(0) = lstN11_0
        lstN11(1) = lstN11_1
        lstN11(2) = lstN11_2
        lstN11(3) = lstN11_3
        lstN11(4) = lstN11_4
        lstN11(5) = lstN11_5
        lstN11(6) = lstN11_6
        lstN11(7) = lstN11_7

        ' Group 12 goes with code N12 on row 50 (38 + 12).
        lstN12(0) = lstN12_0
        lstN12(1) = lstN12_1
        lstN12(2) = lstN12_2
        lstN12(3) = lstN12_3
        lstN12(4) = lstN12_4
        lstN12(5) = lstN12_5
        lstN12(6) = lstN12_6
        lstN12(7) = lstN12_7

        ' Group 13 goes with code N13 on row 51 (38 + 13).
        lstN13(0) = lstN13_0
        lstN13(1) = lstN13_1
        lstN13(2) = lstN13_2
        lstN13(3) = lstN13_3
        lstN13(4) = lstN13_4
        lstN13(5) = lstN13_5
        lstN13(6) = lstN13_6
        lstN13(7) = lstN13_7

        ' Group 14 goes with code N14 on row 52 (38 + 14).
        lstN14(0) = lstN14_0
        lstN14(1) = lstN14_1
        lstN14(2) = lstN14_2
        lstN14(3) = lstN14_3
        lstN14(4) = lstN14_4
        lstN14(5) = lstN14_5
        lstN14(6) = lstN14_6
        lstN14(7) = lstN14_7

        ' Group 15 is the last one whose code falls in the 38 + n block. N15 is on row 53, and row
        ' 54 already starts the S codes.
        lstN15(0) = lstN15_0
        lstN15(1) = lstN15_1
        lstN15(2) = lstN15_2
        lstN15(3) = lstN15_3
        lstN15(4) = lstN15_4
        lstN15(5) = lstN15_5
        lstN15(6) = lstN15_6
        lstN15(7) = lstN15_7

        ' From group 16 to group 30, the matching code lies in the second N block at row 67 + n,
        ' so N16 is on row 83.
        lstN16(0) = lstN16_0
        lstN16(1) = lstN16_1
        lstN16(2) = lstN16_2
        lstN16(3) = lstN16_3
        lstN16(4) = lstN16_4
        lstN16(5) = lstN16_5
        lstN16(6) = lstN16_6
        lstN16(7) = lstN16_7

        ' Group 17 goes with code N17 on row 84 (67 + 17).
        lstN17(0) = lstN17_0
        lstN17(1) = lstN17_1
        lstN17(2) = lstN17_2
        lstN17(3) = lstN17_3
        lstN17(4) = lstN17_4
        lstN17(5) = lstN17_5
        lstN17(6) = lstN17_6
        lstN17(7) = lstN17_7

        ' Group 18 goes with code N18 on row 85 (67 + 18).
        lstN18(0) = lstN18_0
        lstN18(1) = lstN18_1
        lstN18(2) = lstN18_2
        lstN18(3) = lstN18_3
        lstN18(4) = lstN18_4
        lstN18(5) = lstN18_5
        lstN18(6) = lstN18_6
        lstN18(7) = lstN18_7

        ' Group 19 goes with code N19 on row 86 (67 + 19).
        lstN19(0) = lstN19_0
        lstN19(1) = lstN19_1
        lstN19(2) = lstN19_2
        lstN19(3) = lstN19_3
        lstN19(4) = lstN19_4
        lstN19(5) = lstN19_5
        lstN19(6) = lstN19_6
        lstN19(7) = lstN19_7

        ' Group 20 goes with code N20 on row 87 (67 + 20).
        lstN20(0) = lstN20_0
        lstN20(1) = lstN20_1
        lstN20(2) = lstN20_2
        lstN20(3) = lstN20_3
        lstN20(4) = lstN20_4
        lstN20(5) = lstN20_5
        lstN20(6) = lstN20_6
        lstN20(7) = lstN20_7

        ' Group 21 goes with code N21 on row 88 (67 + 21).
        lstN21(0) = lstN21_0
        lstN21(1) = lstN21_1
        lstN21(2) = lstN21_2
        lstN21(3) = lstN21_3
        lstN21(4) = lstN21_4
        lstN21(5) = lstN21_5
        lstN21(6) = lstN21_6
        lstN21(7) = lstN21_7

        ' Group 22 goes with code N22 on row 89 (67 + 22).
        lstN22(0) = lstN22_0
        lstN22(1) = lstN22_1
        lstN22(2) = lstN22_2
        lstN22(3) = lstN22_3
        lstN22(4) = lstN22_4
        lstN22(5) = lstN22_5
        lstN22(6) = lstN22_6
        lstN22(7) = lstN22_7

        ' Group 23 goes with code N23 on row 90 (67 + 23).
        lstN23(0) = lstN23_0
        lstN23(1) = lstN23_1
        lstN23(2) = lstN23_2
        lstN23(3) = lstN23_3
        lstN23(4) = lstN23_4
        lstN23(5) = lstN23_5
        lstN23(6) = lstN23_6
        lstN23(7) = lstN23_7

        ' Group 24 goes with code N24 on row 91 (67 + 24).
        lstN24(0) = lstN24_0
        lstN24(1) = lstN24_1
        lstN24(2) = lstN24_2
        lstN24(3) = lstN24_3
        lstN24(4) = lstN24_4
        lstN24(5) = lstN24_5
        lstN24(6) = lstN24_6
        lstN24(7) = lstN24_7

        ' Group 25 goes with code N25 on row 92 (67 + 25).
        lstN25(0) = lstN25_0
        lstN25(1) = lstN25_1
        lstN25(2) = lstN25_2
        lstN25(3) = lstN25_3
        lstN25(4) = lstN25_4
        lstN25(5) = lstN25_5
        lstN25(6) = lstN25_6
        lstN25(7) = lstN25_7

        ' Group 26 goes with code N26 on row 93 (67 + 26).
        lstN26(0) = lstN26_0
        lstN26(1) = lstN26_1
        lstN26(2) = lstN26_2
        lstN26(3) = lstN26_3
        lstN26(4) = lstN26_4
        lstN26(5) = lstN26_5
        lstN26(6) = lstN26_6
        lstN26(7) = lstN26_7

        ' Group 27 goes with code N27 on row 94 (67 + 27).
        lstN27(0) = lstN27_0
        lstN27(1) = lstN27_1
        lstN27(2) = lstN27_2
        lstN27(3) = lstN27_3
        lstN27(4) = lstN27_4
        lstN27(5) = lstN27_5
        lstN27(6) = lstN27_6
        lstN27(7) = lstN27_7

        ' Group 28 goes with code N28 on row 95 (67 + 28).
        lstN28(0) = lstN28_0
        lstN28(1) = lstN28_1
        lstN28(2) = lstN28_2
        lstN28(3) = lstN28_3
        lstN28(4) = lstN28_4
        lstN28(5) = lstN28_5
        lstN28(6) = lstN28_6
        lstN28(7) = lstN28_7

        ' Group 29 goes with code N29 on row 96 (67 + 29).
        lstN29(0) = lstN29_0
        lstN29(1) = lstN29_1
        lstN29(2) = lstN29_2
        lstN29(3) = lstN29_3
        lstN29(4) = lstN29_4
        lstN29(5) = lstN29_5
        lstN29(6) = lstN29_6
        lstN29(7) = lstN29_7

        ' Group 30 ends the second N block. N30 is on row 97, and row 98 begins the H codes.
        lstN30(0) = lstN30_0
        lstN30(1) = lstN30_1
        lstN30(2) = lstN30_2
        lstN30(3) = lstN30_3
        lstN30(4) = lstN30_4
        lstN30(5) = lstN30_5
        lstN30(6) = lstN30_6
        lstN30(7) = lstN30_7

        ' Groups 31 to 50 go with the last rows of flexNeedLen, at row 112 + n, so N31 is on row
        ' 143.
        lstN31(0) = lstN31_0
        lstN31(1) = lstN31_1
        lstN31(2) = lstN31_2
        lstN31(3) = lstN31_3
        lstN31(4) = lstN31_4
        lstN31(5) = lstN31_5
        lstN31(6) = lstN31_6
        lstN31(7) = lstN31_7

        ' Group 32 goes with code N32 on row 144 (112 + 32).
        lstN32(0) = lstN32_0
        lstN32(1) = lstN32_1
        lstN32(2) = lstN32_2
        lstN32(3) = lstN32_3
        lstN32(4) = lstN32_4
        lstN32(5) = lstN32_5
        lstN32(6) = lstN32_6
        lstN32(7) = lstN32_7

        ' Group 33 goes with code N33 on row 145 (112 + 33).
        lstN33(0) = lstN33_0
        lstN33(1) = lstN33_1
        lstN33(2) = lstN33_2
        lstN33(3) = lstN33_3
        lstN33(4) = lstN33_4
        lstN33(5) = lstN33_5
        lstN33(6) = lstN33_6
        lstN33(7) = lstN33_7

        ' Group 34 goes with code N34 on row 146 (112 + 34).
        lstN34(0) = lstN34_0
        lstN34(1) = lstN34_1
        lstN34(2) = lstN34_2
        lstN34(3) = lstN34_3
        lstN34(4) = lstN34_4
        lstN34(5) = lstN34_5
        lstN34(6) = lstN34_6
        lstN34(7) = lstN34_7

        ' Group 35 goes with code N35 on row 147 (112 + 35).
        lstN35(0) = lstN35_0
        lstN35(1) = lstN35_1
        lstN35(2) = lstN35_2
        lstN35(3) = lstN35_3
        lstN35(4) = lstN35_4
        lstN35(5) = lstN35_5
        lstN35(6) = lstN35_6
        lstN35(7) = lstN35_7

        ' Group 36 goes with code N36 on row 148 (112 + 36).
        lstN36(0) = lstN36_0
        lstN36(1) = lstN36_1
        lstN36(2) = lstN36_2
        lstN36(3) = lstN36_3
        lstN36(4) = lstN36_4
        lstN36(5) = lstN36_5
        lstN36(6) = lstN36_6
        lstN36(7) = lstN36_7

        ' Group 37 goes with code N37 on row 149 (112 + 37).
        lstN37(0) = lstN37_0
        lstN37(1) = lstN37_1
        lstN37(2) = lstN37_2
        lstN37(3) = lstN37_3
        lstN37(4) = lstN37_4
        lstN37(5) = lstN37_5
        lstN37(6) = lstN37_6
        lstN37(7) = lstN37_7

        ' Group 38 goes with code N38 on row 150 (112 + 38).
        lstN38(0) = lstN38_0
        lstN38(1) = lstN38_1
        lstN38(2) = lstN38_2
        lstN38(3) = lstN38_3
        lstN38(4) = lstN38_4
        lstN38(5) = lstN38_5
        lstN38(6) = lstN38_6
        lstN38(7) = lstN38_7

        ' Group 39 goes with code N39 on row 151 (112 + 39).
        lstN39(0) = lstN39_0
        lstN39(1) = lstN39_1
        lstN39(2) = lstN39_2
        lstN39(3) = lstN39_3
        lstN39(4) = lstN39_4
        lstN39(5) = lstN39_5
        lstN39(6) = lstN39_6
        lstN39(7) = lstN39_7

        ' Group 40 goes with code N40 on row 152 (112 + 40).
        lstN40(0) = lstN40_0
        lstN40(1) = lstN40_1
        lstN40(2) = lstN40_2
        lstN40(3) = lstN40_3
        lstN40(4) = lstN40_4
        lstN40(5) = lstN40_5
        lstN40(6) = lstN40_6
        lstN40(7) = lstN40_7

        ' Group 41 goes with code N41 on row 153 (112 + 41).
        lstN41(0) = lstN41_0
        lstN41(1) = lstN41_1
        lstN41(2) = lstN41_2
        lstN41(3) = lstN41_3
        lstN41(4) = lstN41_4
        lstN41(5) = lstN41_5
        lstN41(6) = lstN41_6
        lstN41(7) = lstN41_7

        ' Group 42 goes with code N42 on row 154 (112 + 42).
        lstN42(0) = lstN42_0
        lstN42(1) = lstN42_1
        lstN42(2) = lstN42_2
        lstN42(3) = lstN42_3
        lstN42(4) = lstN42_4
        lstN42(5) = lstN42_5
        lstN42(6) = lstN42_6
        lstN42(7) = lstN42_7

        ' Group 43 goes with code N43 on row 155 (112 + 43).
        lstN43(0) = lstN43_0
        lstN43(1) = lstN43_1
        lstN43(2) = lstN43_2
        lstN43(3) = lstN43_3
        lstN43(4) = lstN43_4
        lstN43(5) = lstN43_5
        lstN43(6) = lstN43_6
        lstN43(7) = lstN43_7

        ' Group 44 goes with code N44 on row 156 (112 + 44).
        lstN44(0) = lstN44_0
        lstN44(1) = lstN44_1
        lstN44(2) = lstN44_2
        lstN44(3) = lstN44_3
        lstN44(4) = lstN44_4
        lstN44(5) = lstN44_5
        lstN44(6) = lstN44_6
        lstN44(7) = lstN44_7

        ' Group 45 goes with code N45 on row 157 (112 + 45).
        lstN45(0) = lstN45_0
        lstN45(1) = lstN45_1
        lstN45(2) = lstN45_2
        lstN45(3) = lstN45_3
        lstN45(4) = lstN45_4
        lstN45(5) = lstN45_5
        lstN45(6) = lstN45_6
        lstN45(7) = lstN45_7

        ' Group 46 goes with code N46 on row 158 (112 + 46).
        lstN46(0) = lstN46_0
        lstN46(1) = lstN46_1
        lstN46(2) = lstN46_2
        lstN46(3) = lstN46_3
        lstN46(4) = lstN46_4
        lstN46(5) = lstN46_5
        lstN46(6) = lstN46_6
        lstN46(7) = lstN46_7

        ' Group 47 goes with code N47 on row 159 (112 + 47).
        lstN47(0) = lstN47_0
        lstN47(1) = lstN47_1
        lstN47(2) = lstN47_2
        lstN47(3) = lstN47_3
        lstN47(4) = lstN47_4
        lstN47(5) = lstN47_5
        lstN47(6) = lstN47_6
        lstN47(7) = lstN47_7

        ' Group 48 goes with code N48 on row 160 (112 + 48).
        lstN48(0) = lstN48_0
        lstN48(1) = lstN48_1
        lstN48(2) = lstN48_2
        lstN48(3) = lstN48_3
        lstN48(4) = lstN48_4
        lstN48(5) = lstN48_5
        lstN48(6) = lstN48_6
        lstN48(7) = lstN48_7

        ' Group 49 goes with code N49 on row 161 (112 + 49).
        lstN49(0) = lstN49_0
        lstN49(1) = lstN49_1
        lstN49(2) = lstN49_2
        lstN49(3) = lstN49_3
        lstN49(4) = lstN49_4
        lstN49(5) = lstN49_5
        lstN49(6) = lstN49_6
        lstN49(7) = lstN49_7

        ' Group 50 is the highest N group, and flexNeedLen has no row for any N code above N50.
        lstN50(0) = lstN50_0
        lstN50(1) = lstN50_1
        lstN50(2) = lstN50_2
        lstN50(3) = lstN50_3
        lstN50(4) = lstN50_4
        lstN50(5) = lstN50_5
        lstN50(6) = lstN50_6
        lstN50(7) = lstN50_7

        ' The lstS groups run from 0 to 30, matching the S0 to S30 codes in flexNeedLen, again
        ' with eight entries each.
        lstS0(0) = lstS0_0
        ' Group 0 shares its number with code S0, which sits on flexNeedLen row 12 among the early
        ' mixed codes.
        lstS0(1) = lstS0_1
        lstS0(2) = lstS0_2
        lstS0(3) = lstS0_3
        lstS0(4) = lstS0_4
        lstS0(5) = lstS0_5
        lstS0(6) = lstS0_6
        lstS0(7) = lstS0_7

        ' Group 1 goes with code S1 on row 13, directly below S0.
        lstS1(0) = lstS1_0
        lstS1(1) = lstS1_1
        lstS1(2) = lstS1_2
        lstS1(3) = lstS1_3
        lstS1(4) = lstS1_4
        lstS1(5) = lstS1_5
        lstS1(6) = lstS1_6
        lstS1(7) = lstS1_7

        ' From group 2 to group 15, the matching code is on row 52 + n, so S2 is on row 54, far
        ' below S1 on row 13.
        lstS2(0) = lstS2_0
        lstS2(1) = lstS2_1
        lstS2(2) = lstS2_2
        lstS2(3) = lstS2_3
        lstS2(4) = lstS2_4
        lstS2(5) = lstS2_5
        lstS2(6) = lstS2_6
        lstS2(7) = lstS2_7

        ' Group 3 goes with code S3 on row 55 (52 + 3).
        lstS3(0) = lstS3_0
        lstS3(1) = lstS3_1
        lstS3(2) = lstS3_2
        lstS3(3) = lstS3_3
        lstS3(4) = lstS3_4
        lstS3(5) = lstS3_5
        lstS3(6) = lstS3_6
        lstS3(7) = lstS3_7

        ' Group 4 goes with code S4 on row 56 (52 + 4).
        lstS4(0) = lstS4_0
        lstS4(1) = lstS4_1
        lstS4(2) = lstS4_2
        lstS4(3) = lstS4_3
        lstS4(4) = lstS4_4
        lstS4(5) = lstS4_5
        lstS4(6) = lstS4_6
        lstS4(7) = lstS4_7

        ' Group 5 goes with code S5 on row 57 (52 + 5).
        lstS5(0) = lstS5_0
        lstS5(1) = lstS5_1
        lstS5(2) = lstS5_2
        lstS5(3) = lstS5_3
        lstS5(4) = lstS5_4
        lstS5(5) = lstS5_5
        lstS5(6) = lstS5_6
        lstS5(7) = lstS5_7

        ' Group 6 goes with code S6 on row 58 (52 + 6).
        lstS6(0) = lstS6_0
        lstS6(1) = lstS6_1
        lstS6(2) = lstS6_2
        lstS6(3) = lstS6_3
        lstS6(4) = lstS6_4
        lstS6(5) = lstS6_5
        lstS6(6) = lstS6_6
        lstS6(7) = lstS6_7

        ' Group 7 goes with code S7 on row 59 (52 + 7).
        lstS7(0) = lstS7_0
        lstS7(1) = lstS7_1
        lstS7(2) = lstS7_2
        lstS7(3) = lstS7_3
        lstS7(4) = lstS7_4
        lstS7(5) = lstS7_5
        lstS7(6) = lstS7_6
        lstS7(7) = lstS7_7

        ' Group 8 goes with code S8 on row 60 (52 + 8).
        lstS8(0) = lstS8_0
        lstS8(1) = lstS8_1
        lstS8(2) = lstS8_2
        lstS8(3) = lstS8_3
        lstS8(4) = lstS8_4
        lstS8(5) = lstS8_5
        lstS8(6) = lstS8_6
        lstS8(7) = lstS8_7

        ' Group 9 goes with code S9 on row 61 (52 + 9).
        lstS9(0) = lstS9_0
        lstS9(1) = lstS9_1
        lstS9(2) = lstS9_2
        lstS9(3) = lstS9_3
        lstS9(4) = lstS9_4
        lstS9(5) = lstS9_5
        lstS9(6) = lstS9_6
        lstS9(7) = lstS9_7


        ' Group 10 goes with code S10 on row 62 (52 + 10).
        lstS10(0) = lstS10_0
        lstS10(1) = lstS10_1
        lstS10(2) = lstS10_2
        lstS10(3) = lstS10_3
        lstS10(4) = lstS10_4
        lstS10(5) = lstS10_5
        lstS10(6) = lstS10_6
        lstS10(7) = lstS10_7

        ' Group 11 goes with code S11 on row 63 (52 + 11).
        lstS11(0) = lstS11_0
        lstS11(1) = lstS11_1
        lstS11(2) = lstS11_2
        lstS11(3) = lstS11_3
        lstS11(4) = lstS11_4
        lstS11(5) = lstS11_5
        lstS11(6) = lstS11_6
        lstS11(7) = lstS11_7

        ' Group 12 goes with code S12 on row 64 (52 + 12).
        lstS12(0) = lstS12_0
        lstS12(1) = lstS12_1
        lstS12(2) = lstS12_2
        lstS12(3) = lstS12_3
        lstS12(4) = lstS12_4
        lstS12(5) = lstS12_5
        lstS12(6) = lstS12_6
        lstS12(7) = lstS12_7

        ' Group 13 goes with code S13 on row 65 (52 + 13).
        lstS13(0) = lstS13_0
        lstS13(1) = lstS13_1
        lstS13(2) = lstS13_2
        lstS13(3) = lstS13_3
        lstS13(4) = lstS13_4
        lstS13(5) = lstS13_5
        lstS13(6) = lstS13_6
        lstS13(7) = lstS13_7

        ' Group 14 goes with code S14 on row 66 (52 + 14).
        lstS14(0) = lstS14_0
        lstS14(1) = lstS14_1
        lstS14(2) = lstS14_2
        lstS14(3) = lstS14_3
        lstS14(4) = lstS14_4
        lstS14(5) = lstS14_5
        lstS14(6) = lstS14_6
        lstS14(7) = lstS14_7

        ' Group 15 goes with code S15 on row 67, the last row of that S block. The next S code is
        ' 61 rows further down.
        lstS15(0) = lstS15_0
        lstS15(1) = lstS15_1
        lstS15(2) = lstS15_2
        lstS15(3) = lstS15_3
        lstS15(4) = lstS15_4
        lstS15(5) = lstS15_5
        lstS15(6) = lstS15_6
        lstS15(7) = lstS15_7

        ' Groups 16 to 30 go with the S block at the end of the fifteen-row section, at row 112 +
        ' n, so S16 is on row 128.
        lstS16(0) = lstS16_0
        lstS16(1) = lstS16_1
        lstS16(2) = lstS16_2
        lstS16(3) = lstS16_3
        lstS16(4) = lstS16_4
        lstS16(5) = lstS16_5
        lstS16(6) = lstS16_6
        lstS16(7) = lstS16_7

        ' Group 17 goes with code S17 on row 129 (112 + 17).
        lstS17(0) = lstS17_0
        lstS17(1) = lstS17_1
        lstS17(2) = lstS17_2
        lstS17(3) = lstS17_3
        lstS17(4) = lstS17_4
        lstS17(5) = lstS17_5
        lstS17(6) = lstS17_6
        lstS17(7) = lstS17_7

        ' Group 18 goes with code S18 on row 130 (112 + 18).
        lstS18(0) = lstS18_0
        lstS18(1) = lstS18_1
        lstS18(2) = lstS18_2
        lstS18(3) = lstS18_3
        lstS18(4) = lstS18_4
        lstS18(5) = lstS18_5
        lstS18(6) = lstS18_6
        lstS18(7) = lstS18_7

        ' Group 19 goes with code S19 on row 131 (112 + 19).
        lstS19(0) = lstS19_0
        lstS19(1) = lstS19_1
        lstS19(2) = lstS19_2
        lstS19(3) = lstS19_3
        lstS19(4) = lstS19_4
        lstS19(5) = lstS19_5
        lstS19(6) = lstS19_6
        lstS19(7) = lstS19_7

        ' Group 20 goes with code S20 on row 132 (112 + 20).
        lstS20(0) = lstS20_0
        lstS20(1) = lstS20_1
        lstS20(2) = lstS20_2
        lstS20(3) = lstS20_3
        lstS20(4) = lstS20_4
        lstS20(5) = lstS20_5
        lstS20(6) = lstS20_6
        lstS20(7) = lstS20_7

        ' Group 21 goes with code S21 on row 133 (112 + 21).
        lstS21(0) = lstS21_0
        lstS21(1) = lstS21_1
        lstS21(2) = lstS21_2
        lstS21(3) = lstS21_3
        lstS21(4) = lstS21_4
        lstS21(5) = lstS21_5
        lstS21(6) = lstS21_6
        lstS21(7) = lstS21_7

        ' Group 22 goes with code S22 on row 134 (112 + 22).
        lstS22(0) = lstS22_0
        lstS22(1) = lstS22_1
        lstS22(2) = lstS22_2
        lstS22(3) = lstS22_3
        lstS22(4) = lstS22_4
        lstS22(5) = lstS22_5
        lstS22(6) = lstS22_6
        lstS22(7) = lstS22_7

        ' Group 23 goes with code S23 on row 135 (112 + 23).
        lstS23(0) = lstS23_0
        lstS23(1) = lstS23_1
        lstS23(2) = lstS23_2
        lstS23(3) = lstS23_3
        lstS23(4) = lstS23_4
        lstS23(5) = lstS23_5
        lstS23(6) = lstS23_6
        lstS23(7) = lstS23_7

        ' Group 24 goes with code S24 on row 136 (112 + 24).
        lstS24(0) = lstS24_0
        lstS24(1) = lstS24_1
        lstS24(2) = lstS24_2
        lstS24(3) = lstS24_3
        lstS24(4) = lstS24_4
        lstS24(5) = lstS24_5
        lstS24(6) = lstS24_6
        lstS24(7) = lstS24_7

        ' Group 25 goes with code S25 on row 137 (112 + 25).
        lstS25(0) = lstS25_0
        lstS25(1) = lstS25_1
        lstS25(2) = lstS25_2
        lstS25(3) = lstS25_3
        lstS25(4) = lstS25_4
        lstS25(5) = lstS25_5
        lstS25(6) = lstS25_6
        lstS25(7) = lstS25_7

        ' Group 26 goes with code S26 on row 138 (112 + 26).
        lstS26(0) = lstS26_0
        lstS26(1) = lstS26_1
        lstS26(2) = lstS26_2
        lstS26(3) = lstS26_3
        lstS26(4) = lstS26_4
        lstS26(5) = lstS26_5
        lstS26(6) = lstS26_6
        lstS26(7) = lstS26_7

        ' Group 27 goes with code S27 on row 139 (112 + 27).
        lstS27(0) = lstS27_0
        lstS27(1) = lstS27_1
        lstS27(2) = lstS27_2
        lstS27(3) = lstS27_3
        lstS27(4) = lstS27_4
        lstS27(5) = lstS27_5
        lstS27(6) = lstS27_6
        lstS27(7) = lstS27_7

        ' Group 28 goes with code S28 on row 140 (112 + 28).
        lstS28(0) = lstS28_0
        lstS28(1) = lstS28_1
        lstS28(2) = lstS28_2
        lstS28(3) = lstS28_3
        lstS28(4) = lstS28_4
        lstS28(5) = lstS28_5
        lstS28(6) = lstS28_6
        lstS28(7) = lstS28_7

        ' Group 29 goes with code S29 on row 141 (112 + 29).
        lstS29(0) = lstS29_0
        lstS29(1) = lstS29_1
        lstS29(2) = lstS29_2
        lstS29(3) = lstS29_3
        lstS29(4) = lstS29_4
        lstS29(5) = lstS29_5
        lstS29(6) = lstS29_6
        lstS29(7) = lstS29_7

        ' Group 30 is the highest S group. S30 closes the S codes, and flexNeedLen has no S row
        ' beyond it.
        lstS30(0) = lstS30_0
        lstS30(1) = lstS30_1
        lstS30(2) = lstS30_2
        lstS30(3) = lstS30_3
        lstS30(4) = lstS30_4
        lstS30(5) = lstS30_5
        lstS30(6) = lstS30_6
        lstS30(7) = lstS30_7

        ' The lstN_ID arrays follow the lstN numbering group for group and index for index. For
        ' example, lstN5(3) and lstN5_ID(3) share group 5 and index 3. Keeping both lists in step
        ' is what lets one index serve both.
        lstN0_ID(0) = lstN0_ID_0
        ' Nothing in this method reads any of these arrays. The order of the four fill blocks
        ' (lstN, lstS, lstN_ID, lstS_ID) therefore has no effect here; only the index at which
        ' each control lands matters.
        lstN0_ID(1) = lstN0_ID_1
        lstN0_ID(2) = lstN0_ID_2
        lstN0_ID(3) = lstN0_ID_3
        lstN0_ID(4) = lstN0_ID_4
        lstN0_ID(5) = lstN0_ID_5
        lstN0_ID(6) = lstN0_ID_6
        lstN0_ID(7) = lstN0_ID_7

        ' lstN1_ID is filled at the same eight indexes as lstN1, so every index assigned in one is
        ' also assigned in the other. Both relate to row 8.
        lstN1_ID(0) = lstN1_ID_0
        lstN1_ID(1) = lstN1_ID_1
        lstN1_ID(2) = lstN1_ID_2
        lstN1_ID(3) = lstN1_ID_3
        lstN1_ID(4) = lstN1_ID_4
        lstN1_ID(5) = lstN1_ID_5
        lstN1_ID(6) = lstN1_ID_6
        lstN1_ID(7) = lstN1_ID_7

        ' ID group 2 is the twin of lstN2, and both relate to code N2 on row 9.
        lstN2_ID(0) = lstN2_ID_0
        lstN2_ID(1) = lstN2_ID_1
        lstN2_ID(2) = lstN2_ID_2
        lstN2_ID(3) = lstN2_ID_3
        lstN2_ID(4) = lstN2_ID_4
        lstN2_ID(5) = lstN2_ID_5
        lstN2_ID(6) = lstN2_ID_6
        lstN2_ID(7) = lstN2_ID_7

        ' ID group 3 is the twin of lstN3, and both relate to code N3 on row 16.
        lstN3_ID(0) = lstN3_ID_0
        lstN3_ID(1) = lstN3_ID_1
        lstN3_ID(2) = lstN3_ID_2
        lstN3_ID(3) = lstN3_ID_3
        lstN3_ID(4) = lstN3_ID_4
        lstN3_ID(5) = lstN3_ID_5
        lstN3_ID(6) = lstN3_ID_6
        lstN3_ID(7) = lstN3_ID_7

        ' ID group 4 is the twin of lstN4, and both relate to code N4 on row 17.
        lstN4_ID(0) = lstN4_ID_0
        lstN4_ID(1) = lstN4_ID_1
        lstN4_ID(2) = lstN4_ID_2
        lstN4_ID(3) = lstN4_ID_3
        lstN4_ID(4) = lstN4_ID_4
        lstN4_ID(5) = lstN4_ID_5
        lstN4_ID(6) = lstN4_ID_6
        lstN4_ID(7) = lstN4_ID_7

        ' ID group 5, like lstN5, belongs with code N5 on row 43, the first row of the 38 + n
        ' block.
        lstN5_ID(0) = lstN5_ID_0
        lstN5_ID(1) = lstN5_ID_1
        lstN5_ID(2) = lstN5_ID_2
        lstN5_ID(3) = lstN5_ID_3
        lstN5_ID(4) = lstN5_ID_4
        lstN5_ID(5) = lstN5_ID_5
        lstN5_ID(6) = lstN5_ID_6
        lstN5_ID(7) = lstN5_ID_7

        ' ID group 6 relates to code N6 on row 44.
        lstN6_ID(0) = lstN6_ID_0
        lstN6_ID(1) = lstN6_ID_1
        lstN6_ID(2) = lstN6_ID_2
        lstN6_ID(3) = lstN6_ID_3
        lstN6_ID(4) = lstN6_ID_4
        lstN6_ID(5) = lstN6_ID_5
        lstN6_ID(6) = lstN6_ID_6
        lstN6_ID(7) = lstN6_ID_7

        ' ID group 7 relates to code N7 on row 45.
        lstN7_ID(0) = lstN7_ID_0
        lstN7_ID(1) = lstN7_ID_1
        lstN7_ID(2) = lstN7_ID_2
        lstN7_ID(3) = lstN7_ID_3
        lstN7_ID(4) = lstN7_ID_4
        lstN7_ID(5) = lstN7_ID_5
        lstN7_ID(6) = lstN7_ID_6
        lstN7_ID(7) = lstN7_ID_7

        ' ID group 8 relates to code N8 on row 46.
        lstN8_ID(0) = lstN8_ID_0
        lstN8_ID(1) = lstN8_ID_1
        lstN8_ID(2) = lstN8_ID_2
        lstN8_ID(3) = lstN8_ID_3
        lstN8_ID(4) = lstN8_ID_4
        lstN8_ID(5) = lstN8_ID_5
        lstN8_ID(6) = lstN8_ID_6
        lstN8_ID(7) = lstN8_ID_7

        ' ID group 9 relates to code N9 on row 47.
        lstN9_ID(0) = lstN9_ID_0
        lstN9_ID(1) = lstN9_ID_1
        lstN9_ID(2) = lstN9_ID_2
        lstN9_ID(3) = lstN9_ID_3
        lstN9_ID(4) = lstN9_ID_4
        lstN9_ID(5) = lstN9_ID_5
        lstN9_ID(6) = lstN9_ID_6
        lstN9_ID(7) = lstN9_ID_7

        ' ID group 10 relates to code N10 on row 48.
        lstN10_ID(0) = lstN10_ID_0
        lstN10_ID(1) = lstN10_ID_1
        lstN10_ID(2) = lstN10_ID_2
        lstN10_ID(3) = lstN10_ID_3
        lstN10_ID(4) = lstN10_ID_4
        lstN10_ID(5) = lstN10_ID_5
        lstN10_ID(6) = lstN10_ID_6
        lstN10_ID(7) = lstN10_ID_7


        ' ID group 11 relates to code N11 on row 49.
        lstN11_ID(0) = lstN11_ID_0
        lstN11_ID(1) = lstN11_ID_1
        lstN11_ID(2) = lstN11_ID_2
        lstN11_ID(3) = lstN11_ID_3
        lstN11_ID(4) = lstN11_ID_4
        lstN11_ID(5) = lstN11_ID_5
        lstN11_ID(6) = lstN11_ID_6
        lstN11_ID(7) = lstN11_ID_7

        ' ID group 12 relates to code N12 on row 50.
        lstN12_ID(0) = lstN12_ID_0
        lstN12_ID(1) = lstN12_ID_1
        lstN12_ID(2) = lstN12_ID_2
        lstN12_ID(3) = lstN12_ID_3
        lstN12_ID(4) = lstN12_ID_4
        lstN12_ID(5) = lstN12_ID_5
        lstN12_ID(6) = lstN12_ID_6
        lstN12_ID(7) = lstN12_ID_7

        ' ID group 13 relates to code N13 on row 51.
        lstN13_ID(0) = lstN13_ID_0
        lstN13_ID(1) = lstN13_ID_1
        lstN13_ID(2) = lstN13_ID_2
        lstN13_ID(3) = lstN13_ID_3
        lstN13_ID(4) = lstN13_ID_4
        lstN13_ID(5) = lstN13_ID_5
        lstN13_ID(6) = lstN13_ID_6
        lstN13_ID(7) = lstN13_ID_7

        ' ID group 14 relates to code N14 on row 52.
        lstN14_ID(0) = lstN14_ID_0
        lstN14_ID(1) = lstN14_ID_1
        lstN14_ID(2) = lstN14_ID_2
        lstN14_ID(3) = lstN14_ID_3
        lstN14_ID(4) = lstN14_ID_4
        lstN14_ID(5) = lstN14_ID_5
        lstN14_ID(6) = lstN14_ID_6
        lstN14_ID(7) = lstN14_ID_7

        ' ID group 15 relates to code N15 on row 53, the end of the 38 + n block.
        lstN15_ID(0) = lstN15_ID_0
        lstN15_ID(1) = lstN15_ID_1
        lstN15_ID(2) = lstN15_ID_2
        lstN15_ID(3) = lstN15_ID_3
        lstN15_ID(4) = lstN15_ID_4
        lstN15_ID(5) = lstN15_ID_5
        lstN15_ID(6) = lstN15_ID_6
        lstN15_ID(7) = lstN15_ID_7

        ' ID groups 16 to 30 line up with the N rows 83 to 97, starting here with N16 on row 83.
        lstN16_ID(0) = lstN16_ID_0
        lstN16_ID(1) = lstN16_ID_1
        lstN16_ID(2) = lstN16_ID_2
        lstN16_ID(3) = lstN16_ID_3
        lstN16_ID(4) = lstN16_ID_4
        lstN16_ID(5) = lstN16_ID_5
        lstN16_ID(6) = lstN16_ID_6
        lstN16_ID(7) = lstN16_ID_7

        ' ID group 17 relates to code N17 on row 84.
        lstN17_ID(0) = lstN17_ID_0
        lstN17_ID(1) = lstN17_ID_1
        lstN17_ID(2) = lstN17_ID_2
        lstN17_ID(3) = lstN17_ID_3
        lstN17_ID(4) = lstN17_ID_4
        lstN17_ID(5) = lstN17_ID_5
        lstN17_ID(6) = lstN17_ID_6
        lstN17_ID(7) = lstN17_ID_7

        ' ID group 18 relates to code N18 on row 85.
        lstN18_ID(0) = lstN18_ID_0
        lstN18_ID(1) = lstN18_ID_1
        lstN18_ID(2) = lstN18_ID_2
        lstN18_ID(3) = lstN18_ID_3
        lstN18_ID(4) = lstN18_ID_4
        lstN18_ID(5) = lstN18_ID_5
        lstN18_ID(6) = lstN18_ID_6
        lstN18_ID(7) = lstN18_ID_7

        ' ID group 19 relates to code N19 on row 86.
        lstN19_ID(0) = lstN19_ID_0
        lstN19_ID(1) = lstN19_ID_1
        lstN19_ID(2) = lstN19_ID_2
        lstN19_ID(3) = lstN19_ID_3
        lstN19_ID(4) = lstN19_ID_4
        lstN19_ID(5) = lstN19_ID_5
        lstN19_ID(6) = lstN19_ID_6
        lstN19_ID(7) = lstN19_ID_7

        ' ID group 20 relates to code N20 on row 87.
        lstN20_ID(0) = lstN20_ID_0
        lstN20_ID(1) = lstN20_ID_1
        lstN20_ID(2) = lstN20_ID_2
        lstN20_ID(3) = lstN20_ID_3
        lstN20_ID(4) = lstN20_ID_4
        lstN20_ID(5) = lstN20_ID_5
        lstN20_ID(6) = lstN20_ID_6
        lstN20_ID(7) = lstN20_ID_7

        ' ID group 21 relates to code N21 on row 88.
        lstN21_ID(0) = lstN21_ID_0
        lstN21_ID(1) = lstN21_ID_1
        lstN21_ID(2) = lstN21_ID_2
        lstN21_ID(3) = lstN21_ID_3
        lstN21_ID(4) = lstN21_ID_4
        lstN21_ID(5) = lstN21_ID_5
        lstN21_ID(6) = lstN21_ID_6
        lstN21_ID(7) = lstN21_ID_7

        ' ID group 22 relates to code N22 on row 89.
        lstN22_ID(0) = lstN22_ID_0
        lstN22_ID(1) = lstN22_ID_1
        lstN22_ID(2) = lstN22_ID_2
        lstN22_ID(3) = lstN22_ID_3
        lstN22_ID(4) = lstN22_ID_4
        lstN22_ID(5) = lstN22_ID_5
        lstN22_ID(6) = lstN22_ID_6
        lstN22_ID(7) = lstN22_ID_7

        ' ID group 23 relates to code N23 on row 90.
        lstN23_ID(0) = lstN23_ID_0
        lstN23_ID(1) = lstN23_ID_1
        lstN23_ID(2) = lstN23_ID_2
        lstN23_ID(3) = lstN23_ID_3
        lstN23_ID(4) = lstN23_ID_4
        lstN23_ID(5) = lstN23_ID_5
        lstN23_ID(6) = lstN23_ID_6
        lstN23_ID(7) = lstN23_ID_7

        ' ID group 24 relates to code N24 on row 91.
        lstN24_ID(0) = lstN24_ID_0
        lstN24_ID(1) = lstN24_ID_1
        lstN24_ID(2) = lstN24_ID_2
        lstN24_ID(3) = lstN24_ID_3
        lstN24_ID(4) = lstN24_ID_4
        lstN24_ID(5) = lstN24_ID_5
        lstN24_ID(6) = lstN24_ID_6
        lstN24_ID(7) = lstN24_ID_7

        ' ID group 25 relates to code N25 on row 92.
        lstN25_ID(0) = lstN25_ID_0
        lstN25_ID(1) = lstN25_ID_1
        lstN25_ID(2) = lstN25_ID_2
        lstN25_ID(3) = lstN25_ID_3
        lstN25_ID(4) = lstN25_ID_4
        lstN25_ID(5) = lstN25_ID_5
        lstN25_ID(6) = lstN25_ID_6
        lstN25_ID(7) = lstN25_ID_7

        ' ID group 26 relates to code N26 on row 93.
        lstN26_ID(0) = lstN26_ID_0
        lstN26_ID(1) = lstN26_ID_1
        lstN26_ID(2) = lstN26_ID_2
        lstN26_ID(3) = lstN26_ID_3
        lstN26_ID(4) = lstN26_ID_4
        lstN26_ID(5) = lstN26_ID_5
        lstN26_ID(6) = lstN26_ID_6
        lstN26_ID(7) = lstN26_ID_7

        ' ID group 27 relates to code N27 on row 94.
        lstN27_ID(0) = lstN27_ID_0
        lstN27_ID(1) = lstN27_ID_1
        lstN27_ID(2) = lstN27_ID_2
        lstN27_ID(3) = lstN27_ID_3
        lstN27_ID(4) = lstN27_ID_4
        lstN27_ID(5) = lstN27_ID_5
        lstN27_ID(6) = lstN27_ID_6
        lstN27_ID(7) = lstN27_ID_7

        ' ID group 28 relates to code N28 on row 95.
        lstN28_ID(0) = lstN28_ID_0
        lstN28_ID(1) = lstN28_ID_1
        lstN28_ID(2) = lstN28_ID_2
        lstN28_ID(3) = lstN28_ID_3
        lstN28_ID(4) = lstN28_ID_4
        lstN28_ID(5) = lstN28_ID_5
        lstN28_ID(6) = lstN28_ID_6
        lstN28_ID(7) = lstN28_ID_7

        ' ID group 29 relates to code N29 on row 96.
        lstN29_ID(0) = lstN29_ID_0
        lstN29_ID(1) = lstN29_ID_1
        lstN29_ID(2) = lstN29_ID_2
        lstN29_ID(3) = lstN29_ID_3
        lstN29_ID(4) = lstN29_ID_4
        lstN29_ID(5) = lstN29_ID_5
        lstN29_ID(6) = lstN29_ID_6
        lstN29_ID(7) = lstN29_ID_7

        ' ID group 30 relates to code N30 on row 97, the end of the second N block.
        lstN30_ID(0) = lstN30_ID_0
        lstN30_ID(1) = lstN30_ID_1
        lstN30_ID(2) = lstN30_ID_2
        lstN30_ID(3) = lstN30_ID_3
        lstN30_ID(4) = lstN30_ID_4
        lstN30_ID(5) = lstN30_ID_5
        lstN30_ID(6) = lstN30_ID_6
        lstN30_ID(7) = lstN30_ID_7

        ' ID groups 31 to 50 line up with rows 143 to 162, starting with N31 on row 143.
        lstN31_ID(0) = lstN31_ID_0
        lstN31_ID(1) = lstN31_ID_1
        lstN31_ID(2) = lstN31_ID_2
        lstN31_ID(3) = lstN31_ID_3
        lstN31_ID(4) = lstN31_ID_4
        lstN31_ID(5) = lstN31_ID_5
        lstN31_ID(6) = lstN31_ID_6
        lstN31_ID(7) = lstN31_ID_7

        ' ID group 32 relates to code N32 on row 144.
        lstN32_ID(0) = lstN32_ID_0
        lstN32_ID(1) = lstN32_ID_1
        lstN32_ID(2) = lstN32_ID_2
        lstN32_ID(3) = lstN32_ID_3
        lstN32_ID(4) = lstN32_ID_4
        lstN32_ID(5) = lstN32_ID_5
        lstN32_ID(6) = lstN32_ID_6
        lstN32_ID(7) = lstN32_ID_7

        ' ID group 33 relates to code N33 on row 145.
        lstN33_ID(0) = lstN33_ID_0
        lstN33_ID(1) = lstN33_ID_1
        lstN33_ID(2) = lstN33_ID_2
        lstN33_ID(3) = lstN33_ID_3
        lstN33_ID(4) = lstN33_ID_4
        lstN33_ID(5) = lstN33_ID_5
        lstN33_ID(6) = lstN33_ID_6
        lstN33_ID(7) = lstN33_ID_7

        ' ID group 34 relates to code N34 on row 146.
        lstN34_ID(0) = lstN34_ID_0
        lstN34_ID(1) = lstN34_ID_1
        lstN34_ID(2) = lstN34_ID_2
        lstN34_ID(3) = lstN34_ID_3
        lstN34_ID(4) = lstN34_ID_4
        lstN34_ID(5) = lstN34_ID_5
        lstN34_ID(6) = lstN34_ID_6
        lstN34_ID(7) = lstN34_ID_7

        ' ID group 35 relates to code N35 on row 147.
        lstN35_ID(0) = lstN35_ID_0
        lstN35_ID(1) = lstN35_ID_1
        lstN35_ID(2) = lstN35_ID_2
        lstN35_ID(3) = lstN35_ID_3
        lstN35_ID(4) = lstN35_ID_4
        lstN35_ID(5) = lstN35_ID_5
        lstN35_ID(6) = lstN35_ID_6
        lstN35_ID(7) = lstN35_ID_7

        ' ID group 36 relates to code N36 on row 148.
        lstN36_ID(0) = lstN36_ID_0
        lstN36_ID(1) = lstN36_ID_1
        lstN36_ID(2) = lstN36_ID_2
        lstN36_ID(3) = lstN36_ID_3
        lstN36_ID(4) = lstN36_ID_4
        lstN36_ID(5) = lstN36_ID_5
        lstN36_ID(6) = lstN36_ID_6
        lstN36_ID(7) = lstN36_ID_7

        ' ID group 37 relates to code N37 on row 149.
        lstN37_ID(0) = lstN37_ID_0
        lstN37_ID(1) = lstN37_ID_1
        lstN37_ID(2) = lstN37_ID_2
        lstN37_ID(3) = lstN37_ID_3
        lstN37_ID(4) = lstN37_ID_4
        lstN37_ID(5) = lstN37_ID_5
        lstN37_ID(6) = lstN37_ID_6
        lstN37_ID(7) = lstN37_ID_7

        ' ID group 38 relates to code N38 on row 150.
        lstN38_ID(0) = lstN38_ID_0
        lstN38_ID(1) = lstN38_ID_1
        lstN38_ID(2) = lstN38_ID_2
        lstN38_ID(3) = lstN38_ID_3
        lstN38_ID(4) = lstN38_ID_4
        lstN38_ID(5) = lstN38_ID_5
        lstN38_ID(6) = lstN38_ID_6
        lstN38_ID(7) = lstN38_ID_7


        ' ID group 39 relates to code N39 on row 151.
        lstN39_ID(0) = lstN39_ID_0
        lstN39_ID(1) = lstN39_ID_1
        lstN39_ID(2) = lstN39_ID_2
        lstN39_ID(3) = lstN39_ID_3
        lstN39_ID(4) = lstN39_ID_4
        lstN39_ID(5) = lstN39_ID_5
        lstN39_ID(6) = lstN39_ID_6
        lstN39_ID(7) = lstN39_ID_7

        ' ID group 40 relates to code N40 on row 152.
        lstN40_ID(0) = lstN40_ID_0
        lstN40_ID(1) = lstN40_ID_1
        lstN40_ID(2) = lstN40_ID_2
        lstN40_ID(3) = lstN40_ID_3
        lstN40_ID(4) = lstN40_ID_4
        lstN40_ID(5) = lstN40_ID_5
        lstN40_ID(6) = lstN40_ID_6
        lstN40_ID(7) = lstN40_ID_7

        ' ID group 41 relates to code N41 on row 153.
        lstN41_ID(0) = lstN41_ID_0
        lstN41_ID(1) = lstN41_ID_1
        lstN41_ID(2) = lstN41_ID_2
        lstN41_ID(3) = lstN41_ID_3
        lstN41_ID(4) = lstN41_ID_4
        lstN41_ID(5) = lstN41_ID_5
        lstN41_ID(6) = lstN41_ID_6
        lstN41_ID(7) = lstN41_ID_7

        ' ID group 42 relates to code N42 on row 154.
        lstN42_ID(0) = lstN42_ID_0
        lstN42_ID(1) = lstN42_ID_1
        lstN42_ID(2) = lstN42_ID_2
        lstN42_ID(3) = lstN42_ID_3
        lstN42_ID(4) = lstN42_ID_4
        lstN42_ID(5) = lstN42_ID_5
        lstN42_ID(6) = lstN42_ID_6
        lstN42_ID(7) = lstN42_ID_7

        ' ID group 43 relates to code N43 on row 155.
        lstN43_ID(0) = lstN43_ID_0
        lstN43_ID(1) = lstN43_ID_1
        lstN43_ID(2) = lstN43_ID_2
        lstN43_ID(3) = lstN43_ID_3
        lstN43_ID(4) = lstN43_ID_4
        lstN43_ID(5) = lstN43_ID_5
        lstN43_ID(6) = lstN43_ID_6
        lstN43_ID(7) = lstN43_ID_7

        ' ID group 44 relates to code N44 on row 156.
        lstN44_ID(0) = lstN44_ID_0
        lstN44_ID(1) = lstN44_ID_1
        lstN44_ID(2) = lstN44_ID_2
        lstN44_ID(3) = lstN44_ID_3
        lstN44_ID(4) = lstN44_ID_4
        lstN44_ID(5) = lstN44_ID_5
        lstN44_ID(6) = lstN44_ID_6
        lstN44_ID(7) = lstN44_ID_7

        ' ID group 45 relates to code N45 on row 157.
        lstN45_ID(0) = lstN45_ID_0
        lstN45_ID(1) = lstN45_ID_1
        lstN45_ID(2) = lstN45_ID_2
        lstN45_ID(3) = lstN45_ID_3
        lstN45_ID(4) = lstN45_ID_4
        lstN45_ID(5) = lstN45_ID_5
        lstN45_ID(6) = lstN45_ID_6
        lstN45_ID(7) = lstN45_ID_7

        ' ID group 46 relates to code N46 on row 158.
        lstN46_ID(0) = lstN46_ID_0
        lstN46_ID(1) = lstN46_ID_1
        lstN46_ID(2) = lstN46_ID_2
        lstN46_ID(3) = lstN46_ID_3
        lstN46_ID(4) = lstN46_ID_4
        lstN46_ID(5) = lstN46_ID_5
        lstN46_ID(6) = lstN46_ID_6
        lstN46_ID(7) = lstN46_ID_7

        ' ID group 47 relates to code N47 on row 159.
        lstN47_ID(0) = lstN47_ID_0
        lstN47_ID(1) = lstN47_ID_1
        lstN47_ID(2) = lstN47_ID_2
        lstN47_ID(3) = lstN47_ID_3
        lstN47_ID(4) = lstN47_ID_4
        lstN47_ID(5) = lstN47_ID_5
        lstN47_ID(6) = lstN47_ID_6
        lstN47_ID(7) = lstN47_ID_7

        ' ID group 48 relates to code N48 on row 160.
        lstN48_ID(0) = lstN48_ID_0
        lstN48_ID(1) = lstN48_ID_1
        lstN48_ID(2) = lstN48_ID_2
        lstN48_ID(3) = lstN48_ID_3
        lstN48_ID(4) = lstN48_ID_4
        lstN48_ID(5) = lstN48_ID_5
        lstN48_ID(6) = lstN48_ID_6
        lstN48_ID(7) = lstN48_ID_7

        ' ID group 49 relates to code N49 on row 161.
        lstN49_ID(0) = lstN49_ID_0
        lstN49_ID(1) = lstN49_ID_1
        lstN49_ID(2) = lstN49_ID_2
        lstN49_ID(3) = lstN49_ID_3
        lstN49_ID(4) = lstN49_ID_4
        lstN49_ID(5) = lstN49_ID_5
        lstN49_ID(6) = lstN49_ID_6
        lstN49_ID(7) = lstN49_ID_7

        ' The last N ID group, 50, mirrors lstN50. Both stop at the same number as the N codes in
        ' flexNeedLen.
        lstN50_ID(0) = lstN50_ID_0
        lstN50_ID(1) = lstN50_ID_1
        lstN50_ID(2) = lstN50_ID_2
        lstN50_ID(3) = lstN50_ID_3
        lstN50_ID(4) = lstN50_ID_4
        lstN50_ID(5) = lstN50_ID_5
        lstN50_ID(6) = lstN50_ID_6
        lstN50_ID(7) = lstN50_ID_7


        ' lstS_ID mirrors lstS in the same way, groups 0 to 30 with indexes 0 to 7.
        lstS0_ID(0) = lstS0_ID_0
        ' lstS0_ID(0) is set above, and these are slots 1 to 7 of group 0, the twin of lstS0 for
        ' code S0 on row 12.
        lstS0_ID(1) = lstS0_ID_1
        lstS0_ID(2) = lstS0_ID_2
        lstS0_ID(3) = lstS0_ID_3
        lstS0_ID(4) = lstS0_ID_4
        lstS0_ID(5) = lstS0_ID_5
        lstS0_ID(6) = lstS0_ID_6
        lstS0_ID(7) = lstS0_ID_7

        ' ID group 1 is the twin of lstS1, and both relate to code S1 on row 13.
        lstS1_ID(0) = lstS1_ID_0
        lstS1_ID(1) = lstS1_ID_1
        lstS1_ID(2) = lstS1_ID_2
        lstS1_ID(3) = lstS1_ID_3
        lstS1_ID(4) = lstS1_ID_4
        lstS1_ID(5) = lstS1_ID_5
        lstS1_ID(6) = lstS1_ID_6
        lstS1_ID(7) = lstS1_ID_7

        ' S ID groups 2 to 15 line up with flexNeedLen rows 54 to 67, starting with S2 on row 54.
        lstS2_ID(0) = lstS2_ID_0
        lstS2_ID(1) = lstS2_ID_1
        lstS2_ID(2) = lstS2_ID_2
        lstS2_ID(3) = lstS2_ID_3
        lstS2_ID(4) = lstS2_ID_4
        lstS2_ID(5) = lstS2_ID_5
        lstS2_ID(6) = lstS2_ID_6
        lstS2_ID(7) = lstS2_ID_7

        ' S ID group 3 relates to code S3 on row 55.
        lstS3_ID(0) = lstS3_ID_0
        lstS3_ID(1) = lstS3_ID_1
        lstS3_ID(2) = lstS3_ID_2
        lstS3_ID(3) = lstS3_ID_3
        lstS3_ID(4) = lstS3_ID_4
        lstS3_ID(5) = lstS3_ID_5
        lstS3_ID(6) = lstS3_ID_6
        lstS3_ID(7) = lstS3_ID_7

        ' S ID group 4 relates to code S4 on row 56.
        lstS4_ID(0) = lstS4_ID_0
        lstS4_ID(1) = lstS4_ID_1
        lstS4_ID(2) = lstS4_ID_2
        lstS4_ID(3) = lstS4_ID_3
        lstS4_ID(4) = lstS4_ID_4
        lstS4_ID(5) = lstS4_ID_5
        lstS4_ID(6) = lstS4_ID_6
        lstS4_ID(7) = lstS4_ID_7

        ' S ID group 5 relates to code S5 on row 57.
        lstS5_ID(0) = lstS5_ID_0
        lstS5_ID(1) = lstS5_ID_1
        lstS5_ID(2) = lstS5_ID_2
        lstS5_ID(3) = lstS5_ID_3
        lstS5_ID(4) = lstS5_ID_4
        lstS5_ID(5) = lstS5_ID_5
        lstS5_ID(6) = lstS5_ID_6
        lstS5_ID(7) = lstS5_ID_7

        ' S ID group 6 relates to code S6 on row 58.
        lstS6_ID(0) = lstS6_ID_0
        lstS6_ID(1) = lstS6_ID_1
        lstS6_ID(2) = lstS6_ID_2
        lstS6_ID(3) = lstS6_ID_3
        lstS6_ID(4) = lstS6_ID_4
        lstS6_ID(5) = lstS6_ID_5
        lstS6_ID(6) = lstS6_ID_6
        lstS6_ID(7) = lstS6_ID_7

        ' S ID group 7 relates to code S7 on row 59.
        lstS7_ID(0) = lstS7_ID_0
        lstS7_ID(1) = lstS7_ID_1
        lstS7_ID(2) = lstS7_ID_2
        lstS7_ID(3) = lstS7_ID_3
        lstS7_ID(4) = lstS7_ID_4
        lstS7_ID(5) = lstS7_ID_5
        lstS7_ID(6) = lstS7_ID_6
        lstS7_ID(7) = lstS7_ID_7

        ' S ID group 8 relates to code S8 on row 60.
        lstS8_ID(0) = lstS8_ID_0
        lstS8_ID(1) = lstS8_ID_1
        lstS8_ID(2) = lstS8_ID_2
        lstS8_ID(3) = lstS8_ID_3
        lstS8_ID(4) = lstS8_ID_4
        lstS8_ID(5) = lstS8_ID_5
        lstS8_ID(6) = lstS8_ID_6
        lstS8_ID(7) = lstS8_ID_7

        ' S ID group 9 relates to code S9 on row 61.
        lstS9_ID(0) = lstS9_ID_0
        lstS9_ID(1) = lstS9_ID_1
        lstS9_ID(2) = lstS9_ID_2
        lstS9_ID(3) = lstS9_ID_3
        lstS9_ID(4) = lstS9_ID_4
        lstS9_ID(5) = lstS9_ID_5
        lstS9_ID(6) = lstS9_ID_6
        lstS9_ID(7) = lstS9_ID_7

        ' S ID group 10 relates to code S10 on row 62.
        lstS10_ID(0) = lstS10_ID_0
        lstS10_ID(1) = lstS10_ID_1
        lstS10_ID(2) = lstS10_ID_2
        lstS10_ID(3) = lstS10_ID_3
        lstS10_ID(4) = lstS10_ID_4
        lstS10_ID(5) = lstS10_ID_5
        lstS10_ID(6) = lstS10_ID_6
        lstS10_ID(7) = lstS10_ID_7


        ' S ID group 11 relates to code S11 on row 63.
        lstS11_ID(0) = lstS11_ID_0
        lstS11_ID(1) = lstS11_ID_1
        lstS11_ID(2) = lstS11_ID_2
        lstS11_ID(3) = lstS11_ID_3
        lstS11_ID(4) = lstS11_ID_4
        lstS11_ID(5) = lstS11_ID_5
        lstS11_ID(6) = lstS11_ID_6
        lstS11_ID(7) = lstS11_ID_7

        ' S ID group 12 relates to code S12 on row 64.
        lstS12_ID(0) = lstS12_ID_0
        lstS12_ID(1) = lstS12_ID_1
        lstS12_ID(2) = lstS12_ID_2
        lstS12_ID(3) = lstS12_ID_3
        lstS12_ID(4) = lstS12_ID_4
        lstS12_ID(5) = lstS12_ID_5
        lstS12_ID(6) = lstS12_ID_6
        lstS12_ID(7) = lstS12_ID_7

        ' S ID group 13 relates to code S13 on row 65.
        lstS13_ID(0) = lstS13_ID_0
        lstS13_ID(1) = lstS13_ID_1
        lstS13_ID(2) = lstS13_ID_2
        lstS13_ID(3) = lstS13_ID_3
        lstS13_ID(4) = lstS13_ID_4
        lstS13_ID(5) = lstS13_ID_5
        lstS13_ID(6) = lstS13_ID_6
        lstS13_ID(7) = lstS13_ID_7

        ' S ID group 14 relates to code S14 on row 66.
        lstS14_ID(0) = lstS14_ID_0
        lstS14_ID(1) = lstS14_ID_1
        lstS14_ID(2) = lstS14_ID_2
        lstS14_ID(3) = lstS14_ID_3
        lstS14_ID(4) = lstS14_ID_4
        lstS14_ID(5) = lstS14_ID_5
        lstS14_ID(6) = lstS14_ID_6
        lstS14_ID(7) = lstS14_ID_7

        ' S ID group 15 relates to code S15 on row 67, the end of the early S block.
        lstS15_ID(0) = lstS15_ID_0
        lstS15_ID(1) = lstS15_ID_1
        lstS15_ID(2) = lstS15_ID_2
        lstS15_ID(3) = lstS15_ID_3
        lstS15_ID(4) = lstS15_ID_4
        lstS15_ID(5) = lstS15_ID_5
        lstS15_ID(6) = lstS15_ID_6
        lstS15_ID(7) = lstS15_ID_7

        ' S ID groups 16 to 30 line up with rows 128 to 142, starting with S16 on row 128.
        lstS16_ID(0) = lstS16_ID_0
        lstS16_ID(1) = lstS16_ID_1
        lstS16_ID(2) = lstS16_ID_2
        lstS16_ID(3) = lstS16_ID_3
        lstS16_ID(4) = lstS16_ID_4
        lstS16_ID(5) = lstS16_ID_5
        lstS16_ID(6) = lstS16_ID_6
        lstS16_ID(7) = lstS16_ID_7

        ' S ID group 17 relates to code S17 on row 129.
        lstS17_ID(0) = lstS17_ID_0
        lstS17_ID(1) = lstS17_ID_1
        lstS17_ID(2) = lstS17_ID_2
        lstS17_ID(3) = lstS17_ID_3
        lstS17_ID(4) = lstS17_ID_4
        lstS17_ID(5) = lstS17_ID_5
        lstS17_ID(6) = lstS17_ID_6
        lstS17_ID(7) = lstS17_ID_7

        ' S ID group 18 relates to code S18 on row 130.
        lstS18_ID(0) = lstS18_ID_0
        lstS18_ID(1) = lstS18_ID_1
        lstS18_ID(2) = lstS18_ID_2
        lstS18_ID(3) = lstS18_ID_3
        lstS18_ID(4) = lstS18_ID_4
        lstS18_ID(5) = lstS18_ID_5
        lstS18_ID(6) = lstS18_ID_6
        lstS18_ID(7) = lstS18_ID_7

        ' S ID group 19 relates to code S19 on row 131.
        lstS19_ID(0) = lstS19_ID_0
        lstS19_ID(1) = lstS19_ID_1
        lstS19_ID(2) = lstS19_ID_2
        lstS19_ID(3) = lstS19_ID_3
        lstS19_ID(4) = lstS19_ID_4
        lstS19_ID(5) = lstS19_ID_5
        lstS19_ID(6) = lstS19_ID_6
        lstS19_ID(7) = lstS19_ID_7

        ' S ID group 20 relates to code S20 on row 132.
        lstS20_ID(0) = lstS20_ID_0
        lstS20_ID(1) = lstS20_ID_1
        lstS20_ID(2) = lstS20_ID_2
        lstS20_ID(3) = lstS20_ID_3
        lstS20_ID(4) = lstS20_ID_4
        lstS20_ID(5) = lstS20_ID_5
        lstS20_ID(6) = lstS20_ID_6
        lstS20_ID(7) = lstS20_ID_7

        ' S ID group 21 relates to code S21 on row 133.
        lstS21_ID(0) = lstS21_ID_0
        lstS21_ID(1) = lstS21_ID_1
        lstS21_ID(2) = lstS21_ID_2
        lstS21_ID(3) = lstS21_ID_3
        lstS21_ID(4) = lstS21_ID_4
        lstS21_ID(5) = lstS21_ID_5
        lstS21_ID(6) = lstS21_ID_6
        lstS21_ID(7) = lstS21_ID_7

        ' S ID group 22 relates to code S22 on row 134.
        lstS22_ID(0) = lstS22_ID_0
        lstS22_ID(1) = lstS22_ID_1
        lstS22_ID(2) = lstS22_ID_2
        lstS22_ID(3) = lstS22_ID_3
        lstS22_ID(4) = lstS22_ID_4
        lstS22_ID(5) = lstS22_ID_5
        lstS22_ID(6) = lstS22_ID_6
        lstS22_ID(7) = lstS22_ID_7

        ' S ID group 23 relates to code S23 on row 135.
        lstS23_ID(0) = lstS23_ID_0
        lstS23_ID(1) = lstS23_ID_1
        lstS23_ID(2) = lstS23_ID_2
        lstS23_ID(3) = lstS23_ID_3
        lstS23_ID(4) = lstS23_ID_4
        lstS23_ID(5) = lstS23_ID_5
        lstS23_ID(6) = lstS23_ID_6
        lstS23_ID(7) = lstS23_ID_7

        ' S ID group 24 relates to code S24 on row 136.
        lstS24_ID(0) = lstS24_ID_0
        lstS24_ID(1) = lstS24_ID_1
        lstS24_ID(2) = lstS24_ID_2
        lstS24_ID(3) = lstS24_ID_3
        lstS24_ID(4) = lstS24_ID_4
        lstS24_ID(5) = lstS24_ID_5
        lstS24_ID(6) = lstS24_ID_6
        lstS24_ID(7) = lstS24_ID_7

        ' S ID group 25 relates to code S25 on row 137.
        lstS25_ID(0) = lstS25_ID_0
        lstS25_ID(1) = lstS25_ID_1
        lstS25_ID(2) = lstS25_ID_2
        lstS25_ID(3) = lstS25_ID_3
        lstS25_ID(4) = lstS25_ID_4
        lstS25_ID(5) = lstS25_ID_5
        lstS25_ID(6) = lstS25_ID_6
        lstS25_ID(7) = lstS25_ID_7

        ' S ID group 26 relates to code S26 on row 138.
        lstS26_ID(0) = lstS26_ID_0
        lstS26_ID(1) = lstS26_ID_1
        lstS26_ID(2) = lstS26_ID_2
        lstS26_ID(3) = lstS26_ID_3
        lstS26_ID(4) = lstS26_ID_4
        lstS26_ID(5) = lstS26_ID_5
        lstS26_ID(6) = lstS26_ID_6
        lstS26_ID(7) = lstS26_ID_7

        ' S ID group 27 relates to code S27 on row 139.
        lstS27_ID(0) = lstS27_ID_0
        lstS27_ID(1) = lstS27_ID_1
        lstS27_ID(2) = lstS27_ID_2
        lstS27_ID(3) = lstS27_ID_3
        lstS27_ID(4) = lstS27_ID_4
        lstS27_ID(5) = lstS27_ID_5
        lstS27_ID(6) = lstS27_ID_6
        lstS27_ID(7) = lstS27_ID_7

        ' S ID group 28 relates to code S28 on row 140.
        lstS28_ID(0) = lstS28_ID_0
        lstS28_ID(1) = lstS28_ID_1
        lstS28_ID(2) = lstS28_ID_2
        lstS28_ID(3) = lstS28_ID_3
        lstS28_ID(4) = lstS28_ID_4
        lstS28_ID(5) = lstS28_ID_5
        lstS28_ID(6) = lstS28_ID_6
        lstS28_ID(7) = lstS28_ID_7

        ' S ID group 29 relates to code S29 on row 141.
        lstS29_ID(0) = lstS29_ID_0
        lstS29_ID(1) = lstS29_ID_1
        lstS29_ID(2) = lstS29_ID_2
        lstS29_ID(3) = lstS29_ID_3
        lstS29_ID(4) = lstS29_ID_4
        lstS29_ID(5) = lstS29_ID_5
        lstS29_ID(6) = lstS29_ID_6
        lstS29_ID(7) = lstS29_ID_7

        ' lstS30_ID is the last control array filled, and the grid setup starts right after its
        ' eighth slot.
        lstS30_ID(0) = lstS30_ID_0
        lstS30_ID(1) = lstS30_ID_1
        lstS30_ID(2) = lstS30_ID_2
        lstS30_ID(3) = lstS30_ID_3
        lstS30_ID(4) = lstS30_ID_4
        lstS30_ID(5) = lstS30_ID_5
        lstS30_ID(6) = lstS30_ID_6
        lstS30_ID(7) = lstS30_ID_7


        '-----------------------
        '必要ダクト長さの一覧
        '-----------------------
        With flexNeedLen
            '行をセットします。
            .Rows.Count = 68
            ' Only this count takes effect, because it replaces the count set just before it. The
            ' 163 rows are one fixed header row plus data rows 1 to 162, and row 162 is the last
            ' row written below (code N50). Adding a duct type means raising this count first.
            ' Otherwise SetData on the new row index falls outside the grid.
            .Rows.Count = 163
            '列をセットします。
            .Cols.Count = 19
            '固定する行の設定をします。
            .Rows.Fixed = 1
            '固定する列の設定をします。
            .Cols.Fixed = 2
            'ヘッダーデータをセットします。
            .SetData(0, 0, "")
            ' Row 0 is the single fixed header row. Columns 0 and 1 are fixed, so the code and
            ' name stay in place while the diameter columns scroll.
            .SetData(0, 1, "ﾀﾞｸﾄ種類")
            ' Columns 2 to 9 hold eight diameters from φ300 down to φ50, one per column. A
            ' diameter at position d (0 for φ300 through 7 for φ50) sits in column 2 + d. For
            ' example, φ100 is d = 5, in column 7.
            .SetData(0, 2, "φ300")
            ' The headers run in descending order, so a larger column index means a smaller
            ' diameter. φ250 is d = 1, in column 3.
            .SetData(0, 3, "φ250")
            .SetData(0, 4, "φ200")
            .SetData(0, 5, "φ150")
            .SetData(0, 6, "φ125")
            .SetData(0, 7, "φ100")
            .SetData(0, 8, "φ75")
            ' φ50 in column 9 is d = 7, the last of the first set, and the spacer follows in
            ' column 10.
            .SetData(0, 9, "φ50")
            ' Column 10 separates the two diameter sets. Its header is blank, and it is one width
            ' unit wide.
            .SetData(0, 10, "  ")
            ' Columns 11 to 18 repeat the same eight diameters in the same order, so the matching
            ' column is 11 + d. φ100 is column 16, nine columns to the right of its column 7 in
            ' the first set.
            .SetData(0, 11, "φ300")
            .SetData(0, 12, "φ250")
            .SetData(0, 13, "φ200")
            .SetData(0, 14, "φ150")
            .SetData(0, 15, "φ125")
            .SetData(0, 16, "φ100")
            .SetData(0, 17, "φ75")
            ' Column 18 is the last index that Cols.Count = 19 allows (0 to 18), so the two
            ' diameter sets and the spacer fill the grid exactly.
            .SetData(0, 18, "φ50")

            '列の幅を設定します。
            .Cols(0).WidthDisplay = 0
            ' Column 0 has zero width, so the codes are out of view but remain in the cells for
            ' lookup by code.
            .Cols(0).WidthDisplay = 0
            ' Widths are multiples of lblDummy.Width, so they follow that label's width. With
            ' lblDummy 10 pixels wide, the name column is 120, each of the sixteen diameter
            ' columns is 30, and the spacer is 10. That makes 610 pixels beyond the hidden code
            ' column.
            .Cols(1).WidthDisplay = lblDummy.Width * 12
            ' Each product is worked out once, when the line runs, so a later change to
            ' lblDummy.Width leaves these columns as they are. Users can still drag the widths,
            ' since column resizing is allowed further down.
            .Cols(2).WidthDisplay = lblDummy.Width * 3
            .Cols(3).WidthDisplay = lblDummy.Width * 3
            .Cols(4).WidthDisplay = lblDummy.Width * 3
            .Cols(5).WidthDisplay = lblDummy.Width * 3
            .Cols(6).WidthDisplay = lblDummy.Width * 3
            .Cols(7).WidthDisplay = lblDummy.Width * 3
            .Cols(8).WidthDisplay = lblDummy.Width * 3
            .Cols(9).WidthDisplay = lblDummy.Width * 3
            ' The spacer is one unit wide, a third of a diameter column: 10 pixels against 30 with
            ' a 10-pixel lblDummy.
            .Cols(10).WidthDisplay = lblDummy.Width * 1
            .Cols(11).WidthDisplay = lblDummy.Width * 3
            .Cols(12).WidthDisplay = lblDummy.Width * 3
            .Cols(13).WidthDisplay = lblDummy.Width * 3
            .Cols(14).WidthDisplay = lblDummy.Width * 3
            .Cols(15).WidthDisplay = lblDummy.Width * 3
            .Cols(16).WidthDisplay = lblDummy.Width * 3
            .Cols(17).WidthDisplay = lblDummy.Width * 3
            ' Column 18 gets the same three units as column 9, so both diameter sets show at the
            ' same width.
            .Cols(18).WidthDisplay = lblDummy.Width * 3

            '選択モードを変えます。
            .SelectionMode = SelectionModeEnum.Cell
            ' FocusRectEnum.None draws no frame on the current cell. With cell selection, only the
            ' selection highlight marks it.
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            '列のサイズ変更を許可します。
            .AllowResizing = AllowResizingEnum.Columns
            '列見出しにデータをセットします。
            .SetData(1, 0, "D0")
            ' Column 0 holds the duct type code for each row, and that code is what ties a row to
            ' a type. Rows 1 to 19 follow an irregular order (D0, D1, D2, F0, F2TF, F1, N0, N1,
            ' N2, H0, H1, S0, S1, D3, D4, N3, N4, F2, F3). After them the codes run in contiguous
            ' blocks up to row 162. Code that finds a row by fixed index relies on this layout,
            ' and inserting a row shifts every later index.
            .SetData(2, 0, "D1")
            ' D0 to D2 are on rows 1 to 3, so for these three codes row = n + 1.
            .SetData(3, 0, "D2")
            .SetData(4, 0, "F0")
            ' F2TF sits between F0 and F1 as row 5, while F2 itself is further down at row 18.
            .SetData(5, 0, "F2TF")
            ' F1 lands on row 6, one below F2TF, so F0 and F1 are not on adjacent rows.
            .SetData(6, 0, "F1")
            ' N0 to N2 are on rows 7 to 9, so for them row = n + 7.
            .SetData(7, 0, "N0")
            .SetData(8, 0, "N1")
            .SetData(9, 0, "N2")
            ' Only H0 and H1 appear before row 98. flexNeedLen has no rows for H2 to H15, so the H
            ' codes jump from row 11 to H16 on row 98.
            .SetData(10, 0, "H0")
            .SetData(11, 0, "H1")
            ' S0 and S1 take rows 12 and 13.
            .SetData(12, 0, "S0")
            .SetData(13, 0, "S1")
            ' D3 and D4 resume the D codes after D2 on row 3, with ten rows of other codes in
            ' between.
            .SetData(14, 0, "D3")
            .SetData(15, 0, "D4")
            ' N3 and N4 take rows 16 and 17, continuing N2 from row 9.
            .SetData(16, 0, "N3")
            .SetData(17, 0, "N4")
            ' F2 and F3 take rows 18 and 19. F2 here and F2TF on row 5 are separate cell values,
            ' so a search for the exact text "F2" matches row 18, not row 5.
            .SetData(18, 0, "F2")
            ' Row 19 ends the irregular opening run, and every later code row follows one of the
            ' block formulas.
            .SetData(19, 0, "F3")
            ' D5 to D15 sit at row = 15 + n, so D5 is row 20 and D15 is row 30. D3 and D4 come
            ' earlier, at rows 14 and 15.
            .SetData(20, 0, "D5")
            ' D6 lands on row 21 (15 + 6).
            .SetData(21, 0, "D6")
            .SetData(22, 0, "D7")
            .SetData(23, 0, "D8")
            .SetData(24, 0, "D9")
            ' D10 lands on row 25 (15 + 10). Two-digit numbers keep the same one-row step.
            .SetData(25, 0, "D10")
            .SetData(26, 0, "D11")
            .SetData(27, 0, "D12")
            .SetData(28, 0, "D13")
            .SetData(29, 0, "D14")
            ' D15 on row 30 ends the D block, and the F block starts on the next row.
            .SetData(30, 0, "D15")
            ' F4 to F15 sit at row = 27 + n, rows 31 to 42. F2 and F3 are earlier, at rows 18 and
            ' 19.
            .SetData(31, 0, "F4")
            ' F5 lands on row 32 (27 + 5).
            .SetData(32, 0, "F5")
            .SetData(33, 0, "F6")
            .SetData(34, 0, "F7")
            .SetData(35, 0, "F8")
            .SetData(36, 0, "F9")
            .SetData(37, 0, "F10")
            .SetData(38, 0, "F11")
            .SetData(39, 0, "F12")
            .SetData(40, 0, "F13")
            .SetData(41, 0, "F14")
            ' F15 on row 42 ends the block, and F16 comes 71 rows later, on row 113.
            .SetData(42, 0, "F15")
            ' N5 to N15 sit at row = 38 + n, rows 43 to 53.
            .SetData(43, 0, "N5")
            ' N6 lands on row 44 (38 + 6).
            .SetData(44, 0, "N6")
            .SetData(45, 0, "N7")
            .SetData(46, 0, "N8")
            .SetData(47, 0, "N9")
            .SetData(48, 0, "N10")
            .SetData(49, 0, "N11")
            .SetData(50, 0, "N12")
            .SetData(51, 0, "N13")
            .SetData(52, 0, "N14")
            ' N15 on row 53 closes this N block, and N16 is on row 83.
            .SetData(53, 0, "N15")
            ' S2 to S15 sit at row = 52 + n, rows 54 to 67. S0 and S1 are at rows 12 and 13.
            .SetData(54, 0, "S2")
            ' S3 lands on row 55 (52 + 3).
            .SetData(55, 0, "S3")
            .SetData(56, 0, "S4")
            .SetData(57, 0, "S5")
            .SetData(58, 0, "S6")
            .SetData(59, 0, "S7")
            .SetData(60, 0, "S8")
            .SetData(61, 0, "S9")
            .SetData(62, 0, "S10")
            .SetData(63, 0, "S11")
            .SetData(64, 0, "S12")
            .SetData(65, 0, "S13")
            .SetData(66, 0, "S14")
            ' S15 on row 67 closes the early blocks. Rows 0 to 67 are exactly the 68 rows of the
            ' first Rows.Count assignment.
            .SetData(67, 0, "S15")
            ' From here on each letter gets fifteen rows for numbers 16 to 30, in the order D, N,
            ' H, F, S. The row is 68 + 15 × k + (n − 16), with k = 0 for D through 4 for S. For
            ' example, H20 has k = 2 and lands at 68 + 30 + 4 = row 102, and S30 lands at row 142.
            .SetData(68, 0, "D16")
            .SetData(69, 0, "D17")
            .SetData(70, 0, "D18")
            .SetData(71, 0, "D19")
            .SetData(72, 0, "D20")
            .SetData(73, 0, "D21")
            .SetData(74, 0, "D22")
            .SetData(75, 0, "D23")
            .SetData(76, 0, "D24")
            .SetData(77, 0, "D25")
            .SetData(78, 0, "D26")
            .SetData(79, 0, "D27")
            .SetData(80, 0, "D28")
            .SetData(81, 0, "D29")
            .SetData(82, 0, "D30")
            ' N16 starts the second fifteen-row block (k = 1), at 68 + 15 = row 83.
            .SetData(83, 0, "N16")
            .SetData(84, 0, "N17")
            .SetData(85, 0, "N18")
            .SetData(86, 0, "N19")
            .SetData(87, 0, "N20")
            .SetData(88, 0, "N21")
            .SetData(89, 0, "N22")
            .SetData(90, 0, "N23")
            .SetData(91, 0, "N24")
            .SetData(92, 0, "N25")
            .SetData(93, 0, "N26")
            .SetData(94, 0, "N27")
            .SetData(95, 0, "N28")
            .SetData(96, 0, "N29")
            .SetData(97, 0, "N30")
            ' H16 (k = 2) at row 98 is the first H row after H1 on row 11.
            .SetData(98, 0, "H16")
            .SetData(99, 0, "H17")
            .SetData(100, 0, "H18")
            .SetData(101, 0, "H19")
            .SetData(102, 0, "H20")
            .SetData(103, 0, "H21")
            .SetData(104, 0, "H22")
            .SetData(105, 0, "H23")
            .SetData(106, 0, "H24")
            .SetData(107, 0, "H25")
            .SetData(108, 0, "H26")
            .SetData(109, 0, "H27")
            .SetData(110, 0, "H28")
            .SetData(111, 0, "H29")
            .SetData(112, 0, "H30")
            ' F16 (k = 3) lands on 68 + 45 = row 113.
            .SetData(113, 0, "F16")
            .SetData(114, 0, "F17")
            .SetData(115, 0, "F18")
            .SetData(116, 0, "F19")
            .SetData(117, 0, "F20")
            .SetData(118, 0, "F21")
            .SetData(119, 0, "F22")
            .SetData(120, 0, "F23")
            .SetData(121, 0, "F24")
            .SetData(122, 0, "F25")
            .SetData(123, 0, "F26")
            .SetData(124, 0, "F27")
            .SetData(125, 0, "F28")
            .SetData(126, 0, "F29")
            .SetData(127, 0, "F30")
            ' S16 (k = 4) lands on 68 + 60 = row 128.
            .SetData(128, 0, "S16")
            .SetData(129, 0, "S17")
            .SetData(130, 0, "S18")
            .SetData(131, 0, "S19")
            .SetData(132, 0, "S20")
            .SetData(133, 0, "S21")
            .SetData(134, 0, "S22")
            .SetData(135, 0, "S23")
            .SetData(136, 0, "S24")
            .SetData(137, 0, "S25")
            .SetData(138, 0, "S26")
            .SetData(139, 0, "S27")
            .SetData(140, 0, "S28")
            .SetData(141, 0, "S29")
            ' This closes the fifteen-row blocks, which span 75 rows (68 to 142): five letters of
            ' fifteen codes each.
            .SetData(142, 0, "S30")

            ' N31 to N50 fill the last twenty rows, at row = 112 + n. N31 is row 143 and N50 is
            ' row 162, which is why the grid needs 163 rows.
            .SetData(143, 0, "N31")
            ' N32 lands on row 144 (112 + 32).
            .SetData(144, 0, "N32")
            .SetData(145, 0, "N33")
            .SetData(146, 0, "N34")
            .SetData(147, 0, "N35")
            .SetData(148, 0, "N36")
            .SetData(149, 0, "N37")
            .SetData(150, 0, "N38")
            .SetData(151, 0, "N39")
            .SetData(152, 0, "N40")
            ' N41 lands on row 153 (112 + 41).
            .SetData(153, 0, "N41")
            .SetData(154, 0, "N42")
            .SetData(155, 0, "N43")
            .SetData(156, 0, "N44")
            .SetData(157, 0, "N45")
            .SetData(158, 0, "N46")
            .SetData(159, 0, "N47")
            .SetData(160, 0, "N48")
            .SetData(161, 0, "N49")
            .SetData(162, 0, "N50")

            ' Column 1 shows the name looked up, in the "DuctSyu" category, for the same code that
            ' column 0 holds on that row. Each call's code argument must equal the column 0 code
            ' of its row. A mismatch shows one type's name beside another type's code. When a row
            ' is added, this block and the column 0 block both need it at the same row index.
            .SetData(1, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D0"))
            ' Each of the 162 data rows gets exactly one lookup in this block, and every lookup
            ' runs each time InitiailizeControl runs.
            .SetData(2, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D1"))
            .SetData(3, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D2"))
            .SetData(4, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F0"))
            ' This name lands in row 5, the F2TF row that is hidden below.
            .SetData(5, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F2TF"))
            ' Row 6 takes F1's name, matching row 6's code. The name block repeats the code
            ' block's irregular order row for row, so the two blocks can be checked against each
            ' other line by line.
            .SetData(6, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F1"))
            .SetData(7, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N0"))
            .SetData(8, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N1"))
            .SetData(9, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N2"))
            .SetData(10, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H0"))
            .SetData(11, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H1"))
            .SetData(12, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S0"))
            .SetData(13, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S1"))
            .SetData(14, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D3"))
            .SetData(15, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D4"))
            .SetData(16, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N3"))
            .SetData(17, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N4"))
            .SetData(18, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F2"))
            .SetData(19, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F3"))
            ' D5's name goes to row 20, the same row as its code, and rows 20 to 30 follow 15 + n
            ' here too.
            .SetData(20, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D5"))
            .SetData(21, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D6"))
            .SetData(22, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D7"))
            .SetData(23, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D8"))
            .SetData(24, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D9"))
            .SetData(25, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D10"))
            .SetData(26, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D11"))
            .SetData(27, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D12"))
            .SetData(28, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D13"))
            .SetData(29, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D14"))
            .SetData(30, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D15"))
            ' F4's name goes to row 31 (27 + 4).
            .SetData(31, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F4"))
            .SetData(32, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F5"))
            .SetData(33, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F6"))
            .SetData(34, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F7"))
            .SetData(35, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F8"))
            .SetData(36, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F9"))
            .SetData(37, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F10"))
            .SetData(38, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F11"))
            .SetData(39, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F12"))
            .SetData(40, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F13"))
            .SetData(41, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F14"))
            .SetData(42, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F15"))
            ' N5's name goes to row 43 (38 + 5).
            .SetData(43, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N5"))
            .SetData(44, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N6"))
            .SetData(45, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N7"))
            .SetData(46, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N8"))
            .SetData(47, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N9"))
            .SetData(48, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N10"))
            .SetData(49, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N11"))
            .SetData(50, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N12"))
            .SetData(51, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N13"))
            .SetData(52, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N14"))
            .SetData(53, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N15"))
            ' S2's name goes to row 54 (52 + 2).
            .SetData(54, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S2"))
            .SetData(55, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S3"))
            .SetData(56, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S4"))
            .SetData(57, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S5"))
            .SetData(58, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S6"))
            .SetData(59, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S7"))
            .SetData(60, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S8"))
            .SetData(61, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S9"))
            .SetData(62, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S10"))
            .SetData(63, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S11"))
            .SetData(64, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S12"))
            .SetData(65, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S13"))
            .SetData(66, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S14"))
            .SetData(67, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S15"))
            ' D16's name goes to row 68, the first row of the fifteen-row blocks.
            .SetData(68, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D16"))
            .SetData(69, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D17"))
            .SetData(70, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D18"))
            .SetData(71, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D19"))
            .SetData(72, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D20"))
            .SetData(73, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D21"))
            .SetData(74, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D22"))
            .SetData(75, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D23"))
            .SetData(76, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D24"))
            .SetData(77, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D25"))
            .SetData(78, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D26"))
            .SetData(79, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D27"))
            .SetData(80, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D28"))
            .SetData(81, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D29"))
            .SetData(82, 1, basFigure.SetCodeFiguretoName("DuctSyu", "D30"))
            ' N16's name goes to row 83, the start of the second fifteen-row block.
            .SetData(83, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N16"))
            .SetData(84, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N17"))
            .SetData(85, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N18"))
            .SetData(86, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N19"))
            .SetData(87, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N20"))
            .SetData(88, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N21"))
            .SetData(89, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N22"))
            .SetData(90, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N23"))
            .SetData(91, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N24"))
            .SetData(92, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N25"))
            .SetData(93, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N26"))
            .SetData(94, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N27"))
            .SetData(95, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N28"))
            .SetData(96, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N29"))
            .SetData(97, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N30"))
            ' H16's name goes to row 98, the first H name after H1 on row 11.
            .SetData(98, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H16"))
            .SetData(99, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H17"))
            .SetData(100, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H18"))
            .SetData(101, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H19"))
            .SetData(102, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H20"))
            .SetData(103, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H21"))
            .SetData(104, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H22"))
            .SetData(105, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H23"))
            .SetData(106, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H24"))
            .SetData(107, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H25"))
            .SetData(108, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H26"))
            .SetData(109, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H27"))
            .SetData(110, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H28"))
            .SetData(111, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H29"))
            .SetData(112, 1, basFigure.SetCodeFiguretoName("DuctSyu", "H30"))
            ' F16's name goes to row 113.
            .SetData(113, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F16"))
            .SetData(114, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F17"))
            .SetData(115, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F18"))
            .SetData(116, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F19"))
            .SetData(117, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F20"))
            .SetData(118, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F21"))
            .SetData(119, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F22"))
            .SetData(120, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F23"))
            .SetData(121, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F24"))
            .SetData(122, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F25"))
            .SetData(123, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F26"))
            .SetData(124, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F27"))
            .SetData(125, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F28"))
            .SetData(126, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F29"))
            .SetData(127, 1, basFigure.SetCodeFiguretoName("DuctSyu", "F30"))
            ' S16's name goes to row 128.
            .SetData(128, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S16"))
            .SetData(129, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S17"))
            .SetData(130, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S18"))
            .SetData(131, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S19"))
            .SetData(132, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S20"))
            .SetData(133, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S21"))
            .SetData(134, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S22"))
            .SetData(135, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S23"))
            .SetData(136, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S24"))
            .SetData(137, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S25"))
            .SetData(138, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S26"))
            .SetData(139, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S27"))
            .SetData(140, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S28"))
            .SetData(141, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S29"))
            ' S30's name closes the names for the fifteen-row blocks.
            .SetData(142, 1, basFigure.SetCodeFiguretoName("DuctSyu", "S30"))

            ' Names for N31 to N50 use the same row numbers as their codes above, 143 to 162.
            .SetData(143, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N31"))
            .SetData(144, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N32"))
            .SetData(145, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N33"))
            .SetData(146, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N34"))
            .SetData(147, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N35"))
            .SetData(148, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N36"))
            .SetData(149, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N37"))
            .SetData(150, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N38"))
            .SetData(151, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N39"))
            .SetData(152, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N40"))
            .SetData(153, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N41"))
            .SetData(154, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N42"))
            .SetData(155, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N43"))
            .SetData(156, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N44"))
            .SetData(157, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N45"))
            .SetData(158, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N46"))
            .SetData(159, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N47"))
            .SetData(160, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N48"))
            .SetData(161, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N49"))
            ' N50's name fills the last row, 162. After this line every data row from 1 to 162 has
            ' both a code and a name.
            .SetData(162, 1, basFigure.SetCodeFiguretoName("DuctSyu", "N50"))

            ' Row 5 is addressed by position. It stays tied to F2TF only while the code rows below
            ' keep their order.
            If gIni.intEcoMode = 0 Then
                .Rows(5).HeightDisplay = 0
            End If

            ' Row 5 carries code F2TF. This line hides it whatever intEcoMode holds, so the row is
            ' hidden in every mode. A height of 0 only suppresses display, so code that reads or
            ' writes row 5 by index still reaches its cells.
            .Rows(5).HeightDisplay = 0

        End With

        '---------------------------
        '各種スタイル
        '---------------------------
        Dim s_White As CellStyle = Me.flexNeedLen.Styles.Add("WhiteStyle")
        ' These styles are added to flexNeedLen only, under names. Other code that fetches them by
        ' name must use these exact strings.
        s_White.BackColor = Color.White
        ' A style added here is not applied to any cell in this method. It only becomes available
        ' by name.
        Dim s_Pink As CellStyle = Me.flexNeedLen.Styles.Add("PinkStyle")
        s_Pink.BackColor = Color.Pink
        ' CyanStyle is the third of the three background styles. All three are created the same
        ' way and differ only in the BackColor set here.
        Dim s_Cyan As CellStyle = Me.flexNeedLen.Styles.Add("CyanStyle")
        s_Cyan.BackColor = Color.Cyan


        '-----------------------
        '必要ダクト数のグリッド
        '-----------------------
        With Me.flexDuctList

            '行数を3に設定します。
            .Rows.Count = 3
            '列数をセットします。
            .Cols.Count = 13
            '固定する行の設定をします。
            .Rows.Fixed = 2
            '固定する列の設定をします。
            .Cols.Fixed = 10

            'ヘッダーデータをセットします。
            .SetData(0, 0, "")
            ' The grid has three rows with two of them fixed. Row 0 is the header, row 1 is a
            ' fixed totals row, and row 2 is the only scrolling row, so further part rows have to
            ' be added. Of the 13 columns, 0 to 9 are fixed and stay in place, and only columns 10
            ' to 12 scroll.
            .SetData(0, 1, "品番")
            ' Columns 1 to 5 carry the item headers and all lie within the ten fixed columns, so
            ' they stay in view while columns 10 to 12 scroll.
            .SetData(0, 2, "品名")
            .SetData(0, 3, "価格（税抜）")
            ' Column 4 gets only two width units, 20 pixels with a 10-pixel label, as narrow as
            ' columns 8 and 10.
            .SetData(0, 4, "長さ")
            .SetData(0, 5, "ﾀﾞｸﾄ径")
            ' Column 6's header is in row 0, above the "合計→" label set on row 1 in the same
            ' column.
            .SetData(0, 6, "数量")
            ' Row 1 is the second fixed row. This label in column 6 points to the totals to its
            ' right.
            .SetData(1, 6, "合計→")
            ' Columns 6 to 11 form three quantity and amount pairs: (6,7), (8,9) and (10,11). Each
            ' amount column sits directly right of its quantity column.
            .SetData(0, 7, "金額")
            ' Columns 8 and 9 hold the second pair, and with Cols.Fixed = 10 both stay fixed.
            .SetData(0, 8, "数量")
            .SetData(0, 9, "金額")
            ' The third pair, columns 10 and 11, lies past the fixed columns, so it is the only
            ' pair that scrolls.
            .SetData(0, 10, "数量")
            .SetData(0, 11, "金額")

            '列の幅を設定します。
            .Cols(0).WidthDisplay = 0
            ' Widths scale with lblDummy.Width as in flexNeedLen. With a 10-pixel label, the
            ' visible columns 1 to 11 add up to 430 pixels.
            .Cols(1).WidthDisplay = lblDummy.Width * 6
            ' Column 2 is the widest at eight units, 80 pixels with a 10-pixel label.
            .Cols(2).WidthDisplay = lblDummy.Width * 8
            .Cols(3).WidthDisplay = lblDummy.Width * 5
            .Cols(4).WidthDisplay = lblDummy.Width * 2
            .Cols(5).WidthDisplay = lblDummy.Width * 3
            .Cols(6).WidthDisplay = lblDummy.Width * 3
            ' Each amount column (7, 9 and 11) is four units wide. That is twice its quantity
            ' column, except beside column 6, which is three units.
            .Cols(7).WidthDisplay = lblDummy.Width * 4
            .Cols(8).WidthDisplay = lblDummy.Width * 2
            .Cols(9).WidthDisplay = lblDummy.Width * 4
            .Cols(10).WidthDisplay = lblDummy.Width * 2
            ' Column 11 is the last visible column. The fixed part, columns 0 to 9, takes 370 of
            ' the 430 pixels with a 10-pixel label.
            .Cols(11).WidthDisplay = lblDummy.Width * 4
            ' Column 12 has zero width and no header, so anything kept there is not shown.
            .Cols(12).WidthDisplay = 0

            '選択モードを変えます。
            .SelectionMode = SelectionModeEnum.Cell
            ' The style named "Blue" below sets a green foreground. It is applied to row 1,
            ' columns 6 to 11, which are the totals label and the three quantity and amount pairs
            ' of the totals row.
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            '列のサイズ変更を許可します。
            .AllowResizing = AllowResizingEnum.Columns

            '色設定
            Dim s_Blue As CellStyle = flexDuctList.Styles.Add("Blue")
            'BackColor・ForeColor も同じように設定できます。
            s_Blue.ForeColor = Color.Green
            '色を設定したいセルの範囲を取ります。
            Dim rng_Blue As C1.Win.C1FlexGrid.CellRange = flexDuctList.GetCellRange(1, 6, 1, 11)
            'その範囲のスタイルを設定します。
            rng_Blue.Style = s_Blue
        End With


        '-----------------------
        'ダクト接続形状グリッド
        '-----------------------
        Dim s_Blue_ As CellStyle = Me.flexDuctList.Styles.Add("BlueStyle")
        '色を設定します。
        s_Blue_.ForeColor = Color.DarkOrange

        ' The style set up just above is registered in flexDuctList's style collection, not in
        ' this grid's. flexConnWork starts with 10 columns and one row, which is fixed, so it has
        ' no data rows until rows are added.
        With Me.flexConnWork
            ' Hidden from view, though its cells can still be set and read from code.
            .Visible = False
            '行数を1に設定します。
            .Rows.Count = 1
            '列数をセットします。
            .Cols.Count = 10
            '固定する行の設定をします。
            .Rows.Fixed = 1
            '固定する列の設定をします。
            .Cols.Fixed = 0
        End With

        ' Restores the cursor set at the start. This is the last statement, so it is reached only
        ' when every step above completes.
        Me.Cursor = Cursors.Default

    End Sub

End Class
