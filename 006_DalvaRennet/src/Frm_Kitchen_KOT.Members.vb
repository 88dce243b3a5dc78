' Saves a kitchen order ticket. It works out the pending code for the chosen service type and
' checks it and the KOT number, then refreshes totals with DoTotal. Inside one transaction it
' inserts a currentkot row for each grid line that has an item and a quantity. Every row gets the
' same KOTConst, which is then used to print the ticket before the grid is reset.
Imports System.Data.SqlClient

Partial Public Class Frm_Kitchen_KOT
    Public Sub DoFinal()
        ' The combo index is offset by one, so the first entry gives pend type 1.
        Dim PendType As Integer = ComboServiceType.SelectedIndex + 1
        Dim PendCode As String = ""
        Select Case PendType
            Case PERSON.TABLE
                If Not IsNothing(TBTABLENO.DRV) AndAlso TBTABLENO.txtSelection.Text.Trim <> "" Then PendCode = TBTABLENO.DRV("tno").ToString.Trim
            Case PERSON.GUEST
                If Not IsNothing(PbList2.DRV) Then PendCode = PbList2.DRV("gno").ToString
            Case Else
                If Not IsNothing(LstWords.SelectedItem) Then PendCode = CType(LstWords.SelectedItem, DataRowView)("ctrlno").ToString
        End Select
        ' Table codes may be non-numeric, but the other service types need a positive number, so a
        ' guest code of "0" is rejected.
        If PendCode = "" OrElse (PendType <> PERSON.TABLE And Val(PendCode) <= 0) Then MsgBox("Select the " & ComboServiceType.Text) : Exit Sub
        Dim KOTNo As Integer = CInt(Val(KOTText.Text))
        If Not G_AUTOKOT And KOTNo <= 0 Then MsgBox("Enter KOT Number") : KOTText.Focus() : Exit Sub
        DoTotal()
        Dim KOTConst As Integer
        Dim Saved As Boolean = False
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim TR As SqlTransaction = CN.BeginTransaction
            ' Both values are max plus one, read inside the transaction. An empty table gives 1
            ' and 1. With auto numbering, the typed KOT number is replaced by this value.
            Dim CMD As New SqlCommand("select kc=isnull(max(kotconstant),0)+1,kot=isnull(max(kot),0)+1 from currentkot", CN, TR)
            Using RD As SqlDataReader = CMD.ExecuteReader
                RD.Read()
                KOTConst = RD("kc")
                If G_AUTOKOT Then KOTNo = RD("kot")
            End Using
            CMD.CommandText = "insert into currentkot (outlet,kot,code,qty,rate,strate,tax,pend_type,pend_code,bno,waiter,ratetype,txndt,kotconstant) " & _
                "values ((select outlet from kitmast where code=@code),@kot,@code,@qty,@rate,@strate,@tax,@pendtype,@pendcode,0,@waiter,@ratetype,getdate(),@kotconstant)"
            For Each R As DataGridViewRow In Grid1.Rows
                ' Rows missing an item code (column 4) or a quantity (column 2) are not saved.
                If Val(Givenothing(R.Cells(4).Value, 0)) = 0 Or Val(Givenothing(R.Cells(2).Value, 0)) = 0 Then Continue For
                CMD.Parameters.Clear()
                CMD.Parameters.AddWithValue("@code", CInt(Val(R.Cells(4).Value)))
                CMD.Parameters.AddWithValue("@kot", KOTNo)
                CMD.Parameters.AddWithValue("@qty", CDec(Val(R.Cells(2).Value)))
                CMD.Parameters.AddWithValue("@rate", CDec(Val(Givenothing(R.Cells(8).Value, 0))))
                CMD.Parameters.AddWithValue("@strate", CDec(Val(Givenothing(R.Cells(5).Value, 0))))
                CMD.Parameters.AddWithValue("@tax", CDec(Val(Givenothing(R.Cells(9).Value, 0))))
                CMD.Parameters.AddWithValue("@pendtype", PendType)
                CMD.Parameters.AddWithValue("@pendcode", PendCode)
                CMD.Parameters.AddWithValue("@waiter", CInt(GiveNull(WaiterText.SelectedValue, 1, 1)))
                CMD.Parameters.AddWithValue("@ratetype", CInt(m_RType))
                CMD.Parameters.AddWithValue("@kotconstant", KOTConst)
                CMD.ExecuteNonQuery()
                Saved = True
            Next
            ' If no row qualified, nothing is kept or printed, and the grid stays as entered.
            If Not Saved Then TR.Rollback() : MsgBox("Please enter the KOT details") : Exit Sub
            TR.Commit()
        End Using
        ' Runs only after the commit. KOTConst identifies every row of this ticket.
        PrintKOT(KOTConst)
        KOTText.Text = ""
        InitGrid1()
    End Sub
End Class
