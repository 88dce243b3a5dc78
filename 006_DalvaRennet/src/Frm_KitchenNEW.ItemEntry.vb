' Runs the kitchen direct-billing item entry: the user's permitted outlets fill ComboBox2, and the
' selected outlet's settings and priced item list are loaded into PBList1 through UpdateItems.
' Grid1 is filled row by row: PBList1 picks the item for column 0, column 2 takes the quantity,
' and column 3 gets the amount. Each row's str1 holds its options separated by "***" and str2
' holds one Y/N letter per option, which CheckedListBox1 shows and edits. The Changing flag blocks
' handlers from saving settings or reloading while controls are being filled. Option Compare Text
' makes string comparisons here ignore case.
Option Compare Text
Imports JalroDex
Imports JalroDex.PwControls
Imports System.Data.SqlClient
Imports DorlaZo
Imports PowerReports
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports Newtonsoft.Json.Linq
Imports RestSharp
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Frm_KitchenNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads everything that depends on the selected outlet, rebuilds the item SQL for PBList1,
    ''' then refreshes KitPayment1. stepNo marks the stage reached, so an error message is prefixed
    ''' with it; a failure while reading the cess names shows "3 " before the message.
    ''' </summary>
    Public Sub UpdateItems()
        Dim stepNo As String
        Try
            stepNo = "1"
            ' The inner join keeps only KITMAST rows that have a kitprime row; this query is used
            ' later as the derived table "a".
            Dim KitMast As String = "SELECT dbo.KITMAST.outlet, dbo.KITMAST.CODE, dbo.KITMAST.RATE, dbo.KITMAST.TAX, dbo.KITMAST.NOTAXCATEGORY, dbo.KITMAST.RATE1, dbo.KITMAST.RATE2, dbo.KITMAST.STATUS, dbo.KITMAST.ICODE, dbo.kitprime.name,dbo.kitprime.class, dbo.kitprime.grp, dbo.kitprime.rcode, dbo.kitprime.subclass, dbo.kitprime.NoRate, dbo.kitprime.shcode, dbo.kitprime.preference, dbo.kitprime.shcodeud, dbo.kitprime.hsn, dbo.kitprime.TAXOrGST FROM dbo.KITMAST INNER JOIN dbo.kitprime ON dbo.KITMAST.ICODE = dbo.kitprime.icode"
            ' Re-entry guard; every exit path below, including the Catch, sets Changing back to
            ' False.
            If Changing Then Exit Sub
            Changing = True
            If ComboBox2.SelectedItem Is Nothing Then Changing = False : Exit Sub
            Dim drv As DataRowView
            drv = ComboBox2.SelectedItem
            m_Outlet = drv.Item("ocode")
            G_SHOWSC = drv.Item("showsc")
            TBSC.Visible = G_SHOWSC
            TBSC.Text = drv.Item("scrate")
            stepNo = "2"
            ' When the channel-bill check fails, the method leaves without reloading, so the
            ' previous item list stays.
            If Not CheckConfigforChannelBills(m_Outlet) Then Changing = False : Exit Sub

            Dim dr As DataRow
            dr = GetDR("select * from outletcomputersetting where code=" & m_Outlet & " and computer='" & ThisComputerName & "'", 0, 1000000)

            ' Until HMS/RMS Configuration is saved this computer has no row for the outlet: no auto-cut, as GetDirectTOKitchen reads it.
            If IsNothing(dr) = False Then G_Cutter = GiveNull(dr("g_cutter"), 0, 0) Else G_Cutter = 0
            Dim t1 As New DataSet, t As String

            t = "select * from outlet where code=" & m_Outlet
            If ExecuteSQLDs(t1, t, "ds1", 10000000, 0, "org") Then
                ' Under Option Compare Text, a "y" also counts as eligible.
                m_ServicetaxEligible = t1.Tables("ds1").Rows(0)("servicetax") = "Y"
                m_STTableNo = t1.Tables("ds1").Rows(0)("sttableno")
            End If
            Dim dateQuery As String
            ' Cess names are looked up for the back date when CheckBox2 is ticked, otherwise for
            ' today.
            If CheckBox2.Checked Then
                dateQuery = Format(DateTimePicker1.Value, "dd MMM yyyy")
            Else
                dateQuery = Format(Now, "dd MMM yyyy")
            End If


            stepNo = "3"
            Labelcessname1.Text = GetCessNameR(dateQuery, t1.Tables("ds1").Rows(0)("sttableno"))
            Labelcessname2.Text = GetCessNameR2(dateQuery, t1.Tables("ds1").Rows(0)("sttableno"))
            t = "select * from co_rest_ol where ocode=" & m_Outlet
            dr = GetDR(t, 0, 1000000)
            If Not IsNothing(dr) Then
                m_Company = dr("cocode") : m_Channel = dr("rcode")
                ' DateDiff is zero or negative when billdate is on or after the fixed cutoff, and
                ' then Now is used; only an earlier billdate is passed to GetFY. A zero result is
                ' retried with Now.
                m_Fy = GetFY(CInt(m_Company), IIf(DateDiff(DateInterval.Day, dr("billdate"), #4/1/2000#) <= 0, Now, dr("billdate")), "")
                If m_Fy = 0 Then m_Fy = GetFY(CInt(m_Company), Now, "")
            End If
            stepNo = "4"
            updtGLAcs()
            Dim stmt1 As String = ""
            Dim ratefield As String
            Dim extract As String
            ' Label4 picks the rate column: Rate Type 1 gives rate, 2 gives rate1 and 3 gives
            ' rate2.
            Select Case Label4.Text
                Case "Rate Type 1"
                    stmt1 = "rate"
                Case "Rate Type 2"
                    stmt1 = "rate1"
                Case "Rate Type 3"
                    stmt1 = "rate2"
            End Select
            stepNo = "5"
            ' With codes shown, manualcode 0 builds the first letter plus shcode, so "Tea" with
            ' shcode 12 becomes "T12 Tea"; otherwise shcodeud is prefixed. With codes hidden, the
            ' name is wrapped in dots, as in ".Tea.".
            If CheckBox1.Checked Then
                If RSSETTING("manualcode") = 0 Then
                    extract = "substring(name,1,1) + ltrim(rtrim(str(shcode))) + ' ' + name  as name"
                Else
                    extract = "ltrim(rtrim(shcodeud)) + ' ' + name  as name"
                End If
            Else
                extract = "'.' + rtrim(name) + '.'  as name "
            End If
            stepNo = "6"
            ' str1 starts with the two fixed options and appends the preference text after "***"
            ' when it is non-empty. Rows are limited to this outlet, status blank and norate 'N',
            ' and a null NOTAXCATEGORY becomes 0.
            ratefield = "Select code," & stmt1 & " as rate," & extract & ",tax,'Anything Specific***Pack for Take-Away'+ case when isnull(preference,'') <> '' then '***' else '' end + preference str1,(dbo.getpreference(preference)) str2 ,taxorgst,ISNULL(NOTAXCATEGORY,0) NOTAX" & " from (" & KitMast & ") a" & " where status=' ' and outlet=" & drv.Item("ocode") & "  and norate='N' order by name"
            PBList1.CNSTR = CnString
            PBList1.SQL = ratefield
            PBList1.DPMember = "name"
            PBList1.VALMember = "code"
            PBList1.GetData()
            ' Cleared before KitPayment1 loads, so its events are not blocked.
            Changing = False
            stepNo = "7"
            With KitPayment1
                .CNSTRKP = CnString
                .mFY = m_Fy
                .Getdata()
            End With
        Catch ex As Exception
            Changing = False
            MsgBox(stepNo & " " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every activation, so the saved ListBox1 position overrides the one set during Load.
    ''' </summary>
    Private Sub Frm_KitchenNEW_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
        ListBox1.Location = My.Settings.KITCHENDIRECTLISTBOX1
    End Sub

    Private Sub Frm_KitchenNEW_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The permission checks enable KitPayment1's first button and show GroupBox1.
        KitPayment1.Button1.Enabled = PWCheck1(846, 0, 0, 0)
        GroupBox1.Visible = PWCheck1(228, 0, 0, 0)

        PackingCharges = 0

        PBList1.LSTWords = ListBox1

        ' Blocks the ComboBox2, ComboPaymentMode and CheckBox1 handlers while the combos are
        ' filled, so they neither save catalog slots nor reload.
        Changing = True

        ' Guest name entry shown when the Guest option is ticked
        CBGuestName.CheckState = My.Settings.CBGuestName
        Panel_Controls.Visible = PWCheck1(190, 0, 0, 0)
        LabelGuestName.Visible = CBGuestName.Checked
        TBGuestName.Visible = CBGuestName.Checked
        If CBGuestName.Checked Then
            KitPayment1.BTN = TBGuestName
        Else
            KitPayment1.BTN = BtnGenerate
        End If


        User1.Name = "" : User1.Number = 0

        TBDiscount.Enabled = False
        ListBox1.Location = New Point(568, 91)
        PanelFinal.Location = New Point(608, 70)

        Dim ComboBoxOutlet As Integer, t As String

        ' Catalog slot 1 holds the saved outlet index, written by ComboBox2_SelectedIndexChanged;
        ' slot 2 holds the code-display flag and slot 3 the payment mode index.
        ComboBoxOutlet = GetCatelog(Me, 1, 0)

        ' Lists only outlets granted to this user for service 11 with outlet type 1; showsc is
        ' pulled from the outlet table per row.
        t = "select *,(select showsc from outlet where code=co_rest_ol.ocode ) showsc from co_rest_ol where ocode in (select outlet from servicepermission where userno=" & User.Number & " and outlettype=1 and permission='Y' and serviceno=11)"

        ExecuteSQLDs(DS, t, "outlet", 10000000, 0, "org")

        With ComboBox2
            .DataSource = DS.Tables("outlet")
            .DisplayMember = "olname"
            .ValueMember = "ocode"
        End With
        SetIndex(ComboBox2, ComboBoxOutlet)

        SetIndex(ComboPaymentMode, GetCatelog(Me, 3, 0))
        KitPayment1.TabControl1.SelectedIndex = ComboPaymentMode.SelectedIndex

        t = "select * from waiter where name<>'' order by name"
        ExecuteSQLDs(DS, t, "waiter", 10000000, 0, "org")
        WaiterText.DataSource = DS.Tables("waiter")
        WaiterText.DisplayMember = "Name"
        WaiterText.ValueMember = "code"

        Dim s As Integer
        s = GetCatelog(Me, 3, 0)
        ' The saved payment mode is applied again only when it is within the item range.
        If s <= ComboPaymentMode.Items.Count - 1 Then ComboPaymentMode.SelectedIndex = GetCatelog(Me, 3, 0)


        CheckBox1.Checked = (CInt(GetCatelog(Me, 2, 0)) = 1)

        UpDtFree()

        FirstTime = True
        KOTText.Visible = CheckBoxKOT.Checked
        WaiterText.Visible = CheckBoxWaiter.Checked
        DiscountText.Visible = CheckBoxDiscount.Checked

        KOTLabel.Visible = CheckBoxKOT.Checked
        WaiterLabel.Visible = CheckBoxWaiter.Checked
        DiscountLabel.Visible = CheckBoxDiscount.Checked

        If Not ComboBox2.SelectedItem Is Nothing Then
            Dim drv As DataRowView
            drv = ComboBox2.SelectedItem
            m_Outlet = drv.Item("ocode")
            TBSC.Visible = drv.Item("showsc")
        End If
        Dim dr As DataRow
        ' The kotcatelog row is keyed by computer, outlet, payment mode index and form name; when
        ' one exists it overrides the KOT, waiter and discount checkboxes and the slot 2 code
        ' flag.
        dr = GetDR("select * from kotcatelog where computer='" & ThisComputerName & "' and outlet = " & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Me.Name & "'", 0, 1000000)
        If Not IsNothing(dr) Then
            CheckBoxKOT.Checked = dr("Value")
            CheckBoxWaiter.Checked = dr("wcontrol")
            CheckBoxDiscount.Checked = dr("Dcontrol")
            CheckBox1.Checked = dr("codecontrol") = 1
        End If

        ' Must be cleared first, because UpdateItems exits at once while Changing is set.
        Changing = False
        UpdateItems()
        Initialised = True
        Me.ActiveControl = Grid1
        ' PBList1 overlays the column 0 cell (see Grid1_CellPainting), so it takes that column's
        ' width.
        PBList1.Width = Grid1.Columns(0).Width
        KitPayment1.Getdata()
        Grid1.Focus()
    End Sub


    ' Handles CheckBox2.CheckedChanged
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Toggles back-dating; the reload refreshes the cess names for the chosen date.
        DateTimePicker1.Visible = CheckBox2.Checked


        Label9.Visible = CheckBox2.Checked
        UpdateItems()
    End Sub

    ' Handles ButtonExit.Click
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Dispose()
    End Sub


    ' Handles ComboBox2.SelectedIndexChanged
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Saves the outlet index to slot 1, clears the grid because its items belong to the old
        ' outlet, and reloads.
        If Changing Then Exit Sub
        SetCatelog(Me, 1, ComboBox2.SelectedIndex, "NIL")
        InitGrid1()
        UpdateItems()
    End Sub


    ' Handles Label4.Click
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

        ' Cycles Rate Type 1 to 2 to 3 and back to 1, keeping m_RType in step. The grid is cleared
        ' because existing rows carry rates from the old column.
        Select Case Label4.Text
            Case "Rate Type 1"
                Label4.Text = "Rate Type 2"
                m_RType = 2
            Case "Rate Type 2"
                Label4.Text = "Rate Type 3"
                m_RType = 3
            Case "Rate Type 3"
                Label4.Text = "Rate Type 1"
                m_RType = 1
        End Select

        InitGrid1()
        UpdateItems()
    End Sub

    ' Handles Grid1.CellEnter
    Private Sub Grid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEnter
        If Changing Then Exit Sub

        ' Skips cell entries raised while Grid1_CellPainting is running.
        If CEllPainting Then Exit Sub

        PBList1.TXTSelection.Text = Grid1.CurrentRow.Cells("iname").Value
        CheckedListBox1.Visible = True
        PBList1.Visible = (e.ColumnIndex = 0)

        ' Splits str1 into the option list; "Anything Specific***Pack for Take-Away" gives two
        ' items.
        Array1 = Split(Givenothing(Grid1.CurrentRow.Cells("str1").Value, "").ToString, "***", -1, Microsoft.VisualBasic.CompareMethod.Text)
        CheckedListBox1.Items.Clear()
        CheckedListBox1.Items.AddRange(Array1)

        TextBox4.Visible = False

        If Not IsNothing(Grid1.CurrentRow.Cells("str2").Value) Then
            ' Letter J of str2 sets item J; each check change raises ItemCheck, which writes that
            ' same letter back into str2.
            For J As Int16 = 0 To Grid1.CurrentRow.Cells("str2").Value.ToString.Length - 1
                CheckedListBox1.SetItemChecked(J, (Grid1.CurrentRow.Cells("str2").Value.ToString.Substring(J, 1) = "Y"))
            Next
        End If

        ' Moves the option list down 10 pixels for each row index.
        CheckedListBox1.Location = New System.Drawing.Point(584, Grid1.Location.Y + (Grid1.CurrentRow.Index * 10))
        If e.ColumnIndex = 0 Then PBList1.TXTSelection.SelectionStart = 0
    End Sub

    ' Handles Grid1.CellLeave
    Private Sub Grid1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellLeave
        If Changing Then Exit Sub

        ' Leaving the quantity column sets column 3 to column 1 times column 2, with empty cells
        ' as 0; 120 and 2.5 give 300.
        If e.ColumnIndex = 2 Then Grid1.CurrentRow.Cells(3).Value = Val(Givenothing(Grid1.CurrentRow.Cells(1).Value, 0)) * Val(Givenothing(Grid1.CurrentRow.Cells(2).Value, 0))


    End Sub

    ' Handles Grid1.CellPainting
    Private Sub Grid1_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        ' When the current cell in column 0 is painted, PBList1 is placed over it, offset by the
        ' grid's location, and takes focus.
        CEllPainting = True
        If Not e.RowIndex < 0 Then
            If e.ColumnIndex = 0 Then
                If Not IsNothing(Grid1.CurrentRow) Then
                    If Grid1.CurrentCell.RowIndex = e.RowIndex And Grid1.CurrentCell.ColumnIndex = 0 Then
                        PBList1.Visible = True
                        PBList1.Location = New Point(Grid1.Location.X + e.CellBounds.X, e.CellBounds.Y + Grid1.Location.Y)
                        PBList1.Focus()
                    End If
                End If
            End If
        End If
        CEllPainting = False
    End Sub

    ' Handles Grid1.EditingControlShowing
    Private Sub Grid1_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        ' The quantity editor accepts numbers only, with 2 decimals.
        If Grid1.CurrentCell.ColumnIndex = 2 Then
            With CType(e.Control, TBNUmber)
                .NumOnly = JalroDex.TBNUmber.Numonly1.Num
                .DecLen = 2
            End With

        End If
    End Sub

    ' Handles Grid1.KeyDown
    Private Sub Grid1_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid1.KeyDown
        ' Enter moves from column 0 to 1 to 2 and then to the option list. Left in column 0 goes
        ' to column 3 of the previous row.
        If IsNothing(Grid1.CurrentCell) Then
            Return
        ElseIf e.KeyCode = Keys.Enter Then
            If Grid1.CurrentCell.ColumnIndex <= 2 Then
                If Grid1.CurrentCell.ColumnIndex = 2 Then
                    CheckedListBox1.Focus()
                Else
                    Grid1.CurrentCell = Grid1.Item(Grid1.CurrentCell.ColumnIndex + 1, Grid1.CurrentCell.RowIndex)
                End If
            Else
                CheckedListBox1.Focus()
            End If
            e.Handled = True
        ElseIf e.KeyCode = Keys.Left Then
            If Grid1.CurrentCell.ColumnIndex = 0 Then
                If Grid1.CurrentCell.RowIndex > 0 Then
                    Grid1.CurrentCell = Grid1.Item(3, Grid1.CurrentCell.RowIndex - 1)
                End If
            End If
        ElseIf e.KeyCode = Keys.Insert Then
            ' The default packing charge is filled only when the amount and the percentage are
            ' empty or zero, and always uses today's date.
            If Val(TBPCAmt.Text) = 0 And Val(TBPCP.Text) = 0 Then TBPCAmt.Text = GetPkgChgsDefaultAmt(Format(Now, "dd MMM yyyy"), m_STTableNo, "sttabler")
            FocusControlsF()
        End If
    End Sub

    ' Handles ComboPaymentMode.SelectedIndexChanged
    Private Sub ComboPaymentMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPaymentMode.SelectedIndexChanged
        If Changing Then Exit Sub
        SetCatelog(Me, 3, ComboPaymentMode.SelectedIndex, "NIL")
        KitPayment1.TabControl1.SelectedIndex = ComboPaymentMode.SelectedIndex
    End Sub

    ' Handles PBList1.KeyDown1
    Private Sub PBList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBList1.KeyDown1
        ' Any failing step is skipped and the rest of the handler still runs.
        On Error Resume Next
        Dim drv As DataRowView, CurRow As Int32, code As Int32

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            CurRow = Grid1.CurrentCell.RowIndex

            Grid1(0, CurRow).Value = PBList1.LSTWords.Text

            drv = Me.PBList1.DRV
            ' The old code is kept so that a changed item can be detected below.
            code = Grid1.Rows(CurRow).Cells("code").Value
            If Not IsNothing(drv) Then
                Grid1.Rows(CurRow).Cells("code").Value = drv("code")
                Grid1.Rows(CurRow).Cells("iname").Value = drv("name")
                Grid1.Rows(CurRow).Cells("rate").Value = drv("rate")
                Grid1.Rows(CurRow).Cells("TAXORGST").Value = drv("TAXORGST")

                ' When taxorgst is 0, the tax rate is looked up for the back date or today;
                ' otherwise the item's tax value is used as it is.
                If drv("taxorgst") = 0 Then
                    'Now DataGrid is containing the values of Tax from the ItemMast.
                    Grid1.CurrentRow.Cells("tax").Value = GetKITVATRate(drv("tax"), IIf(CheckBox2.Checked, DateTimePicker1.Value, Now), m_Outlet)
                Else
                    Grid1.CurrentRow.Cells("tax").Value = drv("tax")
                End If

                ' Options reset only when a different item is picked, so ticks on a re-picked item
                ' survive.
                If code <> Grid1.Rows(CurRow).Cells("code").Value Then
                    Grid1.Rows(CurRow).Cells("str2").Value = drv("str2")
                    Grid1.Rows(CurRow).Cells("str1").Value = drv("str1")
                End If


            End If

            ' After a pick, focus moves to the quantity column.
            Grid1.CurrentCell = Grid1.Item(2, CurRow)

            Grid1.Focus()
        ElseIf e.KeyCode = Keys.Insert Then
            ' Insert jumps to the quantity cell before moving to the final controls.
            Grid1.CurrentCell = Grid1.Item(2, Grid1.CurrentRow.Index)
            Grid1.Focus()
            FocusControlsF()
        ElseIf e.KeyCode = Keys.Left Then
            ' Left goes to the previous row's quantity, and beeps on the first row.
            If Grid1.CurrentCell.RowIndex > 0 Then
                Grid1.CurrentCell = Grid1.Item(2, Grid1.CurrentCell.RowIndex - 1)
            Else
                Beep()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ComboPaymentMode.Focus()
        End If
    End Sub

    ' Handles CheckBox1.CheckedChanged
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Changing Then Exit Sub


        ' Slot 2 is saved, and the kotcatelog row is created if missing and then updated in the
        ' same batch, so the value is restored by Load.
        SetCatelog(Me, 2, IIf(CheckBox1.Checked, 1, 0), "NIL")

        Try
            ExecuteSQL("if not exists (select * from kotcatelog where computer='" & ThisComputerName & "' and outlet=" & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Me.Name & "') insert into kotcatelog (computer,outlet,mop,cform) values ('" & ThisComputerName & "'," & m_Outlet & "," & ComboPaymentMode.SelectedIndex & ",'" & Me.Name & "') update kotcatelog set codecontrol=" & IIf(CheckBox1.Checked, 1, 0) & " where computer='" & ThisComputerName & "' and outlet = " & m_Outlet & " and mop = " & ComboPaymentMode.SelectedIndex & " and cform='" & Me.Name & "'", 0, 999999999, "org")

            DiscountText.Visible = CheckBoxDiscount.Checked

            ' Display names change with this flag, so the grid is cleared and the list reloaded.
            InitGrid1()
            UpdateItems()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ' Handles CheckedListBox1.Click
    Private Sub CheckedListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.Click
        ' Only the first option, the free-text one, opens TextBox4 for typing.
        If CheckedListBox1.SelectedIndex = 0 Then


            TextBox4.Location = New Point(604, CheckedListBox1.Top)

            TextBox4.Visible = True
            TextBox4.Text = CheckedListBox1.SelectedItem
            TextBox4.Focus()
        Else
            TextBox4.Visible = False
        End If
    End Sub

    ' Handles CheckedListBox1.GotFocus
    Private Sub CheckedListBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.GotFocus
        CheckedListBox1.BackColor = Color.Cyan

    End Sub

    ' Handles CheckedListBox1.ItemCheck
    Private Sub CheckedListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck

        Try
            ' CurrentValue is the state before the click, so a checked item writes "N" and an
            ' unchecked one writes "Y" at e.Index. For "YN", ticking index 1 gives "YY"; errors
            ' such as an empty str2 are ignored.
            If e.CurrentValue = CheckState.Checked Then

                Grid1.CurrentRow.Cells("str2").Value = Grid1.CurrentRow.Cells("str2").Value.ToString.Substring(0, e.Index) & _
                "N" & Grid1.CurrentRow.Cells("str2").Value.ToString.Substring(e.Index + 1)
            Else

                Grid1.CurrentRow.Cells("str2").Value = Grid1.CurrentRow.Cells("str2").Value.ToString.Substring(0, e.Index) & _
                "Y" & Grid1.CurrentRow.Cells("str2").Value.ToString.Substring(e.Index + 1)
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
