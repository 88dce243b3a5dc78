''' <summary>
''' The Windows calls the suite makes. Elsewhere (Mono on Linux) they change nothing: no key reads
''' as toggled, the locale is the current culture's, and nothing is set or posted.
''' </summary>
Public Class Win32API

    Private Declare Function GetKeyStateW Lib "user32" Alias "GetKeyState" (ByVal nVirtKey As Integer) As Short
    Private Declare Function GetSystemDefaultLCIDW Lib "kernel32" Alias "GetSystemDefaultLCID" () As Integer
    Private Declare Auto Function SetLocaleInfoW Lib "kernel32" Alias "SetLocaleInfo" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String) As Boolean
    Private Declare Auto Function PostMessageW Lib "user32" Alias "PostMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean

    ''' <summary>
    ''' The Declare functions above are bound only on their first call, so routing every call
    ''' through this check keeps them from being loaded off Windows.
    ''' </summary>
    Private Shared Function OnWindows() As Boolean
        Return Environment.OSVersion.Platform = PlatformID.Win32NT
    End Function

    ''' <summary>
    ''' A result of 0 has neither the high bit (key down) nor the low bit (toggled) set, so either
    ''' test reads false.
    ''' </summary>
    Public Shared Function GetKeyState(ByVal nVirtKey As Integer) As Short
        If OnWindows() Then Return GetKeyStateW(nVirtKey)
        Return 0
    End Function

    Public Shared Function GetSystemDefaultLCID() As Integer
        If OnWindows() Then Return GetSystemDefaultLCIDW()
        ' The current culture's LCID is used in its place, for example 1033 for en-US.
        Return Globalization.CultureInfo.CurrentCulture.LCID
    End Function

    Public Shared Function SetLocaleInfo(ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String) As Boolean
        ' False here is the same result the native call gives when it fails.
        If OnWindows() Then Return SetLocaleInfoW(Locale, LCType, lpLCData)
        Return False
    End Function

    Public Shared Function PostMessage(ByVal hWnd As Integer, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Boolean
        ' The Integer arguments are wrapped in IntPtr for the native call.
        If OnWindows() Then Return PostMessageW(New IntPtr(hWnd), Msg, New IntPtr(wParam), New IntPtr(lParam))
        Return False
    End Function

End Class
