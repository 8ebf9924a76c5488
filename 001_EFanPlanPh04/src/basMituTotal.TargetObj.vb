' Resolves a duct code (the letter N or S followed by a number) to a pair of matching members on
' frmDuctMitu, and hands both back to the caller through ByRef arguments. The code string chooses
' which pair is read: lstNk with lstNk_ID, or lstSk with lstSk_ID. intPos chooses the element
' taken from each, so in every case the two outputs come from the same index of sibling members.
' The Boolean result only says whether the code was recognised; nothing is checked about the
' position or the values read.
Partial Module basMituTotal
    ''' <summary>
    ''' Callers pass a code such as "N12" or "S3" plus a position. objList and objListId are outputs
    ''' only: both are overwritten before anything reads them, so whatever the caller passes in is
    ''' discarded. Both are typed Object, so the caller gets whatever the form members return at
    ''' that index.
    ''' </summary>
    Public Function GetTargetobj_lst(ByVal strDuctCade As String, ByVal intPos As Int16, ByRef objList As Object, ByRef objListId As Object) As Boolean
        ' Both outputs are cleared to an empty string first. A caller that gets False back
        ' therefore finds defined values rather than what it passed in, and can test for "" on
        ' that path.
        objList = ""
        objListId = ""

        ' The result is set to True up front, so every matched Case leaves the Select with True
        ' already in place. Only Case Else changes it, by returning False at once.
        GetTargetobj_lst = True

        ' The match is on the whole string. A code written with padding or a leading zero, such as
        ' " N5" or "N05", matches nothing and takes the Case Else path. The recognised set is N0
        ' through N50 (51 codes) and S0 through S30 (31 codes).
        Select Case strDuctCade
            Case "N0"
                ' Worked example: strDuctCade = "N0" with intPos = 2 reads element 2 of lstN0 into
                ' objList and element 2 of lstN0_ID into objListId. intPos is used as given with
                ' no bounds check, so its valid range is whatever lstN0 and lstN0_ID accept.
                objList = frmDuctMitu.lstN0(intPos)
                objListId = frmDuctMitu.lstN0_ID(intPos)
            ' Every N case from here down repeats the N0 pattern, with the number in the code
            ' picking the members of the same number; for example, "N37" reads lstN37 and
            ' lstN37_ID. When adding or editing a case, keep the _ID member paired with the list
            ' member of the same number, so that both outputs describe the same position of the
            ' same code.
            Case "N1"
                objList = frmDuctMitu.lstN1(intPos)
                objListId = frmDuctMitu.lstN1_ID(intPos)
            Case "N2"
                objList = frmDuctMitu.lstN2(intPos)
                objListId = frmDuctMitu.lstN2_ID(intPos)
            Case "N3"
                objList = frmDuctMitu.lstN3(intPos)
                objListId = frmDuctMitu.lstN3_ID(intPos)
            Case "N4"
                objList = frmDuctMitu.lstN4(intPos)
                objListId = frmDuctMitu.lstN4_ID(intPos)
            Case "N5"
                objList = frmDuctMitu.lstN5(intPos)
                objListId = frmDuctMitu.lstN5_ID(intPos)
            Case "N6"
                objList = frmDuctMitu.lstN6(intPos)
                objListId = frmDuctMitu.lstN6_ID(intPos)
            Case "N7"
                objList = frmDuctMitu.lstN7(intPos)
                objListId = frmDuctMitu.lstN7_ID(intPos)
            Case "N8"
                objList = frmDuctMitu.lstN8(intPos)
                objListId = frmDuctMitu.lstN8_ID(intPos)
            Case "N9"
                objList = frmDuctMitu.lstN9(intPos)
                objListId = frmDuctMitu.lstN9_ID(intPos)
            Case "N10"
                objList = frmDuctMitu.lstN10(intPos)
                objListId = frmDuctMitu.lstN10_ID(intPos)
            Case "N11"
                objList = frmDuctMitu.lstN11(intPos)
                objListId = frmDuctMitu.lstN11_ID(intPos)
            Case "N12"
                objList = frmDuctMitu.lstN12(intPos)
                objListId = frmDuctMitu.lstN12_ID(intPos)
            Case "N13"
                objList = frmDuctMitu.lstN13(intPos)
                objListId = frmDuctMitu.lstN13_ID(intPos)
            Case "N14"
                objList = frmDuctMitu.lstN14(intPos)
                objListId = frmDuctMitu.lstN14_ID(intPos)
            Case "N15"
                objList = frmDuctMitu.lstN15(intPos)
                objListId = frmDuctMitu.lstN15_ID(intPos)
            Case "N16"
                objList = frmDuctMitu.lstN16(intPos)
                objListId = frmDuctMitu.lstN16_ID(intPos)
            Case "N17"
                objList = frmDuctMitu.lstN17(intPos)
                objListId = frmDuctMitu.lstN17_ID(intPos)
            Case "N18"
                objList = frmDuctMitu.lstN18(intPos)
                objListId = frmDuctMitu.lstN18_ID(intPos)
            Case "N19"
                objList = frmDuctMitu.lstN19(intPos)
                objListId = frmDuctMitu.lstN19_ID(intPos)
            Case "N20"
                objList = frmDuctMitu.lstN20(intPos)
                objListId = frmDuctMitu.lstN20_ID(intPos)
            Case "N21"
                objList = frmDuctMitu.lstN21(intPos)
                objListId = frmDuctMitu.lstN21_ID(intPos)
            Case "N22"
                objList = frmDuctMitu.lstN22(intPos)
                objListId = frmDuctMitu.lstN22_ID(intPos)
            Case "N23"
                objList = frmDuctMitu.lstN23(intPos)
                objListId = frmDuctMitu.lstN23_ID(intPos)
            Case "N24"
                objList = frmDuctMitu.lstN24(intPos)
                objListId = frmDuctMitu.lstN24_ID(intPos)
            Case "N25"
                objList = frmDuctMitu.lstN25(intPos)
                objListId = frmDuctMitu.lstN25_ID(intPos)
            Case "N26"
                objList = frmDuctMitu.lstN26(intPos)
                objListId = frmDuctMitu.lstN26_ID(intPos)
            Case "N27"
                objList = frmDuctMitu.lstN27(intPos)
                objListId = frmDuctMitu.lstN27_ID(intPos)
            Case "N28"
                objList = frmDuctMitu.lstN28(intPos)
                objListId = frmDuctMitu.lstN28_ID(intPos)
            Case "N29"
                objList = frmDuctMitu.lstN29(intPos)
                objListId = frmDuctMitu.lstN29_ID(intPos)
            Case "N30"
                objList = frmDuctMitu.lstN30(intPos)
                objListId = frmDuctMitu.lstN30_ID(intPos)
            Case "N31"
                objList = frmDuctMitu.lstN31(intPos)
                objListId = frmDuctMitu.lstN31_ID(intPos)
            Case "N32"
                objList = frmDuctMitu.lstN32(intPos)
                objListId = frmDuctMitu.lstN32_ID(intPos)
            Case "N33"
                objList = frmDuctMitu.lstN33(intPos)
                objListId = frmDuctMitu.lstN33_ID(intPos)
            Case "N34"
                objList = frmDuctMitu.lstN34(intPos)
                objListId = frmDuctMitu.lstN34_ID(intPos)
            Case "N35"
                objList = frmDuctMitu.lstN35(intPos)
                objListId = frmDuctMitu.lstN35_ID(intPos)
            Case "N36"
                objList = frmDuctMitu.lstN36(intPos)
                objListId = frmDuctMitu.lstN36_ID(intPos)
            Case "N37"
                objList = frmDuctMitu.lstN37(intPos)
                objListId = frmDuctMitu.lstN37_ID(intPos)
            Case "N38"
                objList = frmDuctMitu.lstN38(intPos)
                objListId = frmDuctMitu.lstN38_ID(intPos)
            Case "N39"
                objList = frmDuctMitu.lstN39(intPos)
                objListId = frmDuctMitu.lstN39_ID(intPos)
            Case "N40"
                objList = frmDuctMitu.lstN40(intPos)
                objListId = frmDuctMitu.lstN40_ID(intPos)
            Case "N41"
                objList = frmDuctMitu.lstN41(intPos)
                objListId = frmDuctMitu.lstN41_ID(intPos)
            Case "N42"
                objList = frmDuctMitu.lstN42(intPos)
                objListId = frmDuctMitu.lstN42_ID(intPos)
            Case "N43"
                objList = frmDuctMitu.lstN43(intPos)
                objListId = frmDuctMitu.lstN43_ID(intPos)
            Case "N44"
                objList = frmDuctMitu.lstN44(intPos)
                objListId = frmDuctMitu.lstN44_ID(intPos)
            Case "N45"
                objList = frmDuctMitu.lstN45(intPos)
                objListId = frmDuctMitu.lstN45_ID(intPos)
            Case "N46"
                objList = frmDuctMitu.lstN46(intPos)
                objListId = frmDuctMitu.lstN46_ID(intPos)
            Case "N47"
                objList = frmDuctMitu.lstN47(intPos)
                objListId = frmDuctMitu.lstN47_ID(intPos)
            Case "N48"
                objList = frmDuctMitu.lstN48(intPos)
                objListId = frmDuctMitu.lstN48_ID(intPos)
            Case "N49"
                objList = frmDuctMitu.lstN49(intPos)
                objListId = frmDuctMitu.lstN49_ID(intPos)
            ' N50 is the highest N code handled. "N51" and above are not listed, so they return
            ' False with both outputs left as "".
            Case "N50"
                objList = frmDuctMitu.lstN50(intPos)
                objListId = frmDuctMitu.lstN50_ID(intPos)

            ' The S codes use the same scheme on the lstS members but stop at S30. A number valid
            ' for N is not always valid for S: 40 gives True with "N40" and False with "S40".
            Case "S0"
                objList = frmDuctMitu.lstS0(intPos)
                objListId = frmDuctMitu.lstS0_ID(intPos)
            Case "S1"
                objList = frmDuctMitu.lstS1(intPos)
                objListId = frmDuctMitu.lstS1_ID(intPos)
            Case "S2"
                objList = frmDuctMitu.lstS2(intPos)
                objListId = frmDuctMitu.lstS2_ID(intPos)
            Case "S3"
                objList = frmDuctMitu.lstS3(intPos)
                objListId = frmDuctMitu.lstS3_ID(intPos)
            Case "S4"
                objList = frmDuctMitu.lstS4(intPos)
                objListId = frmDuctMitu.lstS4_ID(intPos)
            Case "S5"
                objList = frmDuctMitu.lstS5(intPos)
                objListId = frmDuctMitu.lstS5_ID(intPos)
            Case "S6"
                objList = frmDuctMitu.lstS6(intPos)
                objListId = frmDuctMitu.lstS6_ID(intPos)
            Case "S7"
                objList = frmDuctMitu.lstS7(intPos)
                objListId = frmDuctMitu.lstS7_ID(intPos)
            Case "S8"
                objList = frmDuctMitu.lstS8(intPos)
                objListId = frmDuctMitu.lstS8_ID(intPos)
            Case "S9"
                objList = frmDuctMitu.lstS9(intPos)
                objListId = frmDuctMitu.lstS9_ID(intPos)
            Case "S10"
                objList = frmDuctMitu.lstS10(intPos)
                objListId = frmDuctMitu.lstS10_ID(intPos)
            Case "S11"
                objList = frmDuctMitu.lstS11(intPos)
                objListId = frmDuctMitu.lstS11_ID(intPos)
            Case "S12"
                objList = frmDuctMitu.lstS12(intPos)
                objListId = frmDuctMitu.lstS12_ID(intPos)
            Case "S13"
                objList = frmDuctMitu.lstS13(intPos)
                objListId = frmDuctMitu.lstS13_ID(intPos)
            Case "S14"
                objList = frmDuctMitu.lstS14(intPos)
                objListId = frmDuctMitu.lstS14_ID(intPos)
            Case "S15"
                objList = frmDuctMitu.lstS15(intPos)
                objListId = frmDuctMitu.lstS15_ID(intPos)
            Case "S16"
                objList = frmDuctMitu.lstS16(intPos)
                objListId = frmDuctMitu.lstS16_ID(intPos)
            Case "S17"
                objList = frmDuctMitu.lstS17(intPos)
                objListId = frmDuctMitu.lstS17_ID(intPos)
            Case "S18"
                objList = frmDuctMitu.lstS18(intPos)
                objListId = frmDuctMitu.lstS18_ID(intPos)
            Case "S19"
                objList = frmDuctMitu.lstS19(intPos)
                objListId = frmDuctMitu.lstS19_ID(intPos)
            Case "S20"
                objList = frmDuctMitu.lstS20(intPos)
                objListId = frmDuctMitu.lstS20_ID(intPos)
            Case "S21"
                objList = frmDuctMitu.lstS21(intPos)
                objListId = frmDuctMitu.lstS21_ID(intPos)
            Case "S22"
                objList = frmDuctMitu.lstS22(intPos)
                objListId = frmDuctMitu.lstS22_ID(intPos)
            Case "S23"
                objList = frmDuctMitu.lstS23(intPos)
                objListId = frmDuctMitu.lstS23_ID(intPos)
            Case "S24"
                objList = frmDuctMitu.lstS24(intPos)
                objListId = frmDuctMitu.lstS24_ID(intPos)
            Case "S25"
                objList = frmDuctMitu.lstS25(intPos)
                objListId = frmDuctMitu.lstS25_ID(intPos)
            Case "S26"
                objList = frmDuctMitu.lstS26(intPos)
                objListId = frmDuctMitu.lstS26_ID(intPos)
            Case "S27"
                objList = frmDuctMitu.lstS27(intPos)
                objListId = frmDuctMitu.lstS27_ID(intPos)
            Case "S28"
                objList = frmDuctMitu.lstS28(intPos)
                objListId = frmDuctMitu.lstS28_ID(intPos)
            Case "S29"
                objList = frmDuctMitu.lstS29(intPos)
                objListId = frmDuctMitu.lstS29_ID(intPos)
            ' S30 is the last S code. S31 and above are not listed and fall through to Case Else,
            ' just like an unknown prefix.
            Case "S30"
                objList = frmDuctMitu.lstS30(intPos)
                objListId = frmDuctMitu.lstS30_ID(intPos)
            ' Anything not listed ends here: Nothing, an empty string, an unknown prefix letter, a
            ' number outside the ranges, or lowercase letters when strings compare in binary mode.
            ' No form member is touched on this path, so an unrecognised code cannot raise an
            ' index error.
            Case Else
                ' Returning False leaves objList and objListId as the empty strings set at the
                ' top. Callers should check the result before treating either output as a list
                ' member, since a string is not a form control or collection.
                Return False
        End Select

    End Function

End Module
