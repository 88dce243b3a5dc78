' Holds two helpers: a permission check and a routine that turns an amount into words. PWCheck1
' decides whether the current user may use a numbered service, reading the service's default from
' servicenumbers and then any per-user row in servicepermission, and can tell the user when access
' is denied. English splits the integer part of an amount into Indian digit groups (crore, lakh,
' thousand, hundreds) and appends the fractional part as the second currency unit. Both rely on
' module-level globals such as User, G_Currency1, G_Currency2 and G_IndicateServiceNo.
Option Compare Text
Option Strict Off
Option Explicit On
Imports DalvaRen.net.ModuleJALLELIN

Module Module2
    ''' <summary>
    ''' Returns True when the service is open to everyone or the user holds a matching permission
    ''' row; StopDefault = 1 also shows a message box on denial.
    ''' </summary>
    Public Function PWCheck1(ByVal ServiceNo As Integer, Optional ByVal Outlet As Integer = 0, Optional ByVal OutletType As Integer = 0, Optional ByVal StopDefault As Integer = 0) As Boolean
        Dim SerName As String = ""
        Dim DR As DataRow = GetDR("select * from servicenumbers where serviceno=" & ServiceNo, 0, 1000000)
        If Not IsNothing(DR) Then
            SerName = DR("servicename")
            ' A service with defaultpermittedto = 1 returns True straight away, skipping the user
            ' lookup and any denial message.
            If DR("defaultpermittedto") = 1 Then Return True
        End If
        PWCheck1 = False
        ' A user number of 0 never gets a per-user lookup, so the result stays False unless the
        ' service default allowed it.
        If User.Number <> 0 Then
            Dim sql As String
            If OutletType = 0 Then
                ' Without an outlet type, the number of rows for this user and service is counted
                ' first; more than one row limits the read to the first 'Y' row.
                DR = GetDR("SELECT  count(*) cnt FROM SERVICEPERMISSION WHERE USERNO = " & Str(User.Number) & " AND SERVICENO = " & Str(ServiceNo), 0, 1000000)
                Dim cnt As Integer = DR("cnt")
                If cnt > 1 Then
                    sql = "SELECT  top 1 * FROM SERVICEPERMISSION WHERE USERNO = " & Str(User.Number) & " AND SERVICENO = " & Str(ServiceNo) & " and permission='Y'"
                Else
                    sql = "SELECT  * FROM SERVICEPERMISSION WHERE USERNO = " & Str(User.Number) & " AND SERVICENO = " & Str(ServiceNo) & " and permission='Y'"
                End If
            Else
                ' This outlet-specific query does not filter on permission, so the Permission
                ' column read below decides the outcome.
                sql = "select * from servicepermission where userno = " & Str(User.Number) & " and serviceno = " & Str(ServiceNo) & " and outlet = " & Str(Outlet) & " and outlettype = " & Str(OutletType)
            End If
            DR = GetDR(sql, 0, 1000000)
            If Not IsNothing(DR) Then
                ' Any value other than "N" grants access, and under Option Compare Text the test
                ' also matches "n".
                If Not (DR("Permission") = "N") Then PWCheck1 = True
            End If
        End If
        If StopDefault = 1 Then
            ' With G_IndicateServiceNo = 1 the message also shows the service number and the name
            ' read above, which is empty if the service row was not found.
            If Not CBool(PWCheck1) Then MsgBox("You do not have PERMISSION to use this option" & IIf(G_IndicateServiceNo = 1, vbCr & "- Service No: " & ServiceNo & "-" & SerName, ""))
        End If
    End Function

    Function English(ByVal M_AMT As Object, Optional ByVal addrs As Object = 0) As String
        ' Any runtime error makes execution continue with the next statement, so a failing step
        ' can leave part of the wording out rather than raising.
        On Error Resume Next
        Dim SL_No As Integer
        Dim ThirdOne As Integer
        Dim ThrDigit As Long
        Dim TwoZero As String
        Dim SecOne As String
        Dim TotalLength As String
        Dim Amnt As String
        Dim FirstCurr As String
        Dim FirstCurr1 As String
        Dim Monetary_Vals(100) As String
        Dim nCount As String
        Dim Niti As Integer
        Dim nLen As Integer

        ' Missing currency names are set on the globals themselves, so later calls see them as
        ' well.
        If IsNothing(G_Currency1) Then
            G_Currency1 = "Rupees"
            G_Currency2 = "Paise"
        End If

        Monetary_Vals(1) = "One"
        Monetary_Vals(2) = "Two"
        Monetary_Vals(3) = "Three"
        Monetary_Vals(4) = "Four"
        Monetary_Vals(5) = "Five"
        Monetary_Vals(6) = "Six"
        Monetary_Vals(7) = "Seven"
        Monetary_Vals(8) = "Eight"
        Monetary_Vals(9) = "Nine"
        Monetary_Vals(10) = "Ten"
        Monetary_Vals(11) = "Eleven"
        Monetary_Vals(12) = "Twelve"
        Monetary_Vals(13) = "Thirteen"
        Monetary_Vals(14) = "Fourteen"
        Monetary_Vals(15) = "Fifteen"
        Monetary_Vals(16) = "Sixteen"
        Monetary_Vals(17) = "Seventeen"
        Monetary_Vals(18) = "Eighteen"
        Monetary_Vals(19) = "Nineteen"
        Monetary_Vals(20) = "Twenty"
        Monetary_Vals(30) = "Thirty"
        Monetary_Vals(40) = "Forty"
        Monetary_Vals(50) = "Fifty"
        Monetary_Vals(60) = "Sixty"
        Monetary_Vals(70) = "Seventy"
        Monetary_Vals(80) = "Eighty"
        Monetary_Vals(90) = "Ninety"

        ' The slicing below assumes the integer digits sit right-aligned in 10 characters, grouped
        ' 1-2-2-2-3 as hundreds of crore, crore, lakh, thousand and the last three digits. For
        ' example, 12345678 becomes "One Crore Twenty Three Lakh Forty Five Thousand Six Hundred
        ' Seventy Eight".
        TotalLength = padL(Trim(Str(Int(M_AMT))), 10, " ")

        If addrs = 0 Then
            FirstCurr = G_Currency1 + " "
        Else
            FirstCurr = ""
        End If

        SL_No = 1
        ThirdOne = 1
        Niti = 0

        ' An integer part of zero or less skips the groups and gives "Nil".
        If Val(TotalLength) > 0 Then
            Do While SL_No < 6
                If SL_No = 1 Then
                    Niti = 1
                ElseIf SL_No = 5 Then
                    Niti = 3
                Else
                    Niti = 2
                End If

                Amnt = Mid(TotalLength, ThirdOne, Niti)

                If Trim(Amnt) <> "" Then
                    If SL_No = 1 Then Amnt = " " + Amnt
                    If SL_No = 5 Then
                        If Val(Amnt) > 99 Then
                            FirstCurr1 = Monetary_Vals(Val(Mid(Amnt, 1, 1)))
                            FirstCurr = FirstCurr + FirstCurr1 + " Hundred "
                        End If
                        ' Once the hundreds digit is spoken, only the last two digits go on to the
                        ' tens-and-units logic.
                        Amnt = Mid(Amnt, 2, 2)
                    End If

                    ThrDigit = Val(Amnt)
                    If ThrDigit > 0 Then
                        ' Exact tens and 10 to 19 have their own table entries; other values from
                        ' 21 to 99 are built as tens word plus units word, such as 45 giving Forty
                        ' Five.
                        If Int(ThrDigit / 10) = ThrDigit / 10 Or ThrDigit > 9 And ThrDigit < 20 Then
                            FirstCurr1 = Monetary_Vals(Val(Amnt))
                            FirstCurr = FirstCurr & FirstCurr1 + " "
                        ElseIf ThrDigit > 9 And Int(ThrDigit / 10) <> ThrDigit / 10 Then
                            TwoZero = Monetary_Vals(Val(Mid(Amnt, 1, 1)) * 10)
                            SecOne = Monetary_Vals(CInt(Mid(Amnt, 2, 1)))
                            FirstCurr = FirstCurr & TwoZero & " " & SecOne & " "
                        ElseIf ThrDigit < 10 Then
                            FirstCurr1 = Monetary_Vals(ThrDigit)
                            FirstCurr = FirstCurr & FirstCurr1 + " "
                        End If

                        If M_AMT > 999999999.99 And SL_No = 1 Then FirstCurr = FirstCurr + "Hundred "
                        If M_AMT > 9999999.99 And SL_No = 2 Then FirstCurr = FirstCurr + "Crore "
                        If M_AMT > 99999.99 And SL_No = 3 Then FirstCurr = FirstCurr + "Lakh "
                        If M_AMT > 999.99 And SL_No = 4 Then FirstCurr = FirstCurr + "Thousand "
                    End If

                    ' This keeps "Crore" when the crore pair is 00 beneath a nonzero
                    ' hundreds-of-crore digit, so 1000000000 reads "One Hundred Crore".
                    If SL_No = 2 And ThrDigit = 0 And M_AMT > 999999999.99 Then FirstCurr = FirstCurr + "Crore "
                End If

                ' The position moves by the width just read: 1 after the first group and 2 after
                ' the others, which puts the last 3-digit group at position 8.
                If SL_No = 1 Then
                    ThirdOne = ThirdOne + 1
                Else
                    ThirdOne = ThirdOne + 2
                End If
                SL_No = SL_No + 1
            Loop
        Else
            FirstCurr = FirstCurr + "Nil "
        End If

        ' Two-decimal formatting rounds the fraction, and the two characters after the point are
        ' the sub-unit, so 12.50 adds "And Paise Fifty".
        nCount = Format(M_AMT, "#0.00")

        nLen = InStr(nCount, ".", CompareMethod.Text)
        If nLen <> 0 Then
            Amnt = Mid(nCount, nLen + 1, 2)
            ThrDigit = Val(Amnt)
            If ThrDigit > 0 Then
                FirstCurr = FirstCurr + "And " + G_Currency2 + " "

                If Int(ThrDigit / 10) = ThrDigit / 10 Or ThrDigit > 9 And ThrDigit < 20 Then
                    FirstCurr1 = Monetary_Vals(CInt(Mid(Amnt, 1, 2)))
                    FirstCurr = FirstCurr & FirstCurr1 & " "
                ElseIf ThrDigit > 9 And Int(ThrDigit / 10) <> ThrDigit / 10 Then
                    TwoZero = Monetary_Vals(Val(Mid(Amnt, 1, 1)) * 10)
                    SecOne = Monetary_Vals(Val(Mid(Amnt, 2, 1)))
                    FirstCurr = FirstCurr & TwoZero & " " & SecOne & " "
                ElseIf ThrDigit < 10 Then
                    ' For values below 10 the second character is used, for example "05" giving
                    ' Five.
                    FirstCurr1 = Monetary_Vals(Val(Mid(Amnt, 2, 1)))
                    FirstCurr = FirstCurr & FirstCurr1 + " "
                End If
            End If
        End If

        ' A nonzero addrs drops both the leading currency name and the trailing "Only".
        If addrs = 0 Then
            English = Trim(FirstCurr) & " Only"
        Else
            English = Trim(FirstCurr)
        End If
    End Function
End Module
