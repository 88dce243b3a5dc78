' Recalculates the rent tax, GST and service-charge figures on the bill-modification form for the
' grid's current bill, then calls FillModifiedRent. UpDateRent reads the stored bill from billhist
' and works out the room number, either from the stay history or from the text box. It then runs
' spltp or spltp2 for both rent blocks through GetFirstRow and writes the results into text boxes
' and form-level fields. MarkRoomList checks or unchecks the room entries named in RCount and then
' empties RCount. Option Compare Text makes the "Y" flag tests and the room-name matches
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_BillModify4
    Inherits System.Windows.Forms.Form

    Sub UpDateRent()
        Dim i As Integer
        Dim aqty As Decimal
        Dim RNo As String
        Dim LTAMT As Decimal
        Dim LTAMT1 As Decimal

        ' Nothing is recalculated while the form initializes, when no grid row is current, or when
        ' the row's ctrlno is null or zero. These early exits also skip FillModifiedRent.
        If Initializing Then Exit Sub
        If IsNothing(Gride.CurrentRow) Then Exit Sub
        If (GiveNull(Gride.CurrentRow.Cells("ctrlno").Value, 0, 0)) = 0 Then Exit Sub
        Try
            If Initializing Then Exit Sub
            ' A blank or zero TBHeads falls back to NR_Head.
            M_Heads = IIf(Val(TBHeads.Text) = 0, NR_Head, Val(TBHeads.Text))
            m_adroom = 0
            ' m_adroom counts the checked rooms. It reaches spltp only on the discount-included
            ' path.
            For i = 0 To ListViewAllRNo.Items.Count - 1
                If ListViewAllRNo.Items(i).Checked Then m_adroom = m_adroom + 1
            Next
            Using cn As New SqlConnection(CnString)
                SQL = "select * from billhist where cTRLno = @ctrlno"
                cn.Open()
                Dim cm As New SqlCommand
                cm.Connection = cn
                cm.CommandText = SQL
                cm.Parameters.AddWithValue("@ctrlno", Gride.CurrentRow.Cells("ctrlno").Value.ToString)
                ' @ltdt is added once and stays on this reused command. Every later batch built
                ' into SQL or SQLLT1 refers to it, so it must be added before those batches run.
                cm.Parameters.AddWithValue("@ltdt", LabelTxndt.Text)
                Dim DR As SqlDataReader = cm.ExecuteReader
                If DR.Read Then
                    M_CRNo = DR("rno")
                    M_ORGLT = DR("lt")
                    ' The stored rent base is rent minus discount plus taxable, with a null
                    ' taxable counted as 0. For example, 2000 - 200 + 150 gives 1950.
                    M_ORGRent = CDec(DR("rent")) - CDec(DR("discount")) + CDec(GiveNull(DR("taxable"), 0, 0))
                    M_Taxable = GiveNull(DR("taxable"), 0, 0)
                    SQL = "declare @ltamt money exec spltp2 " & Str(M_ORGRent) & "," &
                    "@ltdt,@LTAMT OUT,1," & DR("rno").ToString & "," & DR("rent").ToString & "," & M_Heads & "," & DR("discount").ToString & ",1," & mRentType & " SELECT LTAMT=@LTAMT"
                End If
                DR.Close()
                cm.CommandText = SQL
                DR = cm.ExecuteReader
                If DR.Read Then
                    M_ORGLT1 = Math.Round(CDec(DR("ltamt")), 2)
                End If
                DR.Close()
                ' The discount amount is a percentage of nett rent: 2000 at 10 gives 200.00. The
                ' tax and service-charge steps below read it back from this text box.
                TBDiscAmt.Text = Format(((Val(LabelNettRent.Text) * Val(TBDiscount.Text)) / 100), "#0.00")
                If CB_IgnoreHistory.Checked Then
                    M_CRNo = TbRno.Text
                Else
                    ' This query uses the grent stay whose check-in date up to the day before
                    ' check-out covers the transaction date (cnt=1). If the guest has no grent
                    ' rows, it reads guest instead (cnt=0). If grent rows exist but none covers
                    ' the date, no row is read and M_CRNo keeps the billhist room.
                    cm.CommandText = "if exists(select * from grent where gno=" & m_GNo & ") " &
                        "select *,cnt=1 from grent where gno=" & m_GNo & " and datediff(d,'1/1/2000',@txndt) between (datediff(d,'1/1/2000',ci_date)) and datediff(d,'1/1/2000',co_date)-1 " &
                         "Else select *,cnt=0 from guest where gno=" & m_GNo
                    cm.Parameters.AddWithValue("@txndt", LabelTxndt.Text)
                    DR = cm.ExecuteReader
                    If DR.Read Then
                        If CInt(DR("cnt")) = 0 Then
                            M_CRNo = IIf(Not Val(TbRno.Text) = Val(DR("rno")), Val(TbRno.Text), Val(DR("rno")))
                        Else
                            M_CRNo = DR("rno")
                        End If
                    End If
                    DR.Close()
                End If
                ' Only when LTOK is "Y" are the two tax calls made. Otherwise both amounts become
                ' 0, while m_LRATE and m_LRATE1 keep their earlier values for the GST lines below.
                If LTOK = "Y" Then
                    If CheckBoxLT2.Checked = False Then
                        If CheckBoxDiscoutInclude.Checked = False Then
                            ' With the discount excluded, the first block's base is nett rent
                            ' minus discount plus taxable, and the discount is also passed on its
                            ' own. SQLLT1 does the same for the second block but without taxable.
                            SQL = "declare @lrate money declare @ltamt money exec spltp " & Str(((Val(LabelNettRent.Text) - Val(TBDiscAmt.Text)) + GiveNull(M_Taxable, 0, 0))) & "," &
                             "@ltdt,@LTAMT OUT," & 0 & "," & M_CRNo & "," & Val(LabelNettRent.Text) & "," & M_Heads & "," & Val(TBDiscAmt.Text) & ",0," & mRentType & ",@lrate out SELECT LTAMT=@LTAMT,lrate=@lrate"
                            SQLLT1 = "declare @lrate money declare @ltamt money exec spltp " & Str((Val(LabelNettRent1.Text) - Val(TBDISCAMT1.Text))) & "," &
                             "@ltdt,@LTAMT OUT,0," & M_CRNo & "," & Val(LabelNettRent1.Text) & "," & M_Heads & "," & Val(TBDISCAMT1.Text) & ",0," & mRentType & ",@lrate out SELECT LTAMT=@LTAMT,lrate=@lrate"
                        Else
                            ' With the discount included, the base is nett rent plus taxable, the
                            ' discount argument is 0, and m_adroom replaces the fourth argument.
                            SQL = "declare @lrate money declare @ltamt money exec spltp " & Str((Val(LabelNettRent.Text) + GiveNull(M_Taxable, 0, 0))) & "," &
                              "@ltdt,@LTAMT OUT," & m_adroom & "," & M_CRNo & "," & Val(LabelNettRent.Text) & "," & M_Heads & ",0,0," & mRentType & ",@lrate out SELECT LTAMT=@LTAMT,lrate=@lrate"
                            SQLLT1 = "declare @lrate money declare @ltamt money exec spltp " & Str(Val(LabelNettRent1.Text)) & "," &
                             "@ltdt,@LTAMT OUT,0," & M_CRNo & "," & Val(LabelNettRent1.Text) & "," & M_Heads & ",0,0," & mRentType & ",@lrate out SELECT LTAMT=@LTAMT,lrate=@lrate"
                        End If
                    Else
                        ' When CheckBoxLT2 is ticked, both blocks use spltp2 with the discount
                        ' subtracted and the flag argument set to 1.
                        SQL = "declare @lrate money declare @ltamt money exec spltp2 " & Str(((Val(LabelNettRent.Text) - Val(TBDiscAmt.Text)) + GiveNull(M_Taxable, 0, 0))) & "," &
                             "@ltdt,@LTAMT OUT," & 0 & "," & M_CRNo & "," & Val(LabelNettRent.Text) & "," & M_Heads & "," & Val(TBDiscAmt.Text) & ",1," & mRentType & ",@lrate out SELECT LTAMT=@LTAMT,lrate=@lrate"
                        SQLLT1 = "declare @lrate money declare @ltamt money exec spltp2 " & Str((Val(LabelNettRent1.Text) - Val(TBDISCAMT1.Text))) & "," &
                             "@ltdt,@LTAMT OUT," & 0 & "," & M_CRNo & "," & Val(LabelNettRent1.Text) & "," & M_Heads & "," & Val(TBDISCAMT1.Text) & ",1," & mRentType & ",@lrate out SELECT LTAMT=@LTAMT,lrate=@lrate"
                    End If
                    cm.CommandText = SQL
                    DRLT1 = GetFirstRow(cm)
                    cm.CommandText = SQLLT1
                    DRLT2 = GetFirstRow(cm)
                    ' If either call returns no row, the previous amount and rate for that block
                    ' are kept.
                    If Not IsNothing(DRLT1) Then
                        M_LTAMT = GiveNull(DRLT1("ltamt"), 0, 0)
                        m_LRATE = GiveNull(DRLT1("lrate"), 0, 0)
                    End If
                    If Not IsNothing(DRLT2) Then
                        M_LTAMT1 = GiveNull(DRLT2("ltamt"), 0, 0)
                        m_LRATE1 = GiveNull(DRLT2("lrate"), 0, 0)
                    End If
                Else
                    M_LTAMT = 0
                    M_LTAMT1 = 0
                End If
                TBLTAmt.Text = Format(M_LTAMT, "#0.00")
                TBLTAmt1.Text = Format(M_LTAMT1, "#0.00")
                ' The GST fields are reset so that a zero extra bed or food charge shows 0 rather
                ' than an old figure. For example, an extra bed of 500 at rate 12 gives 60.
                TBGSTEXBED.Text = 0
                TBGSTFood.Text = 0
                TBGSTEXBED1.Text = 0
                TBGSTFood1.Text = 0
                If Val(TBExtraBED.Text) <> 0.0 Then
                    TBGSTEXBED.Text = (Val(TBExtraBED.Text) * m_LRATE) / 100
                End If
                If Val(TBFood.Text) <> 0.0 Then
                    TBGSTFood.Text = (Val(TBFood.Text) * m_LRATE) / 100
                End If
                If Val(TBEXTRABED1.Text) <> 0.0 Then
                    TBGSTEXBED1.Text = (Val(TBEXTRABED1.Text) * m_LRATE1) / 100
                End If
                If Val(TBFood1.Text) <> 0.0 Then
                    TBGSTFood1.Text = (Val(TBFood1.Text) * m_LRATE1) / 100
                End If
                aqty = Val(LabelNettRent.Text)
                Dim Amt_Aftr_Add As Decimal
                ' Under the tariff rule, the service-charge base is the larger of the room tariff
                ' and the nett rent when ltontariff is "Y" for the period covering the transaction
                ' date. The tariff is rent1 for one head and rent2 otherwise. For example, tariff
                ' 3000 and nett 2500 give 3000. A nett rent of zero or less gives a base of 0.
                If G_SC_LTRULES = True Then
                    RNo = LabelTxndt.Text
                    cm.CommandText = "select * from room where rno=" & M_CRNo
                    Dim DRRoom As SqlDataReader = cm.ExecuteReader
                    Dim RMRate As Decimal
                    If DRRoom.Read Then
                        RMRate = IIf(M_Heads = 1, CDec(DRRoom("rent1")), CDec(DRRoom("rent2")))
                    End If
                    DRRoom.Close()
                    If aqty > 0 Then
                        Dim LTONTARIF As Boolean
                        cm.CommandText = "select ltontariff from ltontariff where datediff(d,'1/1/90',@rdt) between datediff(d,'1/1/90',sdt) and datediff(d,'1/1/90',edt)"
                        cm.Parameters.AddWithValue("@rdt", RNo)
                        DR = cm.ExecuteReader
                        If DR.Read Then
                            LTONTARIF = DR("ltontariff").ToString = "Y"
                        Else
                            LTONTARIF = False
                        End If
                        Amt_Aftr_Add = IIf(LTONTARIF = True, IIf(RMRate > aqty, RMRate, aqty), aqty)
                    Else
                        Amt_Aftr_Add = 0
                    End If

                Else
                    Amt_Aftr_Add = IIf(aqty > 0, aqty, 0)
                End If

                ' When this option is set, the discount amount is taken off after the base is
                ' chosen, e.g. 3000 - 200 = 2800.
                If G_SC_AFTERDISC = True Then
                    Amt_Aftr_Add = Amt_Aftr_Add - Val(TBDiscAmt.Text)
                End If
                ' The service charge is the base times TBSC percent: 2800 at 10 gives 280.00. The
                ' second block always uses its plain nett rent, with no tariff or discount
                ' adjustment.
                TbSCAmt.Text = Format((Amt_Aftr_Add * CDec(GiveNull(Val(TBSC.Text), 0, 0))) / 100, "#0.00")
                TBSCAmt1.Text = Format((Val(LabelNettRent1.Text) * CDec(GiveNull(Val(TBSC.Text), 0, 0))) / 100, "#0.00")
            End Using
        Catch ex As Exception
            ' An error is only shown to the user. FillModifiedRent still runs with whatever values
            ' were set before the failure.
            MsgBox(ex.Message)
        End Try
        FillModifiedRent()
    End Sub
    ''' <summary>
    ''' Runs the command's batch through a data adapter on the already-open connection and returns
    ''' the first row of the first result set, or Nothing when that set is empty.
    ''' </summary>
    Private Function GetFirstRow(ByVal cm As SqlCommand) As DataRow
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cm)
            da.Fill(dt)
        End Using
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function
    ''' <summary>
    ''' For each room in the list, ticks it when opt is nonzero, or unticks it when opt is 0, if its
    ''' text matches any entry in RCount.
    ''' </summary>
    Sub MarkRoomList(ByVal opt As Integer)
        Dim i, j As Integer
        For i = 0 To ListViewAllRNo.Items.Count - 1
            For j = 0 To RCount.Count - 1
                If ListViewAllRNo.Items(i).Text = RCount(j) Then ListViewAllRNo.Items(i).Checked = IIf(opt = 0, False, True)
            Next
        Next
        ' RCount is emptied after each call, so callers must refill it before marking again.
        RCount.Clear()
    End Sub

End Class
