' Totals a kitchen order held in Grid1 and steers keyboard focus around it. DoTotal walks each
' item row and looks up that item's outlet settings. It works out an ex-tax unit price, service
' charge, VAT, and the service tax and cess amounts returned by the getServiceTaxr procedure. It
' writes the per-row results back into grid cells, sums them in the form-level m_SCAmt,
' m_ServiceTax, m_CESS and M_CESS2 fields, rounds the bill and fills the summary labels. The
' service type combo and TabControl1 share one index, which picks the entry control that gets
' focus. Pressing Insert in the options list runs FocusControlsF, which totals the bill and opens
' the final panel.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports JalroDex.Common
Partial Public Class Frm_Kitchen_KOT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' GoForward 0 (the default) opens the final panel once the labels are filled; any other value
    ''' only refreshes the figures. The m_ service and cess fields are reset and rebuilt here, so
    ''' other code reading them sees the result of the latest call.
    ''' </summary>
    Public Sub DoTotal(Optional ByVal GoForward As Short = 0)
        ' While Changing is set, the whole recalculation is skipped and the labels keep their
        ' previous figures.
        If Changing Then Exit Sub
        Dim amount, vat, salev, salei, Totalexc1, Totalamt As Decimal
        Dim RowCount As Integer
        Dim VatF As Decimal
        Dim RoffAmt As Decimal
        Dim Include As Char() = "N"
        Dim m_SCVAT As Char() = "N"
        Dim servicetax1 As Decimal
        Dim NSCAMT As Decimal
        Dim grate As Decimal
        Dim dr As DataRow
        Dim ds1 As New DataSet
        Dim stt, srr, ccess2 As Decimal
        VatF = 0 'rate
        m_SCAmt = 0
        m_ServiceTax = 0
        m_CESS = 0
        M_CESS2 = 0
        For RowCount = 0 To Grid1.Rows.Count - 1
            ' Only rows with a positive item code in column 4 are counted; blank or zero rows add
            ' nothing to any total.
            If Val(Grid1.Rows(RowCount).Cells(4).Value) > 0 Then
                ' Each row reads the outlet that owns its item, so m_Outlet and m_SCVAT end up
                ' holding the last counted row's outlet.
                dr = GetDR("select * from outlet where code=(select outlet from kitmast where code=" & Val(Grid1.Rows(RowCount).Cells(4).Value) & ")", 0, 1000000)
                m_Outlet = dr.Item("code")
                m_SCVAT = dr.Item("g_staxincl")
                'to find the sc% of item itl
                grate = 0
                ' A non-zero service charge typed in TBSC overrides the outlet rate for every row,
                ' and the default label is left unchanged.
                If Not Val(TBSC.Text) = 0 Then
                    grate = TBSC.Text
                Else
                    ' Index 0, 1 and 2 match table, room and door service; the outlet rate applies
                    ' only when that service's flag column is 1, otherwise grate stays 0.
                    Select Case ComboServiceType.SelectedIndex
                        Case 0
                            If dr.Item("sc_table") = 1 Then grate = dr.Item("scrate")
                        Case 1
                            If dr.Item("sc_room") = 1 Then grate = dr.Item("scrate")
                        Case 2
                            If dr.Item("sc_door") = 1 Then grate = dr.Item("scrate")
                    End Select
                    Me.Labelscdefault.Text = "Default " & Format(grate, "0.00") & " %"
                End If
                ' Rows with NOTAX 0 take the full tax path below; other rows go to the Else
                ' branch, which charges service charge only.
                If Grid1.Rows(RowCount).Cells("NOTAX").Value = 0 Then
                    If m_SCVAT = "Y" Then  'SERVICE TAX  ON vat
                        ' Passing 100 as the amount makes the returned st the service tax per
                        ' hundred, which is used as a rate in the price split below.
                        If ExecuteSQLDs(ds1, "set nocount on" & _
                                                            " declare @st decimal(14,2)" & _
                                                            " declare @cs decimal(14,2)" & _
                                                            " declare @cess2 money" & _
                                                            " exec getServiceTaxr 100" & _
                                                            " ,'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000," & _
                                                            "@cess2 out" & _
                                                            " set nocount off" & _
                                                            " select st=@st ,cs=@cs,cess2=@cess2", "ds1", 10000000, 0, "org") Then
                            servicetax1 = ds1.Tables("ds1").Rows(0).Item("st")
                        End If
                        If Val(Grid1.Rows(RowCount).Cells(5).Value) + System.Convert.ToDouble(grate) + System.Convert.ToDouble(servicetax1) = 0 Then
                            Grid1.Rows(RowCount).Cells(8).Value = Grid1.Rows(RowCount).Cells(1).Value
                        Else
                            ' Column 1 is taken as tax-inclusive and divided back out. For
                            ' example, price 115 with VAT 5, charge 10 and st 0 gives 115*100/115
                            ' = 100.00; with st 15 the divisor becomes 100+5+10+15+1.5 = 131.5,
                            ' the 1.5 being service tax on the charge.
                            Grid1.Rows(RowCount).Cells(8).Value = (Val(Grid1.Rows(RowCount).Cells(1).Value) * 100) / (100 + Val(Grid1.Rows(RowCount).Cells(5).Value) + System.Convert.ToDouble(grate) + System.Convert.ToDouble(servicetax1) + System.Convert.ToDouble((grate * (servicetax1 / 100))))
                        End If
                    Else
                        Grid1.Rows(RowCount).Cells(8).Value = Grid1.Rows(RowCount).Cells(1).Value
                    End If
                    Grid1.Rows(RowCount).Cells(8).Value = Math.Round(Val(Grid1.Rows(RowCount).Cells(8).Value), 2)
                    ' Column 8 is the ex-tax unit price and column 2 the quantity, so columns 10
                    ' and 11 hold the line value and its round-off.
                    Totalexc1 = Val(Grid1.Rows(RowCount).Cells(8).Value) * Val(Grid1.Rows(RowCount).Cells(2).Value)
                    Grid1.Rows(RowCount).Cells(10).Value = Totalexc1
                    ' VatF is 0 as set above, so RoffAmt and the salei total both come out zero
                    ' here.
                    RoffAmt = Math.Round((Totalexc1 * VatF) / 100, 1)
                    Grid1.Rows(RowCount).Cells(11).Value = RoffAmt

                    m_SCAmt1 = 0
                    If grate > 0 Then
                        ' G_SCSet 0 charges the percentage on the full line value; any other value
                        ' charges it on the value less RoffAmt. For example, 200 at 10% gives
                        ' 20.00.
                        If G_SCSet = 0 Then
                            m_SCAmt1 = (Totalexc1 * grate) / 100
                        Else
                            m_SCAmt1 = ((Totalexc1 - RoffAmt) * grate) / 100
                        End If
                    End If

                    m_SCAmt = m_SCAmt + m_SCAmt1


                    ' When G_SCVAT is 1, the service charge joins the VAT base; for example, 200
                    ' plus 20 at 5% VAT gives 11.00 instead of 10.00.
                    If G_SCVAT = 1 Then
                        NSCAMT = m_SCAmt1
                    Else
                        NSCAMT = 0
                    End If

                    If G_STSet = 0 Then
                        vat = (Totalexc1 + NSCAMT) * Val(Grid1.Rows(RowCount).Cells(5).Value) / 100
                    Else
                        vat = (Totalexc1 + NSCAMT - RoffAmt) * Val(Grid1.Rows(RowCount).Cells(5).Value) / 100
                    End If


                    vat = Math.Round(vat, 2)
                    Grid1.Rows(RowCount).Cells(9).Value = vat


                    salev = salev + vat
                    salei = salei + RoffAmt
                    stt = 0
                    srr = 0
                    ccess2 = 0
                    ' A taxorgst of 0 levies service tax on the line value. Any other value levies
                    ' it only on the row's service charge, and only when that charge is non-zero.
                    If Grid1.Rows(RowCount).Cells("taxorgst").Value = 0 Then
                        If Not Totalexc1 = 0 Then
                            If Not IsNothing(dr) Then
                                If dr.Item("servicetax") = "Y" Then
                                    Dim servicetaxd As Decimal
                                    ' G_STONSC 1 adds the row's service charge to the service tax
                                    ' base.
                                    If G_STONSC = 1 Then
                                        servicetaxd = Totalexc1 + m_SCAmt1 - RoffAmt
                                    Else
                                        servicetaxd = Totalexc1 - RoffAmt
                                    End If

                                    If ExecuteSQLDs(ds1, "set nocount on" & _
                                                                   " declare @st decimal(14,2)" & _
                                                                   " declare @cs decimal(14,2)" & _
                                                                   " declare @cess2 money" & _
                                                                   " exec getServiceTaxr " & servicetaxd & _
                                                                   ",'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000," & _
                                                                   "@cess2 out" & _
                                                                   " set nocount off" & _
                                                                   " select st=@st ,cs=@cs,cess2=@cess2", "ds1", 10000000, 0, "org") Then
                                        ' A failed query leaves stt, srr and ccess2 at the zeros
                                        ' set above, so the row adds no service tax or cess.
                                        stt = ds1.Tables("ds1").Rows(0).Item("st")
                                        srr = ds1.Tables("ds1").Rows(0).Item("cs")
                                        ccess2 = ds1.Tables("ds1").Rows(0).Item("cess2")
                                    End If
                                End If
                            End If
                        End If
                    Else
                        If Not m_SCAmt1 = 0 Then
                            If Not IsNothing(dr) Then
                                If dr.Item("servicetax") = "Y" Then
                                    Dim servicetaxd As Decimal
                                    servicetaxd = m_SCAmt1
                                    If ExecuteSQLDs(ds1, "set nocount on" & _
                                                                   " declare @st decimal(14,2)" & _
                                                                   " declare @cs decimal(14,2)" & _
                                                                   " declare @cess2 money" & _
                                                                   " exec getServiceTaxr " & servicetaxd & _
                                                                   ",'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000," & _
                                                                   "@cess2 out" & _
                                                                   " set nocount off" & _
                                                                   " select st=@st ,cs=@cs,cess2=@cess2", "ds1", 10000000, 0, "org") Then
                                        stt = ds1.Tables("ds1").Rows(0).Item("st")
                                        srr = ds1.Tables("ds1").Rows(0).Item("cs")
                                        ccess2 = ds1.Tables("ds1").Rows(0).Item("cess2")
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' These sums feed the label totals and stay in the form fields after the
                    ' method returns.
                    m_ServiceTax += stt
                    m_CESS += srr
                    M_CESS2 += ccess2
                    amount += Totalexc1
                Else

                    ' For NOTAX rows, column 8 is not derived again, so the price already there is
                    ' used as ex-tax.
                    stt = 0
                    srr = 0
                    ccess2 = 0
                    Totalexc1 = Val(Grid1.Rows(RowCount).Cells(8).Value) * Val(Grid1.Rows(RowCount).Cells(2).Value)
                    Grid1.Rows(RowCount).Cells(10).Value = Totalexc1
                    RoffAmt = Math.Round((Totalexc1 * VatF) / 100, 1)
                    Grid1.Rows(RowCount).Cells(11).Value = RoffAmt
                    m_SCAmt1 = 0
                    If grate > 0 Then
                        If G_SCSet = 0 Then
                            m_SCAmt1 = (Totalexc1 * grate) / 100
                        Else
                            m_SCAmt1 = ((Totalexc1 - RoffAmt) * grate) / 100
                        End If
                    End If
                    ' The service charge is rounded to 2 places here, unlike the taxable branch,
                    ' where it is summed unrounded.
                    m_SCAmt1 = Math.Round(m_SCAmt1, 2)
                    m_SCAmt = m_SCAmt + m_SCAmt1

                    Grid1.Rows(RowCount).Cells(9).Value = stt
                    ' The row's VAT cell and rate column are zeroed, so a later pass reads this
                    ' row with a 0% rate.
                    Grid1.Rows(RowCount).Cells(5).Value = 0
                    amount = amount + Totalexc1
                End If
            End If
        Next
        If G_STONSC = 1 Then
            Totalamt = amount + m_SCAmt - salei
        Else
            Totalamt = amount - salei
        End If
        Labelst.Text = Trim(Format(m_ServiceTax, "#0.00")) & " " & Trim(Format(m_CESS, "#0.00")) & " " & Trim(Format(M_CESS2, "#0.00"))

        m_ROffType = "D"
        Dim RoffAmtin, RoffAmtin1 As Decimal
        RoffAmtin = 0
        ' The gross bill is the line values plus VAT, service charge, service tax and both cesses,
        ' less round-off.
        Totalamt = amount + salev + m_SCAmt - salei + m_ServiceTax + m_CESS + M_CESS2
        ' Int floors the total, so RoffAmtin is its fractional part between 0 and 1.
        RoffAmtin1 = Int(Totalamt)
        RoffAmtin = Totalamt - RoffAmtin1
        ' With G_KitRoff 1, a fraction of 0.5 or more rounds up. For example, 245.70 becomes a
        ' credit of 0.30 (type C), and 245.30 stays a debit of 0.30 (type D).
        If G_KitRoff = 1 Then
            If RoffAmtin >= 0.5 Then
                RoffAmtin = 1 - RoffAmtin
                m_ROffType = "C"
            End If
        Else
            ' Otherwise only fractions above 0.5 round up, and exactly 0.5 gives no adjustment, so
            ' 245.50 is shown unchanged.
            If RoffAmtin > 0.5 Then
                RoffAmtin = 1 - RoffAmtin
                m_ROffType = "C"
            ElseIf RoffAmtin = 0.5 Then
                RoffAmtin = 0
            End If
        End If
        ' An empty bill stops here after the form fields are already updated, but before any label
        ' changes.
        If amount = 0 Then
            MsgBox("There are no items entered")
            Exit Sub
        End If
        Label21.Text = Format(amount, "#0.00")
        Label22.Text = Format(salev, "#0.00")
        Label23.Text = Format(m_SCAmt, "#0.00")
        Labelst.Text = Trim(Format(m_ServiceTax + m_CESS, "#0.00"))
        Label24.Text = Format(amount + salev + m_SCAmt + m_ServiceTax + m_CESS + M_CESS2, "#0.00")
        Label25.Text = Format(RoffAmtin, "#0.00")
        ' A debit is subtracted and a credit added back. For example, 245.70 with a credit of 0.30
        ' shows 246.00, and 245.30 with a debit shows 245.00.
        Label20.Text = Format(amount + salev + m_SCAmt + m_ServiceTax + m_CESS + M_CESS2 - (IIf(m_ROffType = "D", RoffAmtin, (RoffAmtin * -1)) + salei), "#0.00")
        Label10.Text = GetTaxNameR(Format(Now, "dd MMM yyyy"), 0, "sttabler")
        If GoForward = 0 Then
            PanelFinal.Visible = True
            CheckedListBox1.Visible = False
            Opened = True
        End If

    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each activation maximises the form and puts focus on the entry control of the current
    ''' service tab: the table number, the room list or the door selection.
    ''' </summary>
    Private Sub Frm_Kitchen_KOT_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Started = True
        Me.WindowState = FormWindowState.Maximized
        Select Case Me.TabControl1.SelectedIndex
            Case 0
                Me.TBTABLENO.Focus()
            Case 1
                PbList2.txtSelection.Focus()
            Case 2
                TXTSelection.Focus()
        End Select
    End Sub

    Private Sub Frm_Kitchen_KOT_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
    ''' <summary>
    ''' Any key in the combo moves focus to the entry control for the chosen service type; indexes
    ''' other than 0 and 1 go to the door selection.
    ''' </summary>
    Private Sub ComboServiceType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboServiceType.KeyDown
        If ComboServiceType.SelectedIndex = 0 Then
            Me.TBTABLENO.Focus()
        ElseIf ComboServiceType.SelectedIndex = 1 Then
            PbList2.txtSelection.Focus()
        Else
            Me.TXTSelection.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The tab page follows the combo index, so the two controls always show the same service type.
    ''' </summary>
    Private Sub ComboServiceType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboServiceType.SelectedIndexChanged
        SetCatelog(Me, 1, ComboServiceType.SelectedIndex, "NIL")
        Me.TabControl1.SelectedIndex = Me.ComboServiceType.SelectedIndex
        Select Case ComboServiceType.SelectedIndex
            Case 0
                ActiveControl = TBTABLENO
                TBTABLENO.Focus()
            Case 1
                PbList2.txtSelection.Focus()
            Case 2
                Me.TXTSelection.Focus()
        End Select
        Dim dr As DataRow
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Forcing the tab back to the combo index means the service type can only be changed
        ' through the combo.
        Me.TabControl1.SelectedIndex = Me.ComboServiceType.SelectedIndex
    End Sub

    Private Sub CheckedListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.Click
        If CheckedListBox1.SelectedIndex = 0 Then
            ' The first list entry is edited in TextBox4, placed at a fixed x of 604 and level
            ' with the top of the list.
            TextBox4.Location = New Point(604, CheckedListBox1.Top)
            TextBox4.Visible = True
            TextBox4.Text = CheckedListBox1.SelectedItem
            TextBox4.Focus()
        Else
            TextBox4.Visible = False
        End If
    End Sub

    Private Sub CheckedListBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.GotFocus
        CheckedListBox1.BackColor = Color.Cyan
    End Sub

    Private Sub CheckedListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        Try
            ' ItemCheck fires before the state changes, so CurrentValue is the old state:
            ' unchecking writes N and checking writes Y at the item's position in column 7's flag
            ' string. If that cell is empty or shorter than the index, the exception is caught and
            ' the cell stays unchanged.
            If e.CurrentValue = CheckState.Checked Then
                Me.Grid1.CurrentRow.Cells(7).Value = Me.Grid1.CurrentRow.Cells(7).Value.ToString().Substring(0, e.Index) + "N" + Me.Grid1.CurrentRow.Cells(7).Value.ToString().Substring(e.Index + 1)
            Else
                Me.Grid1.CurrentRow.Cells(7).Value = Me.Grid1.CurrentRow.Cells(7).Value.ToString().Substring(0, e.Index) + "Y" + Me.Grid1.CurrentRow.Cells(7).Value.ToString().Substring(e.Index + 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckedListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedListBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
                ' Enter does nothing until the current row has a positive quantity in column 2.
                If Val(Grid1.CurrentRow.Cells(2).Value) <= 0 Then Exit Sub
                ' Enter moves to the first column of the next row, and adds a new row when the
                ' current row is the last.
                If Grid1.CurrentRow.Index < Grid1.Rows.Count() - 1 Then
                    Grid1.Focus()
                    Grid1.CurrentCell = Grid1.Item(0, Grid1.CurrentRow.Index + 1)
                Else
                    Grid1.Focus()
                    Grid1.Rows.Add(1)
                    Grid1.CurrentCell = Grid1.Item(0, Grid1.Rows.Count() - 1)
                End If
                Grid1.Focus()
                Grid1_EnterCell(sender, e)
        ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Back Then
            Grid1.Focus()
            Grid1.CurrentCell = Grid1.Item(2, Grid1.CurrentRow.Index)
        ElseIf e.KeyCode = Keys.Insert Then
            FocusControlsF()
        Else
        End If
    End Sub
    ''' <summary>
    ''' The final panel is shown even when DoTotal stops early on an empty bill.
    ''' </summary>
    Sub FocusControlsF()
        DoTotal()
        PBList1.Visible = False
        PanelFinal.Visible = True
        Dim dr As DataRow
        ' The outlet is the one saved in settingcatelog for this computer, this form and the
        ' current channel, under control number 1000 marked YES.
        dr = GetDR("SELECT * FROM OUTLET WHERE CODE = any (select controlvalue from settingcatelog  where controlno=1000 and computername='" & ThisComputerName & "' and formname='" & Me.Name & "' and ccontrolvalue='YES' and controlvalue2 = " & m_Channel & ")", 0, 1000000)
        If Not IsNothing(dr) Then
            ' G_AUTOKOT is updated only when that outlet row exists; otherwise the previous value
            ' stays. With auto KOT on, the KOT number box is hidden and focus goes straight to the
            ' waiter.
            Module1.G_AUTOKOT = (dr.Item("autokot") = "Y")
        End If
        KOTText.Visible = Not G_AUTOKOT
        If G_AUTOKOT Then
            WaiterText.Focus()
        Else
            KOTText.Focus()
        End If
    End Sub

    Private Sub CheckedListBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.LostFocus
        CheckedListBox1.BackColor = Color.White
    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        If CheckedListBox1.SelectedIndex = 0 Then
            TextBox4.Location = New Point(604, CheckedListBox1.Top)
            TextBox4.Visible = True
            TextBox4.Text = CheckedListBox1.SelectedItem
            TextBox4.Focus()
        End If
    End Sub

    Private Sub TBTableNo_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TBTableNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            If Val(TBTABLENO.Text) <= 0 Then Exit Sub
            ' Quotes in the table number are doubled for the SQL text. A currentkot row for this
            ' table with a non-zero bno counts as an unfinished bill and blocks new entry.
            SQL = "if exists(select * from currentkot where pend_code = '" & Replace(TBTABLENO.Text, "'", "''") & "' and bno<>0) select cnt=1 else select cnt=0"
            Dim dr As DataRow
            dr = GetDR(SQL, 0, 1000000)
            If Not IsNothing(dr) Then
                If dr.Item("cnt") = 1 Then
                    MsgBox("There is a pending Bill to be finalised for this Table", MsgBoxStyle.Critical, "Table No." & TBTABLENO.Text)
                    Exit Sub
                End If
            End If

            ' With no pending bill, entry starts in the first column of the current grid row.
            Grid1.CurrentCell = Grid1.Item(0, Grid1.CurrentRow.Index)
            Grid1.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            Me.ComboServiceType.Focus()
        End If
    End Sub
    Private Sub TBTableNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ComboBoxRoomNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Any key here resets the grid cursor to the first column; only Enter moves focus into the
        ' grid.
        Grid1.CurrentCell = Grid1.Item(0, Grid1.CurrentRow.Index)
        If e.KeyCode = Keys.Enter Then
            Grid1.Focus()
            Grid1_EnterCell(sender, e)
        End If

        If e.KeyCode = Keys.Escape Then
            Me.ComboServiceType.Focus()
        End If
    End Sub
    Private Sub ComboBoxRoomNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Grid1_EnterCell(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Grid1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.GotFocus
        Opened = False
        ' FirstTime is cleared after the first focus, so Grid1_EnterCell runs only on the first
        ' entry. Returning to the grid always hides the final panel and clears Opened.
        If FirstTime Then
            Grid1_EnterCell(sender, e)
        End If
        FirstTime = False
        PanelFinal.Visible = False
    End Sub
End Class
