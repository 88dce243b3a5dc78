' Posts an outlet bill straight from the item grid: DoFinal takes payment details from
' KitPayment1, runs the room-guest, past-date, free-food and KOT checks, and asks for
' confirmation. It then writes each billable grid row into a per-host work table named NS plus
' HostID, builds a coupon table if needed, and runs a stored procedure that returns the new bill
' number. On success it writes discount entries to acclog, clears the form and prints the bill.
' Option Compare Text makes the file's string comparisons case-insensitive, including the "Y" flag
' test on str2.
Option Compare Text
Imports JalroDex
Partial Public Class Frm_KitchenNEW
    Inherits System.Windows.Forms.Form

    Friend WithEvents KitPayment1 As JalroDex.KITPayment

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a SQL string literal, e.g. it's becomes
    ''' it''s; Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function QuoteSqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Public Sub DoFinal()
        ' The combo-box value is replaced below by KitPayment1.MOP once the payment control has
        ' stored its values.
        Dim MOP As Short = ComboPaymentMode.SelectedIndex + 1

        Dim G_Name As String = ""
        Dim Cname As String = ""
        Dim [Ctype] As String = ""
        Dim rnoA As String = ""
        Dim gnoA As Integer = 0
        Dim array1 As Array, array2 As String
        Dim drv2 As DataRowView
        Dim drow As DataRow
        Dim i As Integer
        Dim TBill As Integer
        Dim WaiterNo As Integer
        Dim dialogres As DialogResult
        Dim loop1, loop2 As Short
        Dim bf As Boolean
        Dim sql, sqla, stramt1, stramtppc, nugen, krautoagent As String
        Dim tblno As Integer
        Dim drat As DataRow
        Dim RateScDefault As Decimal
        Dim autoamt As String = ""
        'MOP 2=ROOM----
        KitPayment1.StoreValues()
        ' StoreValues must run first so that MOP, room number, guest number and CRName come from
        ' the payment control's current state.
        MOP = CShort(KitPayment1.MOP)
        rnoA = CStr(KitPayment1.mRNo)
        gnoA = KitPayment1.mGNO
        G_Name = KitPayment1.CRName
        ' A room posting must pass CheckStopService for the guest unless CRName is "YES"; if it
        ' fails, nothing is posted.
        If MOP = 2 Then
            If G_Name.ToUpper.Trim <> "YES" Then
                If Not Module3.CheckStopService(0, gnoA) Then Exit Sub
            End If
        End If
        drv2 = CType(ComboBox2.SelectedItem, DataRowView)
        ' The service-charge rate comes from TBSC when G_SHOWSC is set, otherwise from the scrate
        ' column of the ComboBox2 row.
        If G_SHOWSC Then
            RateScDefault = Val(TBSC.Text)
        Else
            RateScDefault = CDec(drv2("scrate"))
        End If
        nDiscount = Val(TBDiscount.Text)

        ' pflag is 0 when no company discount applies, 1 when it was written into DiscountText and
        ' totals were recomputed, and 2 when it was blocked by CBAutoDiscount; it drives the
        ' confirmation text and the acclog entries.
        Dim pflag As Short = 0
        If Val(DiscountText.Text) = 0 Then
            If MOP = 2 Then
                rnoA = CStr(KitPayment1.mRNo)
                gnoA = KitPayment1.mGNO
                drv2 = CType(KitPayment1.PbList3.DRV, DataRowView)
                Dim dr1 As DataRow
                ' The company food discount is looked up only for room postings with no manual
                ' discount and a nonzero company on the guest row; a fooddiscount of 10 gives
                ' autoamt "10.00".
                If GiveNull(KitPayment1.PbList3.DRV.Item("company"), 0, 0) <> 0 Then
                    dr1 = GetDR("select * from gcompanyfooddiscount where comno=" & drv2("company") & " and outlet=" & m_Outlet, 0, 1000000)
                    If Not IsNothing(dr1) Then
                        If dr1("FoodDiscount") <> 0 Then

                            If KitPayment1.CBAutoDiscount.Checked = False Then
                                autoamt = Format(dr1("fooddiscount"), "#0.00")
                                DiscountText.Text = autoamt
                                pflag = 1
                                DoTotal(1)
                            Else

                                autoamt = Format(dr1("fooddiscount"), "#0.00")
                                pflag = 2
                            End If
                        End If
                    End If
                End If
            End If
        End If
        DiscountText.Visible = Val(DiscountText.Text) <> 0
        drv2 = CType(KitPayment1.PbList3.DRV, DataRowView)
        If CheckBox2.Checked Then
            ' DateDiff in days from now to the chosen date must be negative, so yesterday (-1)
            ' proceeds while today (0) is rejected.
            If DateDiff("d", Now, DateTimePicker1.Value.Date) < 0 Then
            Else
                MsgBox("Do not check the ""Past Date Check Box"" if you are posting for today (if it is for yesterday then do not change the default time)")
                Exit Sub
            End If
            If MOP = 2 Then
                ' DateDiff in minutes from the posting time to ci_date is negative only when
                ' check-in was earlier than the posting time.
                If DateDiff(DateInterval.Minute, DateTimePicker1.Value, CDate(drv2("ci_date"))) < 0 Then

                Else
                    MsgBox("The Guest is Checked in later than the KOT Posting Date")
                    Exit Sub
                End If
            End If

        End If
        If MOP = 2 Then
            If Not KitPayment1.FFCheckBox.Checked Then
                ' Guests on a food plan above 1 are offered a complimentary bill; answering Yes
                ' ticks FFCheckBox, which later makes G_Name "YES".
                If GiveNull(drv2.Item("foodplan"), 0, 0) > 1 Then
                    dialogres = MessageBox.Show("Guest is under " & GETFoodPlanname(CInt(drv2.Item("foodplan"))) & ". Do you want to make this bill as complementary", "Free Food ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If dialogres = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    ElseIf dialogres = Windows.Forms.DialogResult.Yes Then
                        KitPayment1.FFCheckBox.CheckState = CheckState.Checked
                    End If
                End If
            End If
        End If
        ' tblno holds the KOT number written into every work-table row; without KOT entry it is 1.
        If CheckBoxKOT.Checked Then
            tblno = CInt(Val(KOTText.Text))
            If tblno <= 0 Then
                MsgBox("Enter KOT Number")
                KOTText.Focus()
                Exit Sub
            End If
        Else
            tblno = 1
        End If
        Dim tmptext1 As String
        If pflag = 1 Then
            tmptext1 = "The Discount was modified as " + DiscountText.Text + vbCr + "Can this bill be posted?"
        Else
            tmptext1 = "Can this bill be posted?"
        End If
        ' Any answer but Yes returns focus to the payment control and stops before the database is
        ' touched; Yes disables the generate button while the bill is posted.
        dialogres = MessageBox.Show(tmptext1, "Direct Billing", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If dialogres <> Windows.Forms.DialogResult.Yes Then
            KitPayment1.Focus()
            KitPayment1.SetFocus()
            Exit Sub
        Else
            BtnGenerate.Enabled = False
        End If

        ' The waiter code comes from the selected WaiterText row, defaulting to 1 when the box is
        ' unused or empty.
        If CheckBoxWaiter.Checked Then
            If WaiterText.Items.Count > 0 Then
                drv2 = CType(WaiterText.SelectedItem, DataRowView)
                WaiterNo = CInt(drv2("code"))
            Else
                WaiterNo = 1
            End If
        Else
            WaiterNo = 1
        End If

        If CheckBoxKOT.Checked Then
            tblno = CInt(Val(KOTText.Text))
            If tblno <= 0 Then
                MsgBox("Enter KOT Number")
                Exit Sub
            End If
        Else
            tblno = 1
        End If

        ' The work table is dropped and rebuilt with DUMMYKIT's columns plus an identity primary
        ' key ctrlno, so each host posts through its own table.
        DROPfile("NS" + HostID)
        TempTables("NS" + HostID)
        ExecuteSQL("SELECT * INTO NS" + HostID + " FROM DUMMYKIT alter table NS" + HostID + " add ctrlno numeric primary key not null identity ", 0, 999999999, "org")
        bf = False
        For loop1 = 0 To Grid1.Rows.Count - 1
            ' Rows with zero quantity or rate are skipped; bf records whether any row was written.
            If Val(Givenothing(Grid1.Rows(loop1).Cells("qty").Value, 0)) = 0 Or Val(Givenothing(Grid1.Rows(loop1).Cells("rate").Value, 0)) = 0 Then Continue For
            bf = True
            ' str1 holds options separated by "***" and str2 a Y/N flag per position; str1
            ' "A***B***C" with str2 "YNY" keeps "A***C***".
            array1 = Split(Grid1.Rows(loop1).Cells("str1").Value.ToString, "***", -1, CompareMethod.Text)
            array2 = ""
            For loop2 = 0 To UBound(array1)
                If Mid(Grid1.Rows(loop1).Cells("str2").Value.ToString, loop2 + 1, 1) = "Y" Then
                    array2 = array2 & array1(loop2) & "***"
                End If
            Next
            array2 = (Trim(array2) + Space(150))
            ' Values follow the work table's column order; the server fills the identity ctrlno.
            stramt1 = "insert into NS" + HostID + " Values (" & Grid1.Rows(loop1).Cells("code").Value & "," & Grid1.Rows(loop1).Cells("qty").Value & "," & Grid1.Rows(loop1).Cells("rate1").Value & "," & Grid1.Rows(loop1).Cells("tax").Value & "," & Grid1.Rows(loop1).Cells("amt1").Value & "," & GiveNull(Grid1.Rows(loop1).Cells("taxamt").Value, 0, 0) & "," & Grid1.Rows(loop1).Cells("disc1").Value & "," & tblno & ",0,0,'" & QuoteSqlText(Trim(array2)) & "'," & Grid1.Rows(loop1).Cells("st1").Value & "," & Grid1.Rows(loop1).Cells("cess1").Value & "," & GiveNull(Grid1.Rows(loop1).Cells("sc1").Value, 0, 0) & "," & Grid1.Rows(loop1).Cells("cess2").Value & ")"
            ExecuteSQL(stramt1, 0, 999999999, "org")
        Next
        If Not bf Then
            MsgBox("Please enter the billing details")
            Exit Sub
        End If
        ' Payment values are read again; a ticked FFCheckBox on a room bill sends "YES" as the
        ' name argument.
        With KitPayment1
            rnoA = CStr(.mRNo)
            gnoA = .mGNO
            G_Name = .CRName
            Cname = .CRNum
            [Ctype] = .CRType
            If MOP = 2 Then
                If .FFCheckBox.Checked Then G_Name = "YES"
            End If
        End With

        ' Pax defaults to 1 when blank or not positive.
        If Val(MEB_Pax.Text) <= 0 Then MEB_Pax.Text = 1
        drv2 = CType(ComboBox2.SelectedItem, DataRowView)
        ' Coupons are copied into PPC0 plus HostID, taking the coupon number from element 0 and
        ' the amount from element 4; the loop stops before the last element of PPC(0).
        If PPCAmt(0) <> 0 Then
            krautoagent = "PPC0" + HostID
            DROPfile(krautoagent)
            stramtppc = "create table " & krautoagent & " ( couponno varchar(50), amt money )"
            ExecuteSQL(stramtppc, 0, 999999999, "org")
            For i = 0 To PPC(0).Length - 2
                ExecuteSQL("insert into " & krautoagent & " (couponno,amt) values ('" & QuoteSqlText(PPC(0)(i)(0)) & "'," & PPC(0)(i)(4) & ")", 0, 999999999, "org")
            Next
        End If
        ' Past-date posting calls pbpkb1u_co with a time without seconds and no coupon arguments;
        ' today's posting calls pbpkb1u with seconds, PPCAmt(0) and the coupon table name. The
        ' trailing SELECT returns @bno as column bno.
        If CheckBox2.Checked Then
            nugen = FormatDate(DateTimePicker1.Value, "dd MMM yyyy HH:mm")
            sql = "declare @bno int EXEC pbpkb1u_co '" + "NS" + HostID + "'," & Str(m_Outlet) & ",'" & nugen & "'," & Str(MOP) & ","
            sqla = (CStr(Val(DiscountText.Text))) + "," & Str(gnoA) & ",'" & QuoteSqlText(G_Name) & "','" + QuoteSqlText(Cname) & "','" & QuoteSqlText([Ctype]) & "'," & CStr(Val(rnoA)) & "," & CStr(WaiterNo) & "," & CStr(m_rOff) & "," & CStr(m_RType) & ",0," & RateScDefault & "," & CStr(G_STSet) & "," & CStr(G_SCSet) & ",@bno out , '" + QuoteSqlText(User.Name) + "'," & 0 & ",'N'," & Val(MEB_Pax.Text) & "," & 0 & "," & 0 & "," & nDiscount & "," & PackingCharges & ",'" & QuoteSqlText(TBGSTIN.Text) & "','" & QuoteSqlText(TBGSTINsplit.Text) & "'," & MnDiscGST & " select 'bno' = @bno"
        Else
            nugen = FormatDate(Now, "dd MMM yyyy HH:mm:ss")
            sql = "declare @bno int EXEC pbpkb1u '" + "NS" + HostID + "'," & Str(m_Outlet) & ",'" & nugen & "'," & Str(MOP) & ","
            sqla = (CStr(Val(DiscountText.Text))) + "," & Str(gnoA) & ",'" & QuoteSqlText(G_Name) & "','" + QuoteSqlText(Cname) & "','" & QuoteSqlText([Ctype]) & "'," & CStr(Val(rnoA)) & "," & CStr(WaiterNo) & "," & CStr(m_rOff) & "," & CStr(m_RType) & ",0," & RateScDefault & "," & CStr(G_STSet) & "," & CStr(G_SCSet) & ",@bno out , '" + QuoteSqlText(User.Name) + "'," & Val(MEB_Pax.Text) & "," & CStr(0) & "," & CStr(0) & "," & PPCAmt(0) & ",'" & krautoagent & "'," & nDiscount & "," & PackingCharges & ",'" & QuoteSqlText(TBGSTIN.Text) & "','" & QuoteSqlText(TBGSTINsplit.Text) & "'," & MnDiscGST & " select 'bno' = @bno"
        End If
        ' A returned row means the bill was created; CheckTB2 runs in either case.
        drow = GetDR(sql + sqla, 0, 1000000)
        CheckTB2()
        If Not IsNothing(drow) Then
            InitGrid1()
            TBill = CInt(drow("bno"))
            '----------------guest name update----------------
            If CBGuestName.Checked Then
                If TBGuestName.Text <> "" Then
                    ExecuteSQL("update kithist1 set guestname='" & QuoteSqlText(TBGuestName.Text) & "' where bno=" & TBill, 0, 999999999, "org")
                End If
            End If
            TBGuestName.Text = ""
            ' The coupon array is reset to two slots, the first holding a blank six-element row.
            PPC(0) = New Object(1)() {}
            PPC(0)(0) = New Object(5) {}
            drat = GetDR("select * from kithist1 where bno=" & CStr(TBill), 0, 1000000)
            ' These log entries read Label20 for the bill amount, so they must be written before
            ' the labels are reset; sno comes from the new kithist1 row.
            If pflag = 1 Then
                ExecuteSQL("insert into acclog (narration,gno,txntype) values ('Outlet " + QuoteSqlText(GETOLNAME(m_Outlet).Trim) + " Bill: " & drat("sno") & " dt " & nugen & " for Rs." & Label20.Text & "-Auto Discount of " & autoamt & " Allowed'," & gnoA & ",2)", 0, 999999999, "org")
            End If
            If pflag = 2 Then
                ExecuteSQL("insert into acclog (narration,gno,txntype) values ('Outlet " + QuoteSqlText(GETOLNAME(m_Outlet).Trim) + " Bill: " & drat("sno") & " dt " & nugen & " for Rs." & Label20.Text & "-Auto Discount of " & autoamt & " Blocked'," & gnoA & ",2)", 0, 999999999, "org")
            End If
            If nDiscount <> 0 Then
                ExecuteSQL("insert into acclog (narration,gno,txntype) values ('Outlet " + QuoteSqlText(GETOLNAME(m_Outlet).Trim) + " Bill: " & drat("sno") & " dt " & nugen & " for Rs." & Label20.Text & "-Nett Discount " & Format(nDiscount, "0.00") & "- By " & QuoteSqlText(User1.Name) & "'," & gnoA & ",2)", 0, 999999999, "org")
            End If
            ' Changing stays True for the whole reset, while Processing wraps only the discount
            ' and packing-charge fields.
            Changing = True
            Label20.Text = "0.00"
            Label21.Text = "0.00"
            Label22.Text = "0.00"
            Label23.Text = "0.00"
            Label24.Text = "0.00"
            Label25.Text = "0.00"
            Label35.Text = "0.00"
            LabelPackingChgs.Text = "0.00"
            PackingCharges = 0
            TBPCP.Text = "0.00"
            TBPCAmt.Text = "0.00"
            DiscountText.Text = ""
            DiscountText.Visible = CheckBoxDiscount.Checked
            KOTText.Text = ""
            MEB_Pax.Text = ""
            TBGSTIN.Text = ""
            Processing = True
            TBDiscount.Text = "0.00"
            ' The packing-charge default is reloaded for today's date from the sttabler table
            ' number.
            TBPCAmt.Text = GetPkgChgsDefaultAmt(Format(Now, "dd MMM yyyy"), m_STTableNo, "sttabler")
            Processing = False
            WaiterText.SelectedIndex = 0
            ' User1, whose name goes into the net-discount log entry, is cleared and the discount
            ' box disabled for the next bill.
            User1.Name = ""
            User1.Number = 0
            TBDiscount.Enabled = False
            Changing = False

            ' After printing, the bill number is kept in G_KOTGUESTBNo before the guest-details
            ' dialog may open.
            PrintKit(TBill, 0, 0D, G_Cutter, 0)
            G_KOTGUESTBNo = TBill
            If GuestDetails = True Then
                Frm_GetGuestDetails.ShowDialog()
            End If
        End If
        ' The button is enabled again whether or not the procedure returned a bill.
        BtnGenerate.Enabled = True
    End Sub

End Class
