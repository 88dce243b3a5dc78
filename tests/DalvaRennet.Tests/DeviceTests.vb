' Tests the fingerprint form and the card routines by driving them through environment variables
' and reading back what they report. Because xUnit builds a new class instance for every test, the
' constructor runs before each one and points PRORFL_CARD at a new empty temp file, so no two
' tests share that file. Finger writes a synthetic ridge image to a temp file. The fingerprint
' test puts that path in CG4_IMAGE before each capture or verify click. The card tests write a
' guest card, read it with rdCard, and decode fields from bufCard using the HotelID it returns.
Imports DalvaRen.net
Imports Xunit

' The devices: the fingerprint scanner behind Frm_LTI and the PROUSB card encoder behind
' ModuleCardLockPROUSB, on their stand-ins in stubs/CG4Essentials and stubs/ProRFL.
Public Class DeviceTests
    Public Sub New()
        Harness.StartWatcher()
        ' GetTempFileName creates a zero-byte file and returns its path, so each test starts with
        ' its own empty file rather than one another test wrote to.
        Environment.SetEnvironmentVariable("PRORFL_CARD", IO.Path.GetTempFileName)
    End Sub

    ' A 320x480 grey image of straight ridges, across or along the finger.
    Private Function Finger(ByVal Across As Boolean) As String
        ' The upper bound 320*480-1 gives 153,600 bytes, one grey byte per pixel, laid out row by
        ' row with rows 320 bytes wide.
        Dim Img(320 * 480 - 1) As Byte
        For I As Integer = 0 To Img.Length - 1
            ' Across takes the row index (I \ 320), so grey changes down the image and is constant
            ' along each row; otherwise the column (I Mod 320) varies, turning the stripes by 90
            ' degrees. Values stay within 28..228. For example, I=640 with Across is row 2:
            ' sin(1)≈0.841, giving 212.1, and CByte rounds it to 212.
            Img(I) = CByte(128 + 100 * Math.Sin(If(Across, I \ 320, I Mod 320) / 2))
        Next
        Dim Path As String = IO.Path.GetTempFileName
        IO.File.WriteAllBytes(Path, Img)
        Return Path
    End Function

    <Fact>
    Public Sub StoredFingerPrintPassesAndAnotherFingerFails()
        ' The stored template global is cleared first, so the capture below is the only template
        ' the verify clicks can be compared with.
        bTemplateDataOne = Nothing
        Dim F As Frm_LTI = DalvaRen.net.My.MyProject.Forms.Frm_LTI
        F.Show()
        ' The order matters: capture with one stripe direction, then verify with the turned image,
        ' then with the same image. The mismatch check comes first, so a verify that accepted any
        ' finger would fail here.
        Environment.SetEnvironmentVariable("CG4_IMAGE", Finger(True))
        F.ButtonCapture.PerformClick()
        Assert.Equal("Finger Print Stored", F.LabelStatus.Text)
        Environment.SetEnvironmentVariable("CG4_IMAGE", Finger(False))
        F.ButtonVerify.PerformClick()
        Assert.Equal("Finger Print NOT Matching", F.LabelStatus.Text)
        Environment.SetEnvironmentVariable("CG4_IMAGE", Finger(True))
        F.ButtonVerify.PerformClick()
        Assert.Equal("Finger Print Verified", F.LabelStatus.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub SkippedVerificationIsInTheAccessLog()
        Harness.BehindLicence()
        ' The count below filters on gno=5, the guest number set here, and expects exactly one
        ' row.
        G_FPCheck = 1
        G_CO_GNo = 5
        Dim F As Frm_LTI = DalvaRen.net.My.MyProject.Forms.Frm_LTI
        F.Show()
        F.ButtonSkip.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from acclog where txntype=256 and gno=5")))
    End Sub

    <Fact>
    Public Sub IssuedGuestCardIsReadBackWithItsRoomAndDeparture()
        ' The lock number is six characters and both times are ten, the same lengths as the Space
        ' buffers used to read them back.
        Dim LockNo As String = "000101", BTime As String = "2612141200", ETime As String = "2612161100"
        ' Zero is the expected return of GuestCard and of each decode call below.
        Assert.Equal(0, GuestCard(1, 65541, 7, 0, 0, 0, BTime, ETime, LockNo, bufHexStr))
        Assert.True(rdCard())
        ' rdCard must have set HotelID to the value passed as GuestCard's second argument. The
        ' decode calls below use it.
        Assert.Equal(65541, HotelID)
        ' The read buffers are pre-sized to 6 and 10 characters, the lengths of the values that
        ' come back.
        Dim ReadLockNo As String = Space(6), ReadETime As String = Space(10)
        Assert.Equal(0, GetGuestLockNoByCardDataStr(HotelID, bufCard, ReadLockNo))
        Assert.Equal(0, GetGuestETimeByCardDataStr(HotelID, bufCard, ReadETime))
        Assert.Equal("000101", ReadLockNo)
        Assert.Equal("2612161100", ReadETime)
    End Sub

    <Fact>
    Public Sub ClearedCardHoldsNoRoom()
        ' A guest card is written first, so the erase has data to clear. After the erase, the card
        ' reads back with type "00" and lock number "000000".
        Assert.Equal(0, GuestCard(1, 65541, 7, 0, 0, 0, "2612141200", "2612161100", "000101", bufHexStr))
        Assert.Equal(0, CardErase(1, 65541, bufHexStr))
        Assert.True(rdCard())
        Dim CardType As String = Space(2), ReadLockNo As String = Space(6)
        Assert.Equal(0, GetCardTypeByCardDataStr(bufCard, CardType))
        Assert.Equal(0, GetGuestLockNoByCardDataStr(HotelID, bufCard, ReadLockNo))
        Assert.Equal("00", CardType)
        Assert.Equal("000000", ReadLockNo)
    End Sub
End Class
