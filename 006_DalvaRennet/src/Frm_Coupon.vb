' Lets coupons be entered against a bill and passes the accepted ones back through the shared
' arrays PPC, PPCAmt and PPCBillAmt, each indexed by PPCCaller. Load shows the caller's earlier
' coupons from PPC(PPCCaller) and the bill amount, and the total is recomputed after each cell
' edit. ButtonOK runs TakeCoupons, which checks the list against the database. Only when every
' check passes does it rewrite the caller's slot and close the form.
Imports System.Data.SqlClient
Public Class Frm_Coupon
    Dim DT As New DataTable

    Private Sub Frm_Coupon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DT.Columns.Add("Coupon No.")
        DT.Columns.Add("Amount", GetType(Decimal))
        If Not IsNothing(PPC(PPCCaller)) Then
            ' The last element of the slot is the empty element TakeCoupons writes, so the loop
            ' stops one short. Index 0 holds the coupon number and 4 the amount, and entries with
            ' a zero amount are not shown.
            For J As Integer = 0 To PPC(PPCCaller).Length - 2
                If Not IsNothing(PPC(PPCCaller)(J)) AndAlso GiveNull(PPC(PPCCaller)(J)(4), 0, 0) <> 0 Then DT.Rows.Add(PPC(PPCCaller)(J)(0), PPC(PPCCaller)(J)(4))
            Next
        End If
        DGV1.DataSource = DT
        DGV1.Columns(0).Width = 250
        LabelBill.Text = "Bill Amount " & Format(PPCBillAmt(PPCCaller), "#0.00")
        ShowTotal()
    End Sub

    Sub ShowTotal()
        ' Compute gives DBNull when no row has an amount, so the sum passes through GiveNull
        ' before it is formatted.
        LabelTotal.Text = Format(GiveNull(DT.Compute("sum(Amount)", ""), 0, 0), "#0.00")
    End Sub

    Private Sub DGV1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        ShowTotal()
    End Sub

    ''' <summary>
    ''' Checks the coupons (each once, none encashed before, not more than the bill) and hands
    ''' them to the caller's slot of PPC, with their total in PPCAmt.
    ''' </summary>
    Public Function TakeCoupons() As Boolean
        ' Commits the cell still being typed in, so its value is in DT before the checks read it.
        DGV1.EndEdit()
        Dim Tot As Decimal = 0
        Dim Seen As New List(Of String)
        Using CN As New SqlConnection(CnString)
            CN.Open()
            For Each R As DataRow In DT.Rows
                Dim No As String = Trim(GiveNull(R(0), "", 0))
                If No = "" Then Continue For
                If Seen.Contains(No) Then MsgBox("Coupon " & No & " is entered twice") : Return False
                Seen.Add(No)
                Dim CMD As New SqlCommand("select count(*) from prepaidhist where couponno=@c", CN)
                CMD.Parameters.AddWithValue("@c", No)
                If CMD.ExecuteScalar > 0 Then MsgBox("Coupon " & No & " is already encashed") : Return False
                Tot += GiveNull(R(1), 0, 0)
            Next
        End Using
        ' A total equal to the bill is accepted. Because every failed check returns before this
        ' point, the caller's PPC slot is untouched unless all checks pass.
        If Tot > PPCBillAmt(PPCCaller) Then MsgBox("Coupons exceed the bill amount") : Return False
        ' Blank rows are skipped in both passes and every other row entered Seen, so the counts
        ' match: two coupons give elements 0 and 1 plus the empty element 2, which Load skips.
        ReDim PPC(PPCCaller)(Seen.Count)
        Dim J As Integer = 0
        For Each R As DataRow In DT.Rows
            If Trim(GiveNull(R(0), "", 0)) = "" Then Continue For
            PPC(PPCCaller)(J) = New Object() {Trim(R(0)), "", "", "", GiveNull(R(1), 0, 0), ""}
            J += 1
        Next
        PPC(PPCCaller)(J) = New Object(5) {}
        PPCAmt(PPCCaller) = Tot
        Return True
    End Function

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If TakeCoupons() Then Me.Close()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Coupon_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
