' Declares the native card DLL's functions through P/Invoke and reads a hotel identifier from a
' card on the USB reader. rdCard calls InitUSB, then ReadCard into the shared 128-character buffer
' bufCard, checks the status and prefix, and decodes hex fields into HotelID. Results live in
' public module state (st, flagUSB, bufCard, HotelID), so HotelID is meaningful only after rdCard
' returns True. Failures are shown to the user in message boxes, not raised as exceptions.
Option Compare Text
Imports System.Runtime.InteropServices
Module ModuleCardLockPROUSB
    ''' <summary>
    ''' Holds the status code from the most recent ReadCard call; zero means success.
    ''' </summary>
    Public st As Integer

    Public flagUSB As Byte
    Public HotelID As Integer
    ''' <summary>
    ''' String parameters marked VBByRefStr are passed by reference so the native side can write
    ''' into them in place, which means callers must pass strings already long enough for the
    ''' output.
    ''' </summary>
    <DllImport("proRFL.Dll", EntryPoint:="GetDLLVersion", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function GetDLLVersion(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef sDllVer As String) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="initializeUSB", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function initializeUSB(ByVal fUSB As Byte) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="Buzzer", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function Buzzer(ByVal fUSB As Byte, ByVal t As Integer) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="ReadCard", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function ReadCard(ByVal fUSB As Byte, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef Buffer As String) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="GuestCard", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function GuestCard(ByVal fUSB As Byte, ByVal dlsCoID As Integer, ByVal CardNo As Integer, ByVal dai As Integer, ByVal llock As Integer, ByVal pdoors As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef BTime As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef ETime As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef LockNo As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef CardHexStr As String) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="CardErase", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function CardErase(ByVal fUSB As Byte, ByVal dlsCoID As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef CardHexStr As String) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="LimitCard", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function LimitCard(ByVal fUSB As Byte, ByVal dlsCoID As Integer, ByVal CardNo As Integer, ByVal dai As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef BTime As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef LCardNo As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef CardHexStr As String) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="hex_a", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function hex_a(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef hex As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef a As String, ByVal length As Integer) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="a_hex", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function a_hex(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef a As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef hex As String, ByVal length As Integer) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="GetCardTypeByCardDataStr", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function GetCardTypeByCardDataStr(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef CardDataStr As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef CardType As String) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="GetGuestLockNoByCardDataStr", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function GetGuestLockNoByCardDataStr(ByVal dlsCoID As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef CardDataStr As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef LockNo As String) As Integer
    End Function
    <DllImport("proRFL.Dll", EntryPoint:="GetGuestETimeByCardDataStr", SetLastError:=True,
                CharSet:=CharSet.Ansi, ExactSpelling:=True)>
    Public Function GetGuestETimeByCardDataStr(ByVal dlsCoID As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef CardDataStr As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef ETime As String) As Integer
    End Function
    ''' <summary>
    ''' Preallocated to 128 spaces so native calls have room to write their output.
    ''' </summary>
    Public bufCard As String = New String(" "c, 128)
    Public bufHexStr As String = New String(" "c, 128)
    ''' <summary>
    ''' Returns True only when the reader initialises, the read succeeds and the data has the
    ''' expected prefix; HotelID is left unchanged on any other path.
    ''' </summary>
    Public Function rdCard() As Boolean
        If InitUSB() = False Then
            ' Zero converts to False, so a failed initialisation returns False without attempting
            ' a read.
            Return (0)
        End If
        rdCard = False
        ' InitUSB passes its own value of 1, so this assignment is what the later ReadCard call
        ' uses.
        flagUSB = 1 '-------------usb 
        ' Resets the buffer to 128 spaces before each read so it has room and no leftover data
        ' from an earlier read.
        bufCard = Space(128)
        st = ReadCard(flagUSB, bufCard)
        ' A nonzero status is shown with its number; the buffer is not inspected in that case.
        If st <> 0 Then
            MsgBox("Card Reader Error: " & st, MsgBoxStyle.Critical)
        ElseIf Left(bufCard, 6) <> "551501" Then
            ' Shows the raw buffer so the unexpected content can be seen.
            MsgBox("·¢¿¨Æ÷µÄ¸ÐÓ¦ÇøÎÞ¿¨" & vbLf & bufCard, MsgBoxStyle.Exclamation)
        Else
            Dim s As String
            Dim I As Long
            ' Characters 11 to 14 form a four-digit hex field.
            s = Mid(bufCard, 11, 4)
            ' Mod 16384 keeps only the low 14 bits; for example "C123" is 49443, which becomes
            ' 291.
            I = CLng("&H" & s) Mod (256 * 64)
            s = Mid(bufCard, 9, 2)
            ' Characters 9 and 10 form the high part, shifted up by 65536; with "02" and the
            ' example above, HotelID is 131072 + 291 = 131363.
            I = I + CLng("&H" & s) * 65536
            HotelID = I
            rdCard = True
        End If
    End Function
    Public Function InitUSB() As Boolean
        Dim usb As Integer
        usb = 1
        ' A return of zero means success; any other value is treated as not connected.
        Dim ret As Integer = initializeUSB(usb)
        If ret <> 0 Then
            MsgBox("Card Reader is not connected/Initialized")
        Else
        End If
        If ret = 0 Then Return True Else Return False

    End Function

End Module
