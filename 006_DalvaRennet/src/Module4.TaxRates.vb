' Looks up tax, cess and package-charge settings in the sttable, sttabler and stmasterpbacc slab
' tables, and turns them into names, effective percentages or amounts. It also works out a nett
' room rent from a gross one. Each lookup picks a row whose samt–eamt range holds an amount and
' whose sdt–edt range holds the date; the amount and date are spliced into the SQL text and the
' row is read through GetDR. A missing row gives "", 0 or "0.00%" rather than an error. The rate
' helpers share one rule: a nonzero discount takes that percentage off the rate, and a cess is
' either a percentage of that rate or a rate of its own. Option Strict Off lets DataRow values and
' Object arguments take part in arithmetic and string joins without casts.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Partial Module Module4
    ''' <summary>
    ''' Encodes data as a QR code at error-correction level Q, draws it at 10 pixels per module and
    ''' saves it as a PNG at filePath. The nested Using blocks dispose the bitmap, code, data and
    ''' generator in turn, even if Save throws.
    ''' </summary>
    Public Sub GenerateQRCode(ByVal data As String, ByVal filePath As String)
        Using qrGenerator As New QRCoder.QRCodeGenerator()
            Using qrCodeData As QRCoder.QRCodeData = qrGenerator.CreateQrCode(data, QRCoder.QRCodeGenerator.ECCLevel.Q)
                Using qrCode As New QRCoder.QRCode(qrCodeData)
                    Using qrCodeImage As Bitmap = qrCode.GetGraphic(10)
                        qrCodeImage.Save(filePath, System.Drawing.Imaging.ImageFormat.Png)
                    End Using
                End Using
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns the nett rent for a gross MedRent by asking the getnettrent stored procedure. When
    ''' CompareNettRent returns 1, that answer is replaced by backing the tax out of MedRent. Each
    ''' inconsistency is shown in a message box and gives 0 instead of an exception.
    ''' </summary>
    Public Function NettRent(MedRent As Object, ByVal Heads%, rno As Object, _
                      Optional ByVal OnTariff% = 0, Optional ByVal dt As Object = "", Optional pSCRate As Object = 0, _
                      Optional ByVal mRentType% = 1, Optional ByVal m_adroom% = 1, Optional ByVal NREXST% = 0) As Decimal
        NettRent = 0
        Dim RoomRate As Decimal
        Dim r As DataRow, LTRate1 As Decimal, ltrate2 As Decimal
        RoomRate = GetLTRate(MedRent, Now)
        Try
            ' The batch declares an output variable, runs getnettrent with the arguments in this
            ' positional order (the output slot sits between mRentType and m_adroom) and selects
            ' the result back as column cnt. nocount suppresses the procedure's row-count
            ' messages. dt is quoted as a string, so the default "" arrives as ''.
            r = GetDR( _
                "declare @nettrent numeric(18,2) " _
                & "set nocount on " _
                 & "exec getnettrent " _
                & MedRent & "," & Heads & "," & rno & "," & OnTariff & ",'" & dt & "'," & pSCRate & "," & mRentType & ",@nettrent out," _
                & m_adroom & "," & NREXST & "  set nocount off select cnt=@nettrent", _
                 1, 1000000)
            ' No row back gives a result of 0.
            If IsNothing(r) Then
                NettRent = Decimal.Zero
            Else
                NettRent = r("cnt")
            End If
            ' Back-calculation: nett = MedRent × 100 / (100 + rate), where the rate is the one
            ' GetLTRate gives for the procedure's nett. Example: MedRent 1120 at a rate of 12
            ' gives 1120 × 100 / 112 = 1000.00.
            If CompareNettRent(MedRent, NettRent, Now) = 1 Then
                LTRate1 = GetLTRate(NettRent, Now)
                ' With a zero rate the nett would equal the gross, so this case is refused with
                ' Err-2 and 0.
                If LTRate1 = 0 Then
                    MsgBox("Err-2 : The Rent is inconsistant for NETT calculation")
                    Return Decimal.Zero
                End If
                NettRent = Math.Round(MedRent * 100 / (100 + LTRate1), 2)
                ' The rate GetLTRate gives for the new nett must match the rate that produced it.
                ' If 1000.00 fell under a rate other than 12, the nett and its tax would not add
                ' back to 1120, so the result becomes 0. Execution still goes on to the next
                ' check.
                ltrate2 = GetLTRate(NettRent, Now)
                If ltrate2 <> LTRate1 Then
                    MsgBox("The Rent is inconsistant for NETT calculation")
                    NettRent = Decimal.Zero
                End If
                ' Catches a rounded nett that equals the gross although a rate applied. Example: a
                ' rent of 0.01 at 12 gives 0.01 × 100 / 112, which rounds back to 0.01.
                If NettRent = MedRent And LTRate1 <> 0 Then
                    MsgBox("Err-1 : The Rent is inconsistant for NETT calculation")
                    Return Decimal.Zero
                End If
            End If
            Return NettRent
        Catch ex As Exception
            MsgBox(ex.Message)
            Return NettRent
        End Try
    End Function
    ''' <summary>
    ''' Returns the trimmed cess name of the first slab covering an amount of 2000 on date dt. The
    ''' slab comes from sttable when OPT is 0 and from stmasterpbacc for any other OPT; "" when no
    ''' slab matches.
    ''' </summary>
    Public Function GetCessName(ByVal dt As Object, Optional ByVal OPT% = 0) As String 'myneww
        Dim r As DataRow = GetDR("select top 1 * from " & IIf(OPT = 0, "sttable", "stmasterpbacc") _
               & " where 2000 between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then Return ""
        Return r("cessname").ToString.Trim
    End Function
    ''' <summary>
    ''' Same lookup as GetCessName, returning the second cess name.
    ''' </summary>
    Public Function GetCessName2(ByVal dt As Object, Optional ByVal OPT% = 0) As String 'myneww
        Dim r As DataRow = GetDR("select top 1 * from " & IIf(OPT = 0, "sttable", "stmasterpbacc") _
               & " where 2000 between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then Return ""
        Return r("cessname2").ToString.Trim
    End Function
    ''' <summary>
    ''' Reads table sttableno of sttabler in force on dt with no amount condition, so the query can
    ''' return every slab of that table. The cess name is read from the row GetDR gives back and
    ''' trimmed.
    ''' </summary>
    Public Function GetCessName1BNQ(ByVal dt As String, ByVal sttableno As Integer) As String 'myneww
        Dim r As DataRow = GetDR("select * from sttabler where sttableno=" & sttableno & " and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then Return ""
        Return r("cessname").ToString.Trim
    End Function
    ''' <summary>
    ''' Same query as GetCessName1BNQ, returning the second cess name.
    ''' </summary>
    Public Function GetCessName2BNQ(ByVal dt As String, ByVal sttableno As Integer) As String 'myneww
        Dim r As DataRow = GetDR("select * from sttabler where sttableno=" & sttableno & " and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then Return ""
        Return r("cessname2").ToString.Trim
    End Function
    ''' <summary>
    ''' Like GetCessName, for numbered table TNo of sttabler: the slab covering 2000 on dt.
    ''' </summary>
    Public Function GetCessNameR(ByVal dt As String, ByVal TNo As Integer) As String '10953
        Dim r As DataRow = GetDR("select top 1 * from sttabler where sttableno=" & TNo _
               & " and 2000 between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then Return ""
        Return r("cessname").ToString.Trim
    End Function
    ''' <summary>
    ''' Same lookup as GetCessNameR, returning the second cess name.
    ''' </summary>
    Public Function GetCessNameR2(ByVal dt As String, ByVal TNo As Integer) As String
        Dim r As DataRow = GetDR("select top 1 * from sttabler where sttableno=" & TNo _
               & " and 2000 between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then Return ""
        Return r("cessname2").ToString.Trim
    End Function
    ''' <summary>
    ''' Tax name of table TNO in force on dt. TBName is spliced into the SQL as a table name and
    ''' defaults to sttabler. Unlike the cess names, this value is returned untrimmed.
    ''' </summary>
    Public Function GetTaxNameR(ByVal dt As String, ByVal TNO As Integer, Optional ByVal TBName As String = "sttabler") As String '10953
        Dim r As DataRow = GetDR("select top 1 * from " & TBName & " where sttableno=" & TNO _
               & " and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then Return ""
        Return r("taxname").ToString
    End Function
    ''' <summary>
    ''' Package-charge name, chosen by the same row rule as GetTaxNameR.
    ''' </summary>
    Public Function GetPkgChgsName(ByVal dt As String, ByVal TNO As Integer, Optional ByVal TBName As String = "sttabler") As String
        Dim r As DataRow = GetDR("select top 1 * from " & TBName & " where sttableno=" & TNO _
               & " and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then Return ""
        Return r("pkgchgsname").ToString
    End Function
    ''' <summary>
    ''' Declared As String, so under Option Strict Off both the 0 for a missing row and the stored
    ''' amount come back as text, e.g. "0".
    ''' </summary>
    Public Function GetPkgChgsDefaultAmt(ByVal dt As String, ByVal TNO As Integer, Optional ByVal TBName As String = "sttabler") As String
        Dim r As DataRow = GetDR("select top 1 * from " & TBName & " where sttableno=" & TNO _
               & " and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then Return 0
        Return r("pkgchgsdefaultamt")
    End Function

    ''' <summary>
    ''' Short tax name; always read from sttabler.
    ''' </summary>
    Public Function GetTaxSHNameR(ByVal dt As String, ByVal TNO As Integer) As String
        Dim r As DataRow = GetDR("select top 1 * from sttabler where sttableno=" & TNO _
               & " and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then Return ""
        Return r("taxshname").ToString
    End Function
    ''' <summary>
    ''' Returns the effective tax rate after the discount: as text such as "9.00%" when Perc is 0,
    ''' otherwise as a number. With no declared type, the result is an Object. OPT = 0 reads the
    ''' sttable slab covering 1000; any other OPT reads table tblno of sttableR with no amount
    ''' condition. Example: rate 18 with discount 50 gives 18 − 9 = 9.
    ''' </summary>
    Public Function GetSTRPercentage(ByVal dt As String, Optional ByVal OPT% = 0, _
                            Optional ByVal tblno As Integer = 0, Optional ByVal Perc% = 0)
        Dim r As DataRow
        If OPT = 0 Then
            r = GetDR("select top 1 * from sttable where 1000 between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        Else '10953             
            r = GetDR("select top 1 * from sttableR where sttableno=" & tblno _
                & " and '" & dt & "' between sdt and edt", 0, 1000000)
        End If
        Dim mSTR As Decimal
        If IsNothing(r) Then
            mSTR = 0
        Else
            If r("discount") <> 0 Then
                mSTR = r("rate") - (r("Rate") * r("discount") / 100)
            Else
                mSTR = r("Rate")
            End If
        End If
        If Perc = 0 Then
            GetSTRPercentage = Format(mSTR, "#0.00") & "%"
        Else
            GetSTRPercentage = mSTR
        End If
    End Function
    ''' <summary>
    ''' Returns the first cess rate as text. When cessonwhat is 1, the cess is a percentage of the
    ''' discounted tax rate: rate 12 with cess 2 gives 0.24, shown as "0.24%". Otherwise the cess is
    ''' a rate of its own, cut by the same discount: cess 2 with discount 50 gives "1.00%". Unlike
    ''' GetSTRPercentage, the sttableR branch also requires the slab to cover 1000. No row gives
    ''' "0.00%".
    ''' </summary>
    Public Function GetCESS1Percentage(ByVal dt As String, Optional ByVal OPT% = 0, Optional ByVal tblno As Integer = 0)
        Dim r As DataRow
        If OPT = 0 Then '10953
            r = GetDR("select top 1 * from sttable where 1000 between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        Else '10953             
            r = GetDR("select top 1 * from sttableR where sttableno=" & tblno _
                    & " and 1000 between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        End If
        Dim mSTR, mCess As Decimal
        If IsNothing(r) Then
            mSTR = 0
        Else
            If r("cessonwhat") = 1 Then
                If r("discount") <> 0 Then
                    mSTR = r("rate") - (r("Rate") * r("discount") / 100)
                    mCess = mSTR * (r("cess") / 100)
                Else
                    mSTR = r("Rate")
                    mCess = mSTR * r("cess") / 100
                End If
            Else
                If r("discount") <> 0 Then
                    mSTR = r("rate") - (r("rate") * r("discount") / 100)
                    mCess = r("Cess") - (r("Cess") * r("discount") / 100)
                Else
                    mSTR = r("rate")
                    mCess = r("Cess")
                End If
            End If
        End If
        Return Format(mCess, "#0.00") & "%"
    End Function
    ''' <summary>
    ''' Same as GetCESS1Percentage for the second cess, driven by cessonwhat2 and cess2.
    ''' </summary>
    Public Function GetCESS2Percentage(ByVal dt As String, Optional ByVal OPT% = 0, Optional ByVal tblno As Integer = 0)
        Dim r As DataRow
        If OPT = 0 Then '10953
            r = GetDR("select top 1 * from sttable where 1000 between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        Else '10953             
            r = GetDR("select top 1 * from sttableR where sttableno=" & tblno _
                    & " and 1000 between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        End If
        Dim mSTR, Mcess2, mCess As Decimal
        If IsNothing(r) Then
            mSTR = 0
        Else
            If r("cessonwhat2") = 1 Then
                If r("discount") <> 0 Then
                    mSTR = r("rate") - (r("Rate") * r("discount") / 100)
                    mCess = mSTR * (r("cess2") / 100)
                Else
                    mSTR = r("Rate")
                    mCess = mSTR * r("cess2") / 100
                End If
            Else
                If r("discount") <> 0 Then
                    mSTR = r("rate") - (r("rate") * r("discount") / 100)
                    mCess = r("cess2") - (r("cess2") * r("discount") / 100)
                Else
                    mSTR = r("rate")
                    mCess = r("cess2")
                End If
            End If
        End If
        Return Format(mCess, "#0.00") & "%"
    End Function
    ''' <summary>
    ''' Returns {tax rate, first cess rate, second cess rate} for the sttable slab covering tariff
    ''' on dt, each worked out as in the two cess-percentage functions. tariff is spliced into the
    ''' SQL as a number, and a missing row gives three zeros. Example: rate 12, no discount,
    ''' cessonwhat 1 with cess 2, cessonwhat2 0 with cess2 1 gives {12, 0.24, 1}.
    ''' </summary>
    Public Function GetStRate(ByVal tariff As Object, ByVal dt As Object) As Decimal() 'myneww '10953'
        Dim r As DataRow
        r = GetDR("select top 1 * from sttable where " & tariff _
                    & " between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        Dim mSTR, mCess, Mcess2 As Decimal
        If IsNothing(r) Then
            mSTR = 0
        Else
            If r("cessonwhat") = 1 Then
                If r("discount") <> 0 Then
                    mSTR = r("rate") - (r("Rate") * r("discount") / 100)
                    mCess = mSTR * (r("cess") / 100)
                Else
                    mSTR = r("Rate")
                    mCess = mSTR * r("cess") / 100
                End If
            Else
                If r("discount") <> 0 Then
                    mSTR = r("rate") - (r("rate") * r("discount") / 100)
                    mCess = r("Cess") - (r("Cess") * r("discount") / 100)
                Else
                    mSTR = r("rate")
                    mCess = r("Cess")
                End If
            End If

            ' The tax rate is worked out again in the same way, so mSTR keeps its value and only
            ' Mcess2 is new.
            If r("cessonwhat2") = 1 Then
                If r("discount") <> 0 Then
                    mSTR = r("rate") - (r("Rate") * r("discount") / 100)
                    Mcess2 = mSTR * (r("cess2") / 100)
                Else
                    mSTR = r("Rate")
                    Mcess2 = mSTR * r("cess2") / 100
                End If
            Else
                If r("discount") <> 0 Then
                    mSTR = r("rate") - (r("rate") * r("discount") / 100)
                    Mcess2 = r("cess2") - (r("cess2") * r("discount") / 100)
                Else
                    mSTR = r("rate")
                    Mcess2 = r("cess2")
                End If
            End If
        End If
        Return {mSTR, mCess, Mcess2}
    End Function
    ''' <summary>
    ''' Returns amounts, not rates, from the stmasterpbacc slab covering tariff: slot 0 is the tax,
    ''' slots 1 and 2 the cesses, slot 3 the tax rate. Slot 4 is never set and stays 0.
    ''' </summary>
    Public Function GetPBStAmount(ByVal tariff As Object, ByVal dt As String) As Array 'myneww '10953'
        Dim r As DataRow, StAmt As Decimal
        Dim StAmounts(4) As Decimal
        r = GetDR("select top 1 * from stmasterpbacc where " & tariff _
               & " between samt and eamt and '" & dt & "' between sdt and edt", 0, 1000000)
        If IsNothing(r) Then
            StAmounts(0) = 0
            StAmounts(1) = 0
            StAmounts(2) = 0
            StAmounts(3) = 0
        Else
            ' Here a nonzero discount is the percentage of the tariff that is taxed, not a cut in
            ' the rate. Example: tariff 1000 with discount 60 gives a base of 600. At rate 12,
            ' slot 0 is 72. A cess of 2 is 1.44 when taken on the tax (cessonwhat 1) and 12 when
            ' taken on the base.
            If r("discount") <> 0 Then
                StAmt = (tariff * r("discount")) / 100
            Else
                StAmt = tariff
            End If
            StAmounts(3) = r("rate")
            ' A zero base leaves the three amounts at 0, while slot 3 still carries the rate.
            If StAmt <> 0 Then
                StAmounts(0) = (StAmt * r("rate")) / 100
                If r("cessonwhat") = 1 Then
                    StAmounts(1) = ((StAmounts(0) * r("cess")) / 100)
                Else
                    StAmounts(1) = (StAmt * r("cess")) / 100
                End If
                If r("cessonwhat2") = 1 Then 'myneww
                    StAmounts(2) = (StAmounts(0) * r("cess2")) / 100
                Else
                    StAmounts(2) = (StAmt * r("cess2")) / 100
                End If
            End If
        End If
        Return StAmounts
    End Function
    ''' <summary>
    ''' Reads the company's g_finalbillul with a parameterized query and returns the first row's
    ''' value, or "" when the company has no row. Returning from inside the Using still closes the
    ''' connection.
    ''' </summary>
    Public Function GetFBUL(ByVal M_Co) As String
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim CMD As New SqlCommand("select g_finalbillul from company where company=@company", CN)
            CMD.Parameters.AddWithValue("@company", M_Co)
            Dim RDR As SqlDataReader = CMD.ExecuteReader
            If RDR.Read Then
                Return RDR("G_FinalBIllUL")
            End If
        End Using
        Return ""
    End Function
End Module
