''' <summary>
''' Encrypts a text under a user name and decrypts it again. Encrypt first interleaves the text with
''' its own reverse using DUMP. PWFORTR then cuts the result into 100-character pieces, and PWFORTR1
''' moves each character through a substitution table by a key digit plus its position, then
''' reverses the piece. Decrypt runs FINDPW and Findpw1 to undo the shift and the reversal piece by
''' piece, then UNDUMP drops the mirrored half. The key digit comes from CHKDGT, a weighted mod-11
''' check digit over a number built from the user name's character codes.
''' </summary>
Public Class PasswordCodec
    ' HMS Shell : HMSEnc_C - Encryption
    ' --------------------------------------------------------------------------
    ' CHANGE LOG :
    ' 02/05/08          initial release : v.3.0.0
    ' --------------------------------------------------------------------------
    ' *** PRIVATE VARIABLE

    Private M_MAP As String
    ''' <summary>
    ''' Class-level counter used as the For variable by FindCharIndex, DUMP, HAVEnumeric, HAVEchar,
    ''' UNDUMP and Findpw1; each loop starts it at 1, so no value carries between calls.
    ''' </summary>
    Private X As Object

    ' *** PRIVATE Function


#Region " HMS_Enc_C Source "

    ' Class Functions --------------------------------------------------------
    '  Function pwforTR
    '  Function DUMP
    ' --- MINOR FUNCTION
    '
    '  Function findpw
    '  Function UNDUMP
    ' --- MINOR FUNCTION
    Protected Function NEXTCHAR(ByVal NEXTC As Object, ByVal LENADDI As Object) As String

        ' This local X hides the class field, so NEXTCHAR leaves the shared counter untouched.
        Dim X As Object

        ' The table is rebuilt for every character encoded, because PWFORTR1 calls this method
        ' once per position.
        M_MAP = BuildCharMap()

        ' Offsets the character code by the caller's key digit plus position; for example, Asc "a"
        ' = 97 with offset 5 gives 97 - 1 + 5 = 101, while a sum of 256 wraps to 1.
        X = Asc(NEXTC) - 1 + LENADDI
        ' X Mod 255 is 0 for X = 255, and Mid has no position 0; that X keeps position 255.
        If X <> 255 Then X = X Mod 255

        NEXTCHAR = Mid(M_MAP, CInt(X), 1)

    End Function
    ''' <summary>
    ''' Returns the fixed table concatenated five times, so any position from 1 to 255 that NEXTCHAR
    ''' computes lies inside it; callers store the result back into M_MAP.
    ''' </summary>
    Protected Function BuildCharMap() As String

        M_MAP = Chr(225) & _
                    Chr(173) & _
                    Chr(195) & _
                    Chr(164) & _
                    Chr(204) & _
                    Chr(130) & _
                    Chr(179) & _
                    Chr(183) & _
                    Chr(228) & _
                    Chr(175) & _
                    Chr(218) & _
                    Chr(143) & _
                    Chr(178) & _
                    Chr(212) & _
                    Chr(177) & _
                    Chr(153) & _
                    Chr(168) & _
                    Chr(193) & _
                    Chr(242) & _
                    Chr(214) & _
                    Chr(244) & _
                    Chr(205) & _
                    Chr(140) & _
                    Chr(186) & _
                    Chr(134) & _
                    Chr(147) & _
                    Chr(250) & _
                    Chr(132) & _
                    Chr(160) & _
                    Chr(241) & _
                    Chr(201) & _
                    Chr(150) & _
                    Chr(249) & _
                    Chr(157) & _
                    Chr(237) & _
                    Chr(146) & _
                    Chr(184) & _
                    Chr(139) & _
                    Chr(176) & _
                    Chr(209) & _
                    Chr(226) & _
                    Chr(232) & _
                    Chr(245) & _
                    Chr(194) & _
                    Chr(152) & _
                    Chr(182) & _
                    Chr(239) & _
                    Chr(213) & _
                    Chr(222) & _
                    Chr(223) & _
                    Chr(162) & _
                    Chr(171) & _
                    Chr(167) & _
                    Chr(210) & _
                    Chr(247) & _
                    Chr(211) & _
                    Chr(234) & _
                    Chr(199) & _
                    Chr(131) & _
                    Chr(217) & _
                    Chr(233) & _
                    Chr(137) & _
                    Chr(188) & _
                    Chr(127) & _
                    Chr(129) & _
                    Chr(136) & _
                    Chr(148) & _
                    Chr(202) & _
                    Chr(174) & _
                    Chr(246) & _
                    Chr(203) & _
                    Chr(187) & _
                    Chr(163) & _
                    Chr(197) & _
                    Chr(253) & _
                    Chr(229) & _
                    Chr(200) & _
                    Chr(185) & _
                    Chr(224) & _
                    Chr(138) & _
                    Chr(169) & _
                    Chr(141) & _
                    Chr(149) & _
                    Chr(254) & _
                    Chr(227) & _
                    Chr(236) & _
                    Chr(191) & _
                    Chr(142) & _
                    Chr(170) & _
                    Chr(190) & _
                    Chr(144) & _
                    Chr(189) & _
                    Chr(215) & _
                    Chr(145) & _
                    Chr(220) & _
                    Chr(219) & _
                    Chr(172) & _
                    Chr(230) & _
                    Chr(216) & _
                    Chr(192) & _
                    Chr(154) & _
                    Chr(206) & _
                    Chr(133) & _
                    Chr(243) & _
                    Chr(198) & _
                    Chr(238) & _
                    Chr(196) & _
                    Chr(240) & _
                    Chr(158) & _
                    Chr(161) & _
                    Chr(165) & _
                    Chr(181) & _
                    Chr(252) & _
                    Chr(128) & _
                    Chr(159) & _
                    Chr(135) & _
                    Chr(231) & _
                    Chr(166) & _
                    Chr(235) & _
                    Chr(156) & _
                    Chr(155) & _
                    Chr(208) & _
                    Chr(251) & _
                    Chr(151) & _
                    Chr(180) & _
                    Chr(221) & _
                    Chr(248) & _
                    Chr(207)
        BuildCharMap = M_MAP & M_MAP & M_MAP & M_MAP & M_MAP

    End Function
    ''' <summary>
    ''' Trims both ends, then builds the reverse one Mid call at a time, from the last position down
    ''' to 1; empty or all-space input returns an empty string.
    ''' </summary>
    Protected Function REVERSE(ByVal TESTSTR As String) As String

        TESTSTR = Trim(TESTSTR)

        Dim LENSTR As Object : LENSTR = Len(TESTSTR)
        Dim RTNSTR As Object : RTNSTR = ""

        Do While LENSTR >= 1

            RTNSTR = RTNSTR + Mid(TESTSTR, LENSTR, 1)
            LENSTR = LENSTR - 1

        Loop

        REVERSE = RTNSTR

    End Function
    ''' <summary>
    ''' Reduces a number to one digit from 0 to 9: the units, tens, hundreds and thousands digits
    ''' are weighted 13, 9, 7 and 5, and everything above them is weighted 3 as a whole number.
    ''' </summary>
    Protected Function CHKDGT(ByVal M_INIT As Object) As String

        Dim DGT0, DGT1, DGT2, DGT3, DGT4 As Object

        Dim TEMP_VAR As Object : TEMP_VAR = 0

        DGT3 = 0
        DGT2 = 0
        DGT1 = 0
        DGT0 = 0
        DGT4 = 0

        ' # Split the number into its digits
        DGT3 = Fix(M_INIT / 10)
        ' Peels off digits from the right by integer division: DGT0 is the units, then DGT3 the
        ' tens, DGT2 the hundreds and DGT1 the thousands.
        DGT0 = M_INIT - (DGT3 * 10)

        DGT2 = Fix(DGT3 / 10)
        DGT3 = DGT3 - (DGT2 * 10)

        DGT1 = Fix(DGT2 / 10)
        DGT2 = DGT2 - (DGT1 * 10)

        TEMP_VAR = Fix(DGT1 / 10)
        DGT1 = DGT1 - (TEMP_VAR * 10)

        ' For 6763 this is 0*3 + 6*5 + 7*7 + 6*9 + 3*13 = 172; 172 = 15*11 + 7, so DGT2 becomes 7.
        DGT4 = TEMP_VAR * 3 + DGT1 * 5 + DGT2 * 7 + DGT3 * 9 + DGT0 * 13

        DGT1 = Fix(DGT4 / 11)
        DGT2 = DGT4 - (DGT1 * 11)

        ' 11 - 7 gives 4; a remainder of 1 gives 10, mapped to 0, and a remainder of 0 gives 11,
        ' mapped to 1, so non-negative input yields 0 to 9.
        DGT3 = 11 - DGT2
        If DGT3 = 10 Then
            DGT3 = 0
        ElseIf DGT3 = 11 Then
            DGT3 = 1
        End If

        CHKDGT = DGT3

    End Function

    ''' <summary>
    ''' Decrypts in 100-character pieces because PWFORTR reversed each 100-character piece on its
    ''' own; the cut points here must match the ones used during encryption.
    ''' </summary>
    Public Function FINDPW(ByVal M_USERNM As Object, ByVal M_INPW As Object) As String

        ' FINDPW = MAIN

        Dim M_TEXT As String = M_INPW
        Dim M_RETURN As String = ""
        Dim M_TEXT_P As String
        Dim M_TEMP As String = ""
        M_TEXT_P = M_TEXT
        ' # separate string into pieces of 100 characters
        Do While M_TEXT_P.Length >= 100
            ' Recommend !!! Large Text
            M_TEMP = M_TEXT_P.Substring(0, 100)
            M_RETURN = M_RETURN + (Findpw1(M_USERNM, M_TEMP))
            M_TEXT_P = M_TEXT_P.Substring(100, M_TEXT_P.Length - 100)

        Loop

        ' # condition for Normal Text maybe almost normal text
        If M_TEXT_P.Length > 0 Then
            ' A tail shorter than 100 characters, or a whole input under 100, is decoded as the
            ' last piece; empty input returns an empty string.
            M_RETURN = M_RETURN + Findpw1(M_USERNM, M_TEXT_P)
        End If

        ' #end case
        FINDPW = M_RETURN

    End Function

    ''' <summary>
    ''' Inverts PWFORTR1 for one piece: it restores the original order, derives the same key digit,
    ''' and recovers each code from the character's position in the table.
    ''' </summary>
    Private Function Findpw1(ByVal M_USERNM As Object, ByVal M_INPW As Object) As Object

        ' With this setting, a statement that raises, such as Chr on an out-of-range code, is
        ' skipped and the loop continues instead of throwing.
        On Error Resume Next
        M_MAP = BuildCharMap()

        Dim LENDPW As Object
        Dim INDX As Object

        ' String B and UserNM
        Dim INPWB As Object
        Dim DTA1B As Object
        Dim STRTMP As Object
        Dim DTA2B As Object
        Dim POSIMAP As Object
        Dim TARGETCHR As Object
        Dim TEMP2 As Object
        Dim NEXTBYTE As Object
        Dim TWONB As Object
        Dim DTA2NB As Object

        LENDPW = Len(M_INPW)
        INDX = 1

        ' #####################################
        ' M_INPW <------------- M_INPWB
        ' #####################################
        INPWB = ""
        INPWB = StrReverse(M_INPW) 'reverse !! P1=M_INPW
        DTA1B = ""
        STRTMP = Trim(M_USERNM)

        ' SET ORDER NUMBER ON STRING
        For INDX = 1 To Len(Mid(STRTMP, 1, IIf(Len(STRTMP) >= 7, 7, Len(STRTMP))))
            DTA1B = DTA1B + Trim(Str(Asc(Mid(M_USERNM, INDX, 1))))
        Next
        ' For the name "AB" the joined text is "6566"; adding 65*1 + 66*2 below gives 6763, whose
        ' check digit is 4.
        DTA1B = Val(DTA1B)

        For INDX = 1 To Len(STRTMP)
            DTA1B = DTA1B + Asc(Mid(M_USERNM, INDX, 1)) * (INDX)
        Next

        ' #####################################
        ' Check Digit Number
        NEXTBYTE = CHKDGT(DTA1B)
        DTA2B = ""
        LENDPW = Len(INPWB) 'reverse !! P_W

        ' Encoding put code C at table position C - 1 + digit + position, so position - digit + 1
        ' - INDX gives C back; INDX runs over the re-reversed text, so it matches the encoder's
        ' position.
        For INDX = 1 To LENDPW
            TARGETCHR = Mid(INPWB, INDX, 1)
            POSIMAP = FindCharIndex(TARGETCHR, M_MAP)
            ' With digit 4 at INDX 1, a character first found at 101 gives 101 - 4 + 1 - 1 = 97,
            ' which is "a".
            TEMP2 = (POSIMAP - NEXTBYTE + 1 - INDX) Mod 255

            ' A result of 32 or less, negative ones included since Mod keeps the sign of the
            ' dividend, makes the code look up the character's second occurrence and compute again
            ' with that later position.
            If TEMP2 <= 32 Then

                ' ONE CHR
                TWONB = 0
                For X = 1 To Len(M_MAP)
                    If Mid(M_MAP, X, 1) = TARGETCHR Then
                        TWONB = TWONB + 1
                        If TWONB = 2 Then
                            POSIMAP = X
                            Exit For
                        End If
                    End If
                Next

                TEMP2 = (POSIMAP - NEXTBYTE + 1 - INDX) Mod 255

            End If

            DTA2NB = Chr(TEMP2)
            ' Encoding replaced spaces with Chr(128); this line turns them back into spaces.
            DTA2NB = IIf((DTA2NB = Chr(128)), " ", DTA2NB)
            DTA2B = DTA2B + DTA2NB

        Next

        Return DTA2B

    End Function

    '---------------------------------------------------------------------------
    Public Function PWFORTR(ByVal M_INPW As String, ByVal M_USERNM As String) As Object

        ' Splits the text into 100-character pieces, encrypts and reverses each piece separately
        ' through PWFORTR1, and joins the results in input order.
        Dim M_TEXT As String = M_INPW
        Dim M_RETURN As String = ""
        Dim M_TEXT_P As String
        Dim M_TEMP As String = ""
        M_TEXT_P = M_TEXT

        ' # separate string into pieces of 100 characters
        Do While M_TEXT_P.Length >= 100
            ' Recommend !!! Large Text
            M_TEMP = M_TEXT_P.Substring(0, 100)
            M_RETURN = M_RETURN + (PWFORTR1(M_TEMP, M_USERNM))
            M_TEXT_P = M_TEXT_P.Substring(100, M_TEXT_P.Length - 100)

        Loop

        ' # condition for Normal Text maybe almost normal text
        If M_TEXT_P.Length > 0 Then
            M_RETURN = M_RETURN + PWFORTR1(M_TEXT_P, M_USERNM)
        End If

        ' #end case
        PWFORTR = M_RETURN

    End Function

    ''' <summary>
    ''' Encrypts one piece: it derives the key digit from the user name, maps each character through
    ''' NEXTCHAR with offset digit plus 1-based position, then reverses the result. Trailing spaces
    ''' are not encoded, because the length comes from RTrim.
    ''' </summary>
    Private Function PWFORTR1(ByVal M_INPW As String, ByVal M_USERNM As String) As Object
        '---------------------------------------------------------------------------
        Dim LENDPW As Object : LENDPW = Len(RTrim(M_INPW))
        Dim DTA1 As Object : DTA1 = ""
        Dim STRTMP As Object : STRTMP = Trim(M_USERNM)
        Dim TEMP As Object
        Dim NEXTBYTE As Object
        Dim NEXTPOS As Object
        Dim TARGETCHR As Object
        Dim NEXTCHR As Object
        Dim RTNFUNC As Object

        ' SET ORDER NUMBER ON STRING
        For NEXTPOS = 1 To Len(Mid(STRTMP, 1, IIf(Len(STRTMP) >= 7, 7, Len(STRTMP))))
            ' Joins the decimal codes of at most the first 7 name characters; Str puts a leading
            ' space before positive numbers, and LTrim removes it.
            DTA1 = DTA1 + LTrim(Str(Asc(Mid(M_USERNM, NEXTPOS, 1))))
        Next
        DTA1 = Val(DTA1)

        ' Adds each code times its 1-based position over the whole trimmed name, so characters
        ' after the seventh still change the key.
        For NEXTPOS = 1 To Len(STRTMP)
            DTA1 = DTA1 + Asc(Mid(M_USERNM, NEXTPOS, 1)) * (NEXTPOS)
        Next

        ' TEMP Variable
        NEXTBYTE = CHKDGT(DTA1)
        NEXTPOS = 1

        NEXTCHR = ""

        Do While NEXTPOS < LENDPW + 1

            ' Spaces become Chr(128) before the lookup, and Findpw1 maps Chr(128) back to a space.
            TARGETCHR = Mid(M_INPW, NEXTPOS, 1)

            ' Replace a space...
            TARGETCHR = IIf(TARGETCHR = " ", Chr(128), TARGETCHR)

            If NEXTPOS = 140 Then
                NEXTPOS = NEXTPOS
            End If

            ' Each output character depends on the input character, the key digit and the
            ' position, so equal characters at different positions encode differently.
            NEXTCHR = NEXTCHR + (NEXTCHAR(TARGETCHR, (NEXTBYTE + NEXTPOS)))
            NEXTPOS = NEXTPOS + 1

        Loop

        ' Reads the encoded piece back from its end, which reverses it; Findpw1 undoes this first
        ' with StrReverse.
        LENDPW = Len(Trim(NEXTCHR))
        RTNFUNC = ""

        Do While LENDPW > 0

            TEMP = Mid(NEXTCHR, LENDPW, 1)

            ' Concatenation
            RTNFUNC = RTNFUNC + TEMP
            LENDPW = LENDPW - 1

        Loop

        PWFORTR1 = RTNFUNC

    End Function

    ''' <summary>
    ''' Returns the 1-based position of the first occurrence of MCHR in MSTR, or 0 when MCHR is
    ''' absent or MSTR is empty.
    ''' </summary>
    Protected Function FindCharIndex(ByVal MCHR, ByVal MSTR) As Integer

        ' Return value
        FindCharIndex = 0

        For X = 1 To Len(MSTR)
            If Mid(MSTR, X, 1) = MCHR Then
                FindCharIndex = X
                Exit For
            End If
        Next

        Return FindCharIndex

    End Function

    ''' <summary>
    ''' Pairs each character with the one at the mirrored position: "abc" and its reverse "cba" give
    ''' "acbbca", twice the length.
    ''' </summary>
    Public Function DUMP(ByVal p1 As String) As Object

        Dim M_RET As String

        M_RET = StrReverse(p1)
        DUMP = ""

        For X = 1 To Len(p1) Step 1
            DUMP = DUMP + Mid(p1, X, 1) + Mid(M_RET, X, 1)
        Next

    End Function

    ''' <summary>
    ''' True when any single character passes IsNumeric; empty input returns False.
    ''' </summary>
    Protected Function HAVEnumeric(ByVal T1) As Object

        Dim RTNFUNCTION As Object : RTNFUNCTION = False

        If Len(T1) = 0 Then Return RTNFUNCTION

        For X = 1 To Len(T1)
            If IsNumeric(Mid(T1, X, 1)) = True Then
                RTNFUNCTION = True : Exit For
            End If
        Next

        Return RTNFUNCTION

    End Function

    Protected Function HAVEchar(ByVal T1) As Object

        Dim RTNFUNCTION As Object : RTNFUNCTION = False

        If Len(T1) = 0 Then Return RTNFUNCTION

        For X = 1 To Len(T1)
            ' Codes 65 to 90 are A to Z after upper-casing, so letters of either case count; empty
            ' input returns False.
            Select Case Asc(UCase(Mid(T1, X, 1)))
                Case 65 To 90
                    RTNFUNCTION = True : Exit For
            End Select
        Next

        Return RTNFUNCTION

    End Function

    ''' <summary>
    ''' Reverses DUMP by keeping characters 1, 3, 5 and so on: "acbbca" gives "abc".
    ''' </summary>
    Public Function UNDUMP(ByVal p1 As String) As Object

        UNDUMP = ""

        ' open only odd number
        For X = 1 To Len(p1) Step 2
            UNDUMP = UNDUMP + Mid(p1, X, 1)
        Next

    End Function

#End Region

    ' *** PUBLIC

    ' *** STICKY TO PATTERN LIST WORK WITH OLD VERSION
    Public Function Encrypt(ByVal str1 As String, ByVal str2 As String) As String

        ' Takes the plain text first and the user name second; DUMP doubles the text's length
        ' before PWFORTR encodes it.
        Return PWFORTR(DUMP(str1), str2)

    End Function

    Public Function Decrypt(ByVal str1 As String, ByVal str2 As String) As String

        ' Takes the cipher text first and the user name second, undoes PWFORTR through FINDPW,
        ' then UNDUMP removes the mirrored half.
        Return UNDUMP(FINDPW(str2, str1))

    End Function

End Class
