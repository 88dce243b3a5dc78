''' <summary>
''' Bills a tour that is not yet billed. Load reads the tour's cost and the total of its advances,
''' and the balance label follows every edit of the amount or the discount. Bill marks the tour
''' billed with the next bill number for its outlet's company, then closes the form, calls
''' Frm_TourRegister.BRefresh and passes the tour to PrintTABill.
''' </summary>
Public Class Frm_TATourBilling
    ''' <summary>
    ''' Holds the total of the tour's advances, read once at Load.
    ''' </summary>
    Dim m_Advance As Decimal

    Sub ShowBalance()
        ' Balance = amount − discount − advances; for example, 10000 − 500 − 3000 = 6500.00. Text
        ' that Val cannot read counts as 0.
        LabelBalance.Text = Format(Val(TBAmount.Text) - Val(TBDiscount.Text) - m_Advance, "#0.00")
    End Sub

    Private Sub Frm_TATourBilling_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TATourBilling_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select name,tc,isnull((select sum(amt) from ta_advance where ictrlno=ta_itinerary.ctrlno),0) advance from ta_itinerary where ctrlno=@ctrlno and isnull(billed,'')<>'Y'", New SqlClient.SqlParameter("@ctrlno", G_TACtrlno))
        ' A tour that is missing or already billed closes the form at once.
        If IsNothing(DR) Then Me.Close() : Exit Sub
        LabelTour.Text = "Tour No. " & G_TACtrlno & " : " & GiveNull(DR("name"), "")
        TBAmount.Text = Format(GiveNull(DR("tc"), 0), "#0.00")
        m_Advance = GiveNull(DR("advance"), 0)
        LabelAdvance.Text = Format(m_Advance, "#0.00")
        ShowBalance()
        ActiveControl = TBAmount
    End Sub

    Private Sub TBAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBAmount.TextChanged, TBDiscount.TextChanged
        ShowBalance()
    End Sub

    Private Sub TBAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAmount.KeyDown
        If e.KeyCode = Keys.Enter Then TBDiscount.Focus()
    End Sub

    Private Sub TBDiscount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonBill.Focus()
    End Sub

    Private Sub ButtonBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBill.Click
        If Val(TBAmount.Text) <= 0 Then MsgBox("Enter the cost of the tour") : TBAmount.Focus() : Exit Sub
        ' A discount equal to the cost passes, giving a bill amount of 0.
        If Val(TBDiscount.Text) > Val(TBAmount.Text) Then MsgBox("Discount cannot exceed the tour cost") : TBDiscount.Focus() : Exit Sub
        If MsgBox("Make the bill for this tour?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' Bills are numbered per company of the tour's outlet; a tour already billed is left as it is.
        Try
            ' xact_abort rolls the whole batch back on any error. The tablockx hint holds an
            ' exclusive lock on ta_itinerary until commit, so two bills of one company cannot read
            ' the same maximum; if that company's highest bill number is 41, this tour gets 42. A
            ' tour billed in the meantime matches no row, yet the form still closes and prints.
            ExecuteSQLWithParams("set xact_abort on begin tran declare @co int select @co=company from toutlet where outlet=(select outlet from ta_itinerary where ctrlno=@ctrlno) " & _
                "update ta_itinerary set billed='Y',billdate=getdate(),tc=@tc,discount=@discount,billamt=@tc-@discount," & _
                "billno=(select isnull(max(billno),0)+1 from ta_itinerary with (tablockx) where outlet in (select outlet from toutlet where company=@co)) where ctrlno=@ctrlno and isnull(billed,'')<>'Y' commit", _
                New SqlClient.SqlParameter("@ctrlno", G_TACtrlno), New SqlClient.SqlParameter("@tc", Val(TBAmount.Text)), New SqlClient.SqlParameter("@discount", Val(TBDiscount.Text)))
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Me.Close()
        Frm_TourRegister.BRefresh()
        PrintTABill(G_TACtrlno)
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
