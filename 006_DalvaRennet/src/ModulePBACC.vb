' Mails a customer a short bill notice and reports the outcome on a label. SendMailsToclientNEW
' reads the bill joined to its client by ctrlno and cleans the address with TRIMEMAIL. It stops
' with a label message when the bill or address is missing; otherwise SendMail's result picks the
' label text. A non-empty G_MailSubject replaces the default "BILL - name" subject.
Option Compare Text
Imports System.Data.SqlClient

Module ModulePBACC
    Public G_MailSubject As String = ""

    Public Sub SendMailsToclientNEW(ByVal CtrlNo As Integer, ByVal Email1 As Integer, ByVal DispReport As Integer, ByVal Lbl As Label, ByVal CCSales As Integer, ByVal Opt As Integer)
        Dim DR As DataRow = GetDRParams("select bills.bno,bills.txndt,bills.amount,clients.name,clients.email from bills join clients on bills.custid=clients.ctrlno where bills.ctrlno=@ctrlno", _
            New SqlParameter("@ctrlno", CtrlNo))
        If IsNothing(DR) Then Lbl.Text = "Bill not found" : Exit Sub
        Dim MailTo As String = TRIMEMAIL(GiveNull(DR("email"), "").ToString.Trim)
        If MailTo = "" Then Lbl.Text = "Bill No. " & DR("bno") & " : not mailed" : Exit Sub
        Dim Body As String = "Dear " & DR("name").ToString.Trim & "," & vbCrLf & "Bill No. " & DR("bno").ToString.Trim & " dated " & Format(DR("txndt"), "dd MMM yyyy") & " for Rs." & Format(DR("amount"), "#0.00")
        If SendMail(MailTo, Body, IIf(G_MailSubject = "", "BILL - " & DR("name").ToString.Trim, G_MailSubject)) Then
            Lbl.Text = "Bill No. " & DR("bno") & " mailed to " & MailTo
        Else
            Lbl.Text = "Bill No. " & DR("bno") & " : mail failed"
        End If
    End Sub
End Module
