' Records a travel-desk chalan: the user picks an outlet, a guest source (room guest, registered
' guest, typed-in guest or itinerary entry), a ticket type and a payment tab, then types the
' amounts. MakeTotal recalculates the service tax, cess and guest due whenever an amount, the
' ticket type or CheckBox1 changes. Load fills the lookup lists into the shared DataSet DS, then
' GetOutlet and FillGL reload the lists that depend on the outlet. ButtonUpdate_Click sends one
' SQL batch that runs sptt2, reads back the new control number and opens the report viewer through
' G_Cry. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text
Public Class Frm_Chalan2

    ''' <summary>
    ''' Shared DataSet that every query fills under a named table (outlet, room, tkt, auto, gl, ta,
    ''' guest, result); the combos bind directly to these tables, so they show whatever those tables
    ''' hold.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Scratch row view reused by several handlers; each one assigns it just before reading it, so
    ''' no value is carried from one handler to the next.
    ''' </summary>
    Dim DRV As DataRowView
    Dim SQL As String

    Dim m_FY As Integer
    Dim m_Company As Integer
    ''' <summary>
    ''' Outlet key copied from ComboBoxOutlet in GetOutlet and used by the tax-setting lookup, the
    ''' FillGL queries and sptt2; ButtonUpdate_Click refuses to save while it is zero or less.
    ''' </summary>
    Dim TT_Outlet As Integer
    ''' <summary>
    ''' True only while Load binds the combos, so binding events reaching GetOutlet return before
    ''' the form is ready.
    ''' </summary>
    Dim Starting As Boolean
    Dim TempIndex As Integer
    ''' <summary>
    ''' Set in FillGL: true when the outlet's autono1 is 0, which is also a case where TBChalanNo is
    ''' disabled.
    ''' </summary>
    Dim AutoChlNo As Boolean
    ''' <summary>
    ''' Guards the one-time load of the registered-guest list when tab 1 of TabControl1 is first
    ''' chosen.
    ''' </summary>
    Dim First As Boolean
    ''' <summary>
    ''' Toggled by F3; while true, ButtonUpdate_Click skips its 10-day date check and PictureBox1 is
    ''' shown.
    ''' </summary>
    Dim AllowOlderDate As Boolean
    ''' <summary>
    ''' Declared with bounds 0 to 2; MakeTotal replaces it with the GetServiceTax result and reads
    ''' only elements 0 and 1.
    ''' </summary>
    Dim MST(2) As Object  ' service tax  0= servicetax, 1=CESS

    ''' <summary>
    ''' Double buffering is turned on both through the property and through the control styles, so
    ''' repaints draw off-screen first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DoubleBuffered = True
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Chalan2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form is maximized again each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' F6 cycles the payment tab 0 → 1 → 2 → 0; F3 flips the older-date permission and shows its
    ''' indicator.
    ''' </summary>
    Private Sub Frm_Chalan2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F6 Then
            If TabControl2.SelectedIndex = 0 Then
                TabControl2.SelectedIndex = 1
            ElseIf TabControl2.SelectedIndex = 1 Then
                TabControl2.SelectedIndex = 2

            ElseIf TabControl2.SelectedIndex = 2 Then
                TabControl2.SelectedIndex = 0
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            AllowOlderDate = Not AllowOlderDate
            PictureBox1.Visible = AllowOlderDate
        End If
    End Sub
    ''' <summary>
    ''' Recomputes tax and guest due from the text boxes. Val reads blank or non-numeric text as 0.
    ''' When the ticket amount is not positive, the tax box is left as it is and only the due is
    ''' rebuilt. Writing TBserviceTax raises its TextChanged, which calls this method again. The
    ''' second pass writes the same text, and WinForms raises TextChanged only when the text
    ''' actually changes, so the calls stop there. It also means a tax typed by hand is overwritten
    ''' while the ticket amount is positive.
    ''' </summary>
    Public Sub MakeTotal()
        'STTbler 0= servicetax 1=CESS
        DRV = ComboBoxTicketType.SelectedItem
        ' Cess is cleared first, so the old method never carries a cess figure.
        TBCESS.Text = "0.00"
        If Val(TBTktAmount.Text) > 0 Then
            If CheckBox1.Checked = False Then    'old method
                ' Old method: tax = base × tkttaxrate / 100. Example: ticket 1000, charges 100,
                ' purchase 800, rate 12 gives (1000+100−800)×12/100 = 36.00 on difference, or
                ' 1100×12/100 = 132.00 otherwise.
                Dim tkttax As Decimal = DRV.Item("tkttaxrate")
                ' Because of Option Compare Text, "y" matches as well.
                If DRV.Item("ondifference") = "Y" Then
                    TBserviceTax.Text = Format(((Val(TBTktAmount.Text) + Val(TBServiceChgs.Text) - Val(TBPurchaseAmt.Text)) * tkttax / 100), "#0.00")
                Else
                    TBserviceTax.Text = Format(((Val(TBTktAmount.Text) + Val(TBServiceChgs.Text)) * tkttax / 100), "#0.00")
                End If
            Else    'new method
                Dim dr As DataRow
                ' New method: looks up the tax setting for this outlet and the ticket type's
                ' stttype; when there is no row, both tax and cess are zero.
                dr = GetDR("select * from ta_servicetaxsetting where outlet=" & TT_Outlet & " and servicetype=" & DRV.Item("stttype"), 0, 1000000)
                If IsNothing(dr) Then
                    TBserviceTax.Text = "0.00"
                    TBCESS.Text = "0.00"
                Else
                    ' Method 0 taxes ticket plus charges; any other method subtracts the purchase
                    ' amount, so with 1000, 100 and 800 the base becomes 300. The rate table is
                    ' looked up with Now, not the chalan date in DTP1.
                    If dr("method") = 0 Then
                        MST = GetServiceTax("sttabler", Val(TBTktAmount.Text) + Val(TBServiceChgs.Text), Now, dr("sttableno"), 0, 0)
                    Else
                        MST = GetServiceTax("sttabler", Val(TBTktAmount.Text) + Val(TBServiceChgs.Text) - Val(TBPurchaseAmt.Text), Now, dr("sttableno"), 0, 0)
                    End If
                    TBserviceTax.Text = MST(0)
                    TBCESS.Text = MST(1)
                End If
            End If
        End If
        ' Due = ticket + tax + cess + charges − discount; with 1000, 132, 0, 100 and 50 this gives
        ' 1182.00.
        Dim TaxTotal As Decimal = Val(TBTktAmount.Text) + Val(TBserviceTax.Text) + Val(TBCESS.Text) + Val(TBServiceChgs.Text) - Val(TBDiscount.Text)
        TBGuestDue.Text = Format(TaxTotal, "#0.00")
    End Sub
    ''' <summary>
    ''' Binding ComboBoxRoom and ComboBoxTicketType raises their SelectedIndexChanged handlers here;
    ''' Starting only stops GetOutlet.
    ''' </summary>
    Private Sub Frm_Chalan2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Starting = True
        ExecuteSQLDs(DS, "select * from toutlet", "outlet", 10000000, 0, "org")
        With ComboBoxOutlet
            .DataSource = DS.Tables("outlet")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With

        ' Room_guest holds the table name; the room combo shows rnoA and yields gno as its value.
        ExecuteSQLDs(DS, "select * from " & Room_guest & " order by rno", "room", 10000000, 0, "org")
        With ComboBoxRoom
            .DataSource = DS.Tables("room")
            .DisplayMember = "rnoA"
            .ValueMember = "gno"
            If .Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With
        First = True
        If ExecuteSQLDs(DS, "select * from tktmaster order by tktname", "tkt", 10000000, 0, "org") = True Then
            With ComboBoxTicketType
                .DataSource = DS.Tables("tkt")
                .DisplayMember = "tktname"
                .ValueMember = "tktctrlno"
            End With
        End If

        ' Removing TabPage7 shifts down the index of any later page in TabControl1;
        ' ButtonUpdate_Click and the key handlers branch on these indexes.
        If P_TRAVELS = False Then ' Travelagenct option disabled
            TabControl1.TabPages.Remove(TabPage7)
        End If

        ' Starting is cleared before the saved index is restored, so a resulting
        ' SelectedIndexChanged can run GetOutlet. The explicit call below covers a restored index
        ' that equals the current one and raises no event.
        Starting = False
        TempIndex = GetCatelog(Me, 1, 0)
        Call SetIndex(ComboBoxOutlet, TempIndex)    ' to set property value
        GetOutlet()
        Me.ActiveControl = ComboBoxRoom
    End Sub

    ''' <summary>
    ''' Writes the chosen outlet index under the same form and slot 1 that Load reads with
    ''' GetCatelog, then reloads the outlet-dependent lists.
    ''' </summary>
    Sub GetOutlet()
        If Starting = True Then Exit Sub
        TT_Outlet = ComboBoxOutlet.SelectedValue
        SetCatelog(Me, 1, ComboBoxOutlet.SelectedIndex, "NIL")
        FillGL()
    End Sub

    ''' <summary>
    ''' Reloads the chosen outlet row into "auto", then the GL list and the travel-agent list for
    ''' that outlet. Any exception ends the refresh without a message.
    ''' </summary>
    Sub FillGL()
        Try
            If ExecuteSQLDs(DS, "select * from toutlet where outlet=" & TT_Outlet, "auto", 10000000, 0, "org") = True Then
                ' Only autono1 = 1 enables manual entry of the chalan number; only 0 sets
                ' AutoChlNo. A value such as 2 disables the box and leaves AutoChlNo false.
                TBChalanNo.Enabled = (DS.Tables("auto").Rows(0).Item("autono1") = 1)
                AutoChlNo = (DS.Tables("auto").Rows(0).Item("autono1") = 0)
                ' The financial year comes from the outlet's company and the DTP1 date at the
                ' moment of the outlet change; changing the date later does not reload this list.
                If ExecuteSQLDs(DS, "select * from glprimld where fy=" & GetFY(DS.Tables("auto").Rows(0).Item("company"), DTP1.Value, "") & " order by cgp_Desc", "gl", 10000000, 0, "org") = True Then
                    With ComboBoxGL
                        .DataSource = DS.Tables("gl")
                        .DisplayMember = "cgp_desc"
                        .ValueMember = "cgp_actno"
                    End With
                End If
                ExecuteSQLDs(DS, "select * from travelagent where outlet=" & TT_Outlet & " order by name", "ta", 10000000, 0, "org")
                With ComboBoxTA
                    .DataSource = DS.Tables("ta")
                    .DisplayMember = "name"
                    .ValueMember = "code"
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter jumps to the first field of the guest tab in use: room, registered guest or typed-in
    ''' name; other tab indexes leave focus where it is.
    ''' </summary>
    Private Sub ComboBoxOutlet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxOutlet.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TabControl1.SelectedIndex = 0 Then
                ComboBoxRoom.Focus()
            ElseIf TabControl1.SelectedIndex = 1 Then
                ComboBoxRG.Focus()
            ElseIf TabControl1.SelectedIndex = 2 Then
                Tb2Name.Focus()
            End If

        End If
    End Sub

    Private Sub ComboBoxRoom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRoom.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxTicketType.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            ComboBoxOutlet.Focus()
        End If
    End Sub

    Private Sub ComboBoxRG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRG.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxTicketType.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            ComboBoxOutlet.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Phone is the last typed-in guest field: Name → Add1 → Add2 → Add3 → City → Phone, then the
    ''' ticket type.
    ''' </summary>
    Private Sub Tb2Phone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tb2Phone.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxTicketType.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            Tb2City.Focus()
        End If
    End Sub
    Private Sub Tb2Name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tb2Name.KeyDown
        If e.KeyCode = Keys.Enter Then
            Tb2Add1.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            ComboBoxOutlet.Focus()
        End If
    End Sub
    Private Sub Tb2Add1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tb2Add1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TB2Add2.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            Tb2Name.Focus()
        End If
    End Sub

    Private Sub TB2Add2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TB2Add2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Tb2Add3.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            Tb2Add1.Focus()
        End If
    End Sub
    Private Sub Tb2Add3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tb2Add3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Tb2City.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            TB2Add2.Focus()
        End If
    End Sub
    Private Sub Tb2City_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tb2City.KeyDown
        If e.KeyCode = Keys.Enter Then
            Tb2Phone.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            Tb2Add3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the field of the current payment tab; Escape goes back to the last field of
    ''' the current guest tab.
    ''' </summary>
    Private Sub ComboBoxTicketType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxTicketType.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TabControl2.SelectedIndex = 0 Then
                TBTKTDetails.Focus()
            ElseIf TabControl2.SelectedIndex = 1 Then
                ComboBoxTA.Focus()

            ElseIf TabControl2.SelectedIndex = 2 Then
                ComboBoxGL.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            If TabControl1.SelectedIndex = 0 Then
                ComboBoxRoom.Focus()
            ElseIf TabControl1.SelectedIndex = 1 Then
                ComboBoxRG.Focus()
            ElseIf TabControl1.SelectedIndex = 2 Then
                Tb2Phone.Focus()
            End If
        End If

    End Sub
    Private Sub ComboBoxTA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxTA.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBTKTDetails.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            ComboBoxTicketType.Focus()
        End If
    End Sub
    Private Sub ComboBoxGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBTKTDetails.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            ComboBoxTicketType.Focus()
        End If
    End Sub
    ''' <summary>
    ''' On payment tab 0, Escape keeps focus on this box.
    ''' </summary>
    Private Sub TBTKTDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBTKTDetails.KeyDown
        If e.KeyCode = Keys.Enter Then
            DTP1.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            If TabControl2.SelectedIndex = 0 Then
                TBTKTDetails.Focus()
            ElseIf TabControl2.SelectedIndex = 1 Then
                ComboBoxTA.Focus()

            ElseIf TabControl2.SelectedIndex = 2 Then
                ComboBoxGL.Focus()
            End If
        End If
    End Sub
    Private Sub DTP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBTktAmount.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            TBTKTDetails.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The amount fields chain ticket → tax → charges → discount → purchase → Update, with Escape
    ''' walking back.
    ''' </summary>
    Private Sub TBTktAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBTktAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBserviceTax.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            DTP1.Focus()
        End If
    End Sub
    Private Sub TBserviceTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBserviceTax.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBServiceChgs.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            TBTktAmount.Focus()
        End If
    End Sub
    Private Sub TBServiceChgs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBServiceChgs.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBDiscount.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            TBserviceTax.Focus()
        End If
    End Sub

    Private Sub TBDiscount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBPurchaseAmt.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            TBServiceChgs.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Moves to the chalan number only when FillGL enabled manual numbering.
    ''' </summary>
    Private Sub TBGuestDue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBGuestDue.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TBChalanNo.Enabled = True Then
                TBChalanNo.Focus()
            Else
                TBPurchaseAmt.Focus()
            End If
        End If

        If e.KeyCode = Keys.Escape Then
            TBDiscount.Focus()
        End If
    End Sub


    Private Sub ButtonUpdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonUpdate.KeyDown
        If e.KeyCode = Keys.Escape Then
            If TBChalanNo.Enabled = True Then
                TBChalanNo.Focus()
            Else
                TBGuestDue.Focus()
            End If
        End If
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        GetOutlet()
    End Sub

    ''' <summary>
    ''' Validates the date, the outlet and the guest source, sends the chalan to sptt2 in one batch,
    ''' then shows the printed chalan and clears the amounts.
    ''' </summary>
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        If AllowOlderDate = False Then  ' pressing f3 allows to update older dates
            ' DateDiff counts whole days in either direction: a date 11 days back or ahead
            ' prompts, while 10 days passes.
            If Math.Abs(DateDiff("d", DTP1.Value, Now)) > 10 Then
                If MsgBox("The date of chalan is more than 10 days from now" & "Do you want to continue?", vbOKCancel + vbAbortRetryIgnore + vbCritical + vbDefaultButton2, "Caution") <> vbYes Then
                    Exit Sub
                End If
            End If
        End If
        If ComboBoxOutlet.SelectedIndex < 0 Then
            MsgBox("The Outlet is not selected")
            Exit Sub
        End If
        ' TT_Outlet can still be zero or negative even with an outlet row selected, so it is
        ' checked separately.
        If TT_Outlet <= 0 Then
            MsgBox("You have not selected any Travel Desk Outlet")
            Exit Sub
        End If

        Try
            Dim TKT_ADD1 As String = "", TKT_ADD2 As String = "", TKT_ADD3 As String = "", TKT_City As String = "", TKT_Country As String = "", TKT_Remarks As String = ""
            Dim str1, str2, str3, str4 As String
            Dim PHONE As String = ""
            Dim GuestNo As Integer = 0
            Dim ChlNo As Integer = Val(TBChalanNo.Text)
            Dim TA, GL, TT, Pay As Integer
            Dim ItineraryEntry As Integer = 0

            ' The guest source follows TabControl1. Tab 0 also sends the room guest's gno; tab 1
            ' leaves GuestNo at 0; tab 3 sends only a non-zero itinerary number with blank address
            ' fields. The fields shift by one: TKT_ADD1 holds the name, TKT_ADD2 add1, and so on,
            ' up to TKT_Country, which holds city.
            Select Case TabControl1.SelectedIndex
                Case 0
                    DRV = ComboBoxRoom.SelectedItem
                    GuestNo = DRV.Item("gno")
                    TKT_ADD1 = DRV.Item("name")
                    TKT_ADD2 = DRV.Item("add1")
                    TKT_ADD3 = DRV.Item("add2")
                    TKT_City = DRV.Item("add3")
                    TKT_Country = DRV.Item("city")
                    PHONE = DRV.Item("phone")
                Case 1
                    DRV = ComboBoxRG.SelectedItem
                    TKT_ADD1 = DRV.Item("name")
                    TKT_ADD2 = DRV.Item("add1")
                    TKT_ADD3 = DRV.Item("add2")
                    TKT_City = DRV.Item("add3")
                    TKT_Country = DRV.Item("city")
                    PHONE = DRV.Item("phone")
                Case 2
                    TKT_ADD1 = Tb2Name.Text
                    TKT_ADD2 = Tb2Add1.Text
                    TKT_ADD3 = TB2Add2.Text
                    TKT_City = Tb2Add3.Text
                    TKT_Country = Tb2City.Text
                    PHONE = Tb2Phone.Text
                Case 3
                    ItineraryEntry = Val(TBINo.Text)
                    If ItineraryEntry = 0 Then
                        MsgBox("Please select an Itinerary Entry")
                        Exit Sub
                    End If
            End Select
            ' Each field is trimmed and cut to 30 characters before MkSQLStr and before it goes
            ' inside quotes; the phone is not shortened.
            TKT_ADD1 = MkSQLStr(Mid(Trim(TKT_ADD1), 1, 30))
            TKT_ADD2 = MkSQLStr(Mid(Trim(TKT_ADD2), 1, 30))
            TKT_ADD3 = MkSQLStr(Mid(Trim(TKT_ADD3), 1, 30))
            TKT_City = MkSQLStr(Mid(Trim(TKT_City), 1, 30))
            TKT_Country = MkSQLStr(Mid(Trim(TKT_Country), 1, 30))
            PHONE = MkSQLStr(Trim(PHONE))

            GL = 0 : TA = 0 : TT = 0 : Pay = 0
            ' Pay is the payment tab index: 1 sends the travel-agent code with TktType 1, 2 sends
            ' the GL account, and 0 leaves both at zero.
            Pay = TabControl2.SelectedIndex
            Dim TktType As Integer = 0
            ' In a single-line If, both statements after Then are conditional.
            If Pay = 1 Then TA = ComboBoxTA.SelectedValue : TktType = 1
            If Pay = 2 Then GL = ComboBoxGL.SelectedValue
            TT = ComboBoxTicketType.SelectedValue


            ' The batch captures sptt2's return value in @ctrlno and selects it as column ctrlno,
            ' so it comes back in the "result" table. The arguments are positional and must keep
            ' sptt2's order: outlet, date, five guest fields, an empty string, details, Pay, TA,
            ' GL, ticket, purchase, tax, discount, charges, ticket type, chalan number, guest
            ' number, TktType, guest tab, itinerary, cess, phone.
            SQL = "declare @ctrlno numeric exec @ctrlno = sptt2 " & TT_Outlet & ",'" & Format(DTP1.Value, "dd/MMM/yyyy HH:mm tt") & "','" & Trim(TKT_ADD1) & "','" & Trim(TKT_ADD2) & "','" & Trim(TKT_ADD3) & "','" & Trim(TKT_City) & "','" & Trim(TKT_Country) & "','','"
            ' Str puts a leading space before non-negative numbers, which SQL ignores.
            str1 = MkSQLStr(Trim(TBTKTDetails.Text)) & "'," & Str(Pay) & "," & Str(TA) & "," & Str(GL) & ","
            str2 = Val(TBTktAmount.Text) & "," & Val(TBPurchaseAmt.Text) & "," & Val(TBserviceTax.Text) & "," & Val(TBDiscount.Text) & ","
            str3 = Val(TBServiceChgs.Text) & "," & Str(TT) & ","
            str4 = Str(ChlNo) & "," & Str(GuestNo) & "," & Str(TktType) & "," & TabControl1.SelectedIndex & "," & ItineraryEntry & "," & Val(TBCESS.Text) & ",'" & PHONE & "' select 'ctrlno'=@ctrlno "
            Dim dr As DataRow
            If ExecuteSQLDs(DS, SQL & str1 & str2 & str3 & str4, "result", 10000000, 0, "org") = True Then
                ' The returned control number selects the saved chalan row and is also stored in
                ' the global TT_ChalanNo that the report query uses.
                dr = DS.Tables("result").Rows(0)
                MsgBox("updated succesfully")
                Dim drChl As DataRow
                drChl = GetDR("select * from chalan where chctrlno=" & dr.Item("ctrlno"), 0, 1000000)
                TT_ChalanNo = dr.Item("Ctrlno")

                ' Crystr and CryStr1 are each assigned twice; the later pair is the one in effect
                ' when the viewer opens.
                With G_Cry
                    .CryNo = 51
                    .Crystr = "select *,driverno='',companylogo.logodata  from tt_Chalan_ol join companylogo on companylogo.company=tt_chalan_ol.company where chctrlno=" & dr("ctrlno")

                    ' The rate query uses service type 0 when stype is 1, otherwise tttype. It
                    ' picks the sttabler row whose sdt–edt range covers the chalan date passed
                    ' through GiveNull; day counts from 1/1/2000 keep time of day out of the
                    ' comparison.
                    .CryStr1 = "select rate from sttabler where sttableno=(select sttableno from ta_servicetaxsetting where outlet=" & drChl("outlet") & _
                        " and servicetype=" & IIf(drChl("stype") = 1, 0, drChl("tttype")) & _
                        ") and datediff(d,'1/1/2000','" & Format(GiveNull(drChl("finaldate"), drChl("chldate"), 0), "dd MMM yyyy") & _
                        "') between datediff(d,'1/1/2000',sdt) and datediff(d,'1/1/2000',edt)"

                    .Crystr = "select *,billprefix=(select billprefix from company where company=tt_chalan_ol.company),driverno=(select driverno from chalan where chctrlno=" & TT_ChalanNo & "), companylogo.logodata  from tt_Chalan_ol join companylogo on companylogo.company=tt_chalan_ol.company where chctrlno=" & TT_ChalanNo

                    .CryStr1 = "select rate from sttabler where sttableno=(select sttableno from ta_servicetaxsetting where outlet=" & drChl("outlet") & _
                        " and servicetype=" & IIf(drChl("stype") = 1, 0, drChl("tttype")) & _
                        ") and datediff(d,'1/1/2000','" & Format(GiveNull(drChl("finaldate"), drChl("chldate"), 0), "dd MMM yyyy") & _
                        "') between datediff(d,'1/1/2000',sdt) and datediff(d,'1/1/2000',edt)"
                End With
                Frm_Cry_ReportViewer.ShowDialog()
                ' Each cleared box raises MakeTotal, which also resets cess to 0.00; the guest,
                ' ticket type and chalan number stay, ready for the next ticket.
                TBTktAmount.Text = "" : TBServiceChgs.Text = "" : TBserviceTax.Text = "" : TBDiscount.Text = "" : TBPurchaseAmt.Text = "" : TBGuestDue.Text = "" 'clear the amounts to enter the new ticket
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ComboBoxRoom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRoom.SelectedIndexChanged
        DRV = ComboBoxRoom.SelectedItem
        LabelGuestName.Text = DRV.Item("name")
    End Sub


    ''' <summary>
    ''' ToString shows a database null as an empty box.
    ''' </summary>
    Private Sub ComboBoxRG_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRG.SelectedIndexChanged
        DRV = ComboBoxRG.SelectedItem
        TB1Add1.Text = DRV.Item("add1").ToString()
        TB1Add2.Text = DRV.Item("add2").ToString()
        TB1Add3.Text = DRV.Item("add3").ToString()
        TB1City.Text = DRV.Item("city").ToString()
        TB1Phone.Text = DRV.Item("phone").ToString()
    End Sub

    ''' <summary>
    ''' This handler and the other TextChanged handlers that call MakeTotal below keep the tax and
    ''' due in step with every keystroke.
    ''' </summary>
    Private Sub TBTktAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBTktAmount.TextChanged
        MakeTotal()
    End Sub

    Private Sub TBserviceTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBserviceTax.TextChanged
        MakeTotal()
    End Sub

    Private Sub TBServiceChgs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBServiceChgs.TextChanged
        MakeTotal()
    End Sub

    Private Sub TBDiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDiscount.TextChanged
        MakeTotal()
    End Sub
    Private Sub TBGuestDue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBGuestDue.TextChanged
    End Sub
    Private Sub TBPurchaseAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPurchaseAmt.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonUpdate.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            TBGuestDue.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The guest list is loaded only on the first visit to tab 1; later visits reuse the bound
    ''' table.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 1 And First = True Then
            Me.Cursor = Cursors.WaitCursor
            ExecuteSQLDs(DS, "select * from guestad order by name", "guest", 10000000, 0, "org")
            With ComboBoxRG
                .DataSource = DS.Tables("guest")
                .DisplayMember = "name"
                .ValueMember = "cno"
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With
            First = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Label37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label37.Click

    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub

    ''' <summary>
    ''' The label shows the rate the old method uses, even while CheckBox1 selects the new one.
    ''' </summary>
    Private Sub ComboBoxTicketType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTicketType.SelectedIndexChanged
        DRV = ComboBoxTicketType.SelectedItem
        Label20.Text = "service Tax : " & Format(DRV.Item("tkttaxrate"), "#0.00")
        MakeTotal()
    End Sub

    Private Sub TBPurchaseAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPurchaseAmt.TextChanged
        MakeTotal()
    End Sub

    ''' <summary>
    ''' CheckBox1 switches MakeTotal between the ticket-type rate and the outlet tax setting.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        MakeTotal()
    End Sub

    Private Sub ButtonUpdate_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The globals are set before ShowDialog, so they are already in place when the search form
    ''' opens.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        G_TACallingForm = Me.Name
        G_TATypeId = 6
        Frm_SearchItinerary.ShowDialog()
    End Sub
End Class
