' Lets the user pick a phone outlet and a date range, then prints every phone bill for that outlet
' on those days through PRINTPH. The outlet list is loaded into the dataset at form load, and the
' print button reuses that dataset for a count check. Before printing, the button stores the
' ordered query in G_PHContSQL and sets G_PHContPrint to 1, clearing it back to 0 once PRINTPH
' returns.
Option Explicit On
Public Class Frm_PrintPHONECont

    Dim SQL As String
    Dim DS As New DataSet

    Private Sub Frm_PrintPHONECont_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_PrintPHONECont_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_PrintPHONECont_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from phoutlet order by name", "2", 10000000, 0, "org")
        With ComboBoxOutlets
            .DataSource = DS.Tables("2")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        SetIndex(ComboBoxOutlets, 0)
    End Sub

    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        ' When slot 2 of G_KITPrinterType is 0, the run stops here with the message and nothing is
        ' queried or printed.
        If G_KITPrinterType(2) = 0 Then
            MsgBox("This option can be used  only if the Default KOT printer is not DMP")
            Exit Sub
        End If
        ' Both dates become day counts from a fixed base, so the time of day is ignored. For
        ' example, a bill at 5 Mar 2024 14:30 still falls within a range ending 5 Mar 2024.
        ExecuteSQLDs(DS, "select * from phone where outlet=" & ComboBoxOutlets.SelectedValue & " and datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and  datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') ", "3", 10000000, 0, "org")
        If DS.Tables("3").Rows.Count <= 0 Then
            MsgBox("There is no bill to print")
            Exit Sub
        End If
        ' This is the same filter as the count check, sorted by day and then by sno.
        G_PHContSQL = "select * from phone where outlet=" & ComboBoxOutlets.SelectedValue & " and datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and  datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') order by datediff(d,'1/1/2010',txndt),sno "
        G_PHContPrint = 1
        PRINTPH(G_KITBILL.BNo, 1)
        G_PHContPrint = 0
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
