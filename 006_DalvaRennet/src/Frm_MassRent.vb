' Reprices cash bills in bulk to a chosen rent type and records how much each bill's amount
' changed. MakeDGV lists bills in the picked date range whose first guest has a different rent
' type, optionally limited to one room wing or to bills with an empty gstin, and shows summary
' counts. Process1 walks the ticked grid rows, rewrites each rent line in billhist from the tariff
' for the chosen rent type, runs the follow-up stored procedures, and adds the change in bill
' amount to that date's massdel row. The Started flag keeps selection handlers from saving until
' Load has restored the saved combo choices. Text comparison makes every string equality test in
' this file case-insensitive, so "y" matches "Y".
Option Compare Text
Public Class Frm_MassRent
    ''' <summary>
    ''' Stays False until Load has restored both saved combo selections; the SelectedIndexChanged
    ''' handlers check it.
    ''' </summary>
    Private Started As Boolean
    Sub Process1()
        ' Only Yes continues; No and Cancel both leave without touching any data.
        If MsgBox("Can this process be started?", MsgBoxStyle.YesNoCancel, "Processing Bills") <> MsgBoxResult.Yes Then
            Exit Sub
        Else
        End If
        Dim ds As New DataSet
        Dim dr, drsc, drRent, drLt As DataRow
        Dim gno, rno As Integer
        Dim newdt As DateTime
        Dim LT, SC, lrate, billamt, taxable As Decimal
        Dim cmd As String

        Dim rn1 As Integer
        Dim FUnStr As String
        Dim Rentcategory As Integer

        ' Read once before the loop, so every ticked bill is repriced to the same rent type.
        Rentcategory = CBRent.SelectedValue

        Me.Cursor = Cursors.WaitCursor
        For tn = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(tn).Cells("check").Value = True Then


                ' Captured before any update, so it holds the bill amount before repricing; it is
                ' compared with the recomputed amount at the end.
                billamt = DGV1.Rows(tn).Cells("billamt").Value

                ExecuteSQLDs(ds, "select rno,gno,txndt,rent,ctrlno,taxable from billhist where cno=" & DGV1.Rows(tn).Cells("cno").Value & " order by gno,rent", "1", 10000000, 0, "org")
                Dim rt As Decimal

                'get room rent for each guest modify the bill
                For j = 0 To ds.Tables("1").Rows.Count - 1
                    ' Lines with zero rent are skipped and left exactly as they were.
                    If ds.Tables("1").Rows(j)("rent") <> 0 Then

                        gno = ds.Tables("1").Rows(j)("gno")
                        rno = ds.Tables("1").Rows(j)("rno")
                        newdt = ds.Tables("1").Rows(j)("txndt")
                        taxable = GiveNull(ds.Tables("1").Rows(j)("taxable"), 0, 0)
                        dr = GetDR("select * from guest where gno=" & gno, 0, 1000000)
                        ' Head count of the guest (male plus female), passed both to GetTariff and
                        ' to spltp.
                        rn1 = dr("male") + dr("female")
                        rt = GetTariff(Rentcategory, rno, dr("male") + dr("female"), newdt, 0)
                        ' A zero tariff stops the whole run: updates already executed for earlier
                        ' lines and bills remain, and the grid is not refreshed because MakeDGV is
                        ' not reached.
                        If rt = 0 Then
                            drRent = GetDR("select * from renttype where ctrlno= " & Rentcategory, 0, 1000000)
                            MsgBox("There is no ""RENT SETTING DATA"" for " & drRent("name"))
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                        LT = 0
                        lrate = 0
                        ' Only guests flagged Y get spltp; for everyone else LT and lrate stay 0.
                        ' The first argument is the new rent plus the line's taxable amount.
                        If dr("LT") = "Y" Then
                            FUnStr = "declare @ltamt money declare @lrate money exec spltp " & (rt + GiveNull(taxable, 0, 0)) & ",'" &
                                    Format(newdt, "dd MMM yyyy") & "',@LTAMT OUT,0," &
                                    rno & "," & rt & "," & (rn1) & ",0,0," & Rentcategory & ",@lrate out SELECT LTAMT=@LTAMT,lrate=@lrate"
                            drLt = GetDR(FUnStr, 0, 1000000)
                            LT = drLt("ltamt")
                            lrate = drLt("lrate")
                        End If
                        '******************processing Lt on rent
                        Dim ntariff, newrent As Decimal
                        ' newrent feeds only the SC calculation; the rent column itself is always
                        ' written with rt. With rt 2000, ntariff 2500 and an ltontariff flag of Y,
                        ' newrent is 2500, and an sc of 10 gives SC = 250.
                        If G_SC_LTRULES = True Then
                            Dim dt1, ltontariff As String
                            dt1 = Format(newdt, "dd MMM yyyy")

                            ntariff = GetTariff(Rentcategory, rno, rn1, dt1, 0)
                            If rt > 0 Then
                                ' Counting days from one fixed date turns the comparison into
                                ' whole days, so this finds the ltontariff row whose sdt to edt
                                ' range contains the bill date, ignoring time of day.
                                Dim drntariff As DataRow = GetDR("select ltontariff from ltontariff where datediff(d,'1/1/90','" & dt1 & "') between datediff(d,'1/1/90',sdt) and datediff(d,'1/1/90',edt)", 0, 1000000)
                                If Not IsNothing(drntariff) Then
                                    ltontariff = (drntariff("ltontariff") = "Y")
                                Else
                                    ltontariff = False
                                End If
                                ' The higher of the two tariffs applies only when the matching row
                                ' is flagged Y; otherwise rt is used.
                                newrent = IIf(ltontariff, IIf(ntariff > rt, ntariff, rt), rt)
                            Else
                                newrent = 0
                            End If
                        Else
                            newrent = IIf(rt > 0, rt, 0)
                        End If
                        '*******************end of processing lt on rent
                        SC = newrent * GiveNull(Val(dr("sc")), 0, 0) / 100
                        ' getst is called with rt, not newrent, and its three outputs come back
                        ' rounded to two decimals.
                        drsc = GetDR("declare @st money declare @cess money declare @cess2 money set nocount on exec getst '" & Format(newdt, "dd MMM yyyy") & "'," & rno & "," & rt & ",0, @st out,@cess out,0,@cess2 out set nocount off select st=cast(@st as decimal(12,2)),cess=cast(@cess as decimal(12,2)),cess2=cast(@cess2 as decimal(12,2))", 0, 1000000)
                        ' Discount and other charges are reset to zero, so any earlier adjustment
                        ' on the line is dropped.
                        cmd = "update billhist set rent=" & rt & ",discount=0,otherchgs=0," &
                            "lt=" & LT & ",sc=" & SC & ",st=" & drsc("st") & ",cess=" & drsc("cess") & ",cess2=" & drsc("cess2") & ",lrate=" & lrate & " where ctrlno=" & ds.Tables("1").Rows(j)("ctrlno")

                        ExecuteSQL(cmd, 0, 999999999, "org")
                        ' Run as a separate statement after the previous update, so the total is
                        ' built from the rent, LT, SC, st and cess values just written.
                        cmd = "update billhist set total=rent+isnull(otherchgs,0)+item1+item2 +item3+item4 +item5+item6+item7+item8+item9+item10+lt+isnull(sc,0)-discount+st+cess+cess2 " &
                            "where ctrlno=" & ds.Tables("1").Rows(j)("ctrlno")
                        ExecuteSQL(cmd, 0, 999999999, "org")
                        cmd = "update guest set rent=" & rt & " where gno=" & gno
                        ExecuteSQL(cmd, 0, 999999999, "org")

                    End If
                Next
                ' The bill-level special discount is cleared as well, matching the zeroed line
                ' discounts.
                cmd = "update billhist1 set spldiscount=0 where cno=" & DGV1.Rows(tn).Cells("cno").Value
                ExecuteSQL(cmd, 0, 999999999, "org")
                ' Every mop=1 advance for any guest on this bill is passed to pbpa1508 with the
                ' current user; quotes in the user name are doubled to keep the SQL literal
                ' intact.
                ExecuteSQLDs(ds, "select * from advance where gno IN (select gno from billhist where cno=" & DGV1.Rows(tn).Cells("cno").Value & ") and mop=1", "a", 10000000, 0, "org")
                For h = 0 To ds.Tables("a").Rows.Count - 1
                    cmd = "exec pbpa1508 " & ds.Tables("a").Rows(h)("cno") & ",'" & Replace(User.Name, "'", "''") & "'," & User.Number
                    ExecuteSQL(cmd, 0, 999999999, "org")
                Next

                ExecuteSQL("exec pbvc " & DGV1.Rows(tn).Cells("cno").Value, 0, 999999999, "org")

                ' Read after pbvc has run, so newamt reflects all changes made above.
                dr = GetDR("select newamt=dbo.billamtcno(" & DGV1.Rows(tn).Cells("cno").Value & ")", 0, 1000000)
                ' Inserts the date's massdel row if none exists, then adds the difference. A bill
                ' of 5000 that now comes to 4200 adds 800 to rent for that date.
                cmd = "if not exists(select * from massdel where datediff(d,txndt,'" & Format(DGV1.Rows(tn).Cells("txndt").Value, "dd MMM yyyy") &
                       "')=0) insert into massdel (txndt) values ('" & Format(DGV1.Rows(tn).Cells("txndt").Value, "dd MMM yyyy") & "') update massdel set rent=isnull(rent,0) + " &
                        (billamt - dr("newamt")) &
                       " where datediff(d,txndt,'" & Format(DGV1.Rows(tn).Cells("txndt").Value, "dd MMM yyyy") & "')=0"
                ExecuteSQL(cmd, 0, 999999999, "org")
            End If
        Next
        ' Refreshing drops repriced bills from the list, because their first guest's rent type may
        ' now equal the selected one.
        MakeDGV()
        Me.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default
    End Sub
    Sub MakeDGV()
        Me.Cursor = Cursors.WaitCursor
        Dim ds As New DataSet
        Dim str, gststr As String
        Dim totrooms1 As Integer
        ' When ticked, only bills with an empty gstin are listed; otherwise the condition always
        ' holds.
        If CheckBox2.Checked = True Then
            gststr = "billhist1.gstin=''"
        Else
            gststr = "1=1"
        End If
        ' Index 0 is the "0-Select All" row that Load adds, so no room join or wing filter is
        ' applied.
        If CBRoomType.SelectedIndex = 0 Then
            ' The subquery keeps the guest with the lowest gno for each brno, and that guest's
            ' renttype1 stands for the whole bill. Day counts from a fixed date make the range
            ' inclusive of both whole days.
            str = "select billhist1.bno,billhist1.brno,txndt,a.name gname,dbo.billamtcno(billhist1.cno) billamt,billhist1.cno,(select name from renttype where ctrlno=a.renttype1) [Current RentType],(select count(*) from guest where brno=billhist1.brno) Rooms  from billhist1 join " &
                    "(select * from guest where GNO in (select min(GNO) from guest group by BRNO)) a on a.brno=billhist1.brno where " &
                    "datediff(d,'1/1/2010',txndt) between datediff(d,'1/1/2010','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2010','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and " &
                    " billhist1.company=1 and billhist1.split='N' and mop=0 and  a.renttype1 <> " & CBRent.SelectedValue & " and " & gststr &
                    " order by txndt"
        Else
            str = "select billhist1.bno,billhist1.brno,txndt,a.name gname,dbo.billamtcno(billhist1.cno) billamt,billhist1.cno,(select name from renttype where ctrlno=a.renttype1) [Current RentType],(select count(*) from guest where brno=billhist1.brno) Rooms  from billhist1 join " &
                    "(select * from guest where GNO in (select min(GNO) from guest group by BRNO)) a on a.brno=billhist1.brno join room on room.rno=a.rno where " &
                    "datediff(d,'1/1/2010',txndt) between datediff(d,'1/1/2010','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2010','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and " &
                    " billhist1.company=1 and billhist1.split='N' and mop=0 and  a.renttype1 <> " & CBRent.SelectedValue & " and room.roomwing=" & CBRoomType.SelectedValue & " and " & gststr &
                    " order by txndt"

        End If
        ExecuteSQLDs(ds, str, "1", 10000000, 0, "org")
        ' Sum of the Rooms column over the retrieved bills.
        totrooms1 = GiveNull(ds.Tables("1").Compute("sum([rooms])", ""), 0, 0)
        ' Columns come from the designer and are bound by name; the RentType column binds to the
        ' aliased field "Current RentType".
        DGV1.AutoGenerateColumns = False
        DGV1.DataSource = ds.Tables("1")
        DGV1.Columns("txndt").DataPropertyName = "txndt"
        DGV1.Columns("brno").DataPropertyName = "brno"
        DGV1.Columns("gname").DataPropertyName = "gname"
        DGV1.Columns("billamt").DataPropertyName = "billamt"
        DGV1.Columns("cno").DataPropertyName = "cno"
        DGV1.Columns("bno").DataPropertyName = "bno"
        DGV1.Columns("RentType").DataPropertyName = "Current RentType"
        DGV1.Columns("Rooms").DataPropertyName = "Rooms"
        DGV1.RowHeadersVisible = False
        DGV1.Columns("gname").Width = 300
        DGV1.Columns("txndt").Width = 110
        DGV1.Columns("renttype").Width = 140
        DGV1.Columns("billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' These two counts apply neither the room wing filter nor the gstin filter, only the
        ' period and the cash conditions.
        str = "select  count(*) cnt from billhist1 join " &
              "(select * from guest where GNO in (select min(GNO) from guest group by BRNO)) a on a.brno=billhist1.brno where " &
              "datediff(d,'1/1/2010',txndt) between datediff(d,'1/1/2010','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2010','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and " &
              " billhist1.company=1 and billhist1.split='N' and mop=0 "

        ExecuteSQLDs(ds, str, "tot", 10000000, 0, "org")
        str = "select  count(*) cnt from billhist1 join " &
                  "(select * from guest where GNO in (select min(GNO) from guest group by BRNO)) a on a.brno=billhist1.brno where " &
                  "datediff(d,'1/1/2010',txndt) between datediff(d,'1/1/2010','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2010','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and " &
                  " billhist1.company=1 and billhist1.split='N' and mop=0 and  a.renttype1 = " & CBRent.SelectedValue

        ExecuteSQLDs(ds, str, "this", 10000000, 0, "org")


        Label6.Text = "Total Rooms in the Retrieved Entries : " & totrooms1
        Label2.Text = "Retrieved Entries (with Other Than Selected Rent Type) : " & DGV1.Rows.Count
        ' count(*) always returns one row, so Rows(0) is present even when nothing matches.
        Label4.Text = "Etnries with the Selected Rent Type : " & ds.Tables("this").Rows(0)("cnt")
        Label5.Text = "Total Cash Etnries for the Selected Period : " & ds.Tables("tot").Rows(0)("cnt")
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Runs every time the form is activated, so it is maximized again whenever it regains focus.
    ''' </summary>
    Private Sub Frm_MassRent_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim _Form As Form

        _Form = Me
        _Form.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_MassRent_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub
    Private Sub Frm_MassRent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ds As New DataSet
        ' Binding the data source can raise SelectedIndexChanged; Started is still False, so
        ' nothing is saved yet.
        ExecuteSQLDs(ds, "select * from renttype order by name", "1", 10000000, 0, "org")
        Dim ind As Integer
        With CBRent
            .DataSource = ds.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "ctrlno"
        End With
        ExecuteSQLDs(ds, "select '0-Select All' roomtype,0 roomwing union select distinct roomtype,roomwing from room order by roomtype", "2", 10000000, 0, "org")
        With CBRoomType
            .DataSource = ds.Tables("2")
            .DisplayMember = "roomtype"
            .ValueMember = "roomwing"
        End With
        ' Restores the indices saved under slots 1 and 2 by the SelectedIndexChanged handlers.
        ind = GetCatelog(Me, 1, 0)
        SetIndex(CBRent, ind)
        ind = GetCatelog(Me, 2, 0)
        SetIndex(CBRoomType, ind)
        ' Set last, so later user changes to either combo are saved again.
        Started = True
    End Sub
    Private Sub CBRent_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBRent.SelectedIndexChanged
        If Started = False Then Exit Sub
        SetCatelog(Me, 1, CBRent.SelectedIndex, "NIL")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MakeDGV()
    End Sub

    Private Sub CBRoomType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBRoomType.SelectedIndexChanged
        If Started = False Then Exit Sub
        SetCatelog(Me, 2, CBRoomType.SelectedIndex, "NIL")
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Process1()
    End Sub

    Private Sub DGV1_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.DoubleClick
        If IsNothing(DGV1.CurrentRow) = True Then
            Exit Sub
        Else

        End If
        ' The bill number is passed to Frm_BillView through the global G_GCNo before the dialog
        ' opens.
        G_GCNo = DGV1.CurrentRow.Cells("cno").Value
        Frm_BillView.ShowDialog()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        With G_Cry
            .CryNo = 82
            ' The report reads massdel rows whose date falls in the picked period, including the
            ' rent differences added by Process1.
            .Crystr = "select txndt,amt,rent from massdel where datediff(d,'1/1/2010',txndt) between datediff(d,'1/1/2010','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and  datediff(d,'1/1/2010','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"
            .CryStr1 = "Period from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        For tn = 0 To DGV1.Rows.Count - 1
            ' Sets the first cell of every grid row to the box's checked state.
            DGV1.Rows(tn).Cells(0).Value = CheckBox1.Checked
        Next
        Exit Sub
    End Sub
End Class
