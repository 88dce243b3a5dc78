' Collects text lines in a memory buffer between Open and Close and sends the whole job at Close.
' Write needs Open first. Close does nothing when no buffer is open, and it clears the buffer
' before sending, so a second Close returns at once. Close picks one of three targets from the
' name: file or port, Windows spooler, or a spool folder.
Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' Raw text to a printer, one line per Write. A port (LPT1, COM1, PRN) or a file path is written
''' to as a file. A printer name goes to the Windows spooler; where there is none (Mono on Linux)
''' it is appended to spool/&lt;printer name&gt;.txt beside the program.
''' </summary>
Public Class DPrint

    Dim PrinterName As String
    Dim Buf As MemoryStream

    ''' <summary>
    ''' This is the level-1 document info passed to StartDocPrinter; the RAW data type asks the
    ''' spooler to pass the bytes through without rendering them.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Class DOCINFO
        Public pDocName As String = "DPrint"
        Public pOutputFile As String = Nothing
        Public pDataType As String = "RAW"
    End Class
    Private Declare Auto Function OpenPrinter Lib "winspool.drv" (ByVal pPrinterName As String, ByRef phPrinter As IntPtr, ByVal pDefault As IntPtr) As Boolean
    Private Declare Auto Function StartDocPrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr, ByVal Level As Integer, <[In]()> ByVal pDocInfo As DOCINFO) As Boolean
    Private Declare Function WritePrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr, ByVal pBytes As Byte(), ByVal dwCount As Integer, ByRef dwWritten As Integer) As Boolean
    Private Declare Function EndDocPrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr) As Boolean
    Private Declare Function ClosePrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr) As Boolean

    Public Sub Open(ByVal Printer As String)
        PrinterName = Printer.Trim
        Buf = New MemoryStream
    End Sub

    Public Sub Write(ByVal Text As String)
        ' Code page 28591 (ISO-8859-1) maps each character up to U+00FF to one byte, and
        ' characters beyond it become "?"; each line ends in CR LF.
        Dim B() As Byte = System.Text.Encoding.GetEncoding(28591).GetBytes(Text & vbCrLf)
        Buf.Write(B, 0, B.Length)
    End Sub

    Public Sub Close()
        If Buf Is Nothing Then Exit Sub
        Dim B() As Byte = Buf.ToArray
        Buf = Nothing
        ' Example: "LPT1" and "C:\out.txt" count as paths, while "Office Printer" does not. The
        ' regex is anchored, so "LPT12" is not a port name.
        Dim IsPath As Boolean = PrinterName.IndexOfAny(New Char() {"\"c, "/"c, ":"c}) >= 0 _
            Or System.Text.RegularExpressions.Regex.IsMatch(PrinterName, "^(LPT\d|COM\d|PRN)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        If IsPath Then
            ' Append mode adds each job to the end of an existing file.
            Using F As New FileStream(PrinterName, FileMode.Append, FileAccess.Write)
                F.Write(B, 0, B.Length)
            End Using
        ElseIf Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Dim H As IntPtr
            If Not OpenPrinter(PrinterName, H, IntPtr.Zero) Then Throw New IOException("Printer " & PrinterName & " not found")
            Dim Written As Integer
            ' StartDocPrinter, WritePrinter, EndDocPrinter and ClosePrinter run in this order on
            ' the handle opened above.
            StartDocPrinter(H, 1, New DOCINFO)
            WritePrinter(H, B, B.Length, Written)
            EndDocPrinter(H)
            ClosePrinter(H)
        Else
            Dim Folder As String = Path.Combine(Windows.Forms.Application.StartupPath, "spool")
            ' CreateDirectory does nothing when the folder already exists.
            Directory.CreateDirectory(Folder)
            Dim FName As String = PrinterName
            ' Names with \, / or : were already sent to the path branch, so this replaces the
            ' other characters that cannot appear in a file name, such as "*" becoming "_".
            For Each C As Char In Path.GetInvalidFileNameChars
                FName = FName.Replace(C, "_"c)
            Next
            Using F As New FileStream(Path.Combine(Folder, FName & ".txt"), FileMode.Append, FileAccess.Write)
                F.Write(B, 0, B.Length)
            End Using
        End If
    End Sub

End Class
