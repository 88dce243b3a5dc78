' Item-selection logic for the kitchen order form. On load it fills the table, channel, waiter,
' room and door-customer lists, then restores the saved channel, name mode and service type.
' UpdateItems builds the item query from the chosen channel, rate type and name mode, and hands it
' to PBList1. Picking an item copies its row into Grid1. A change to channel, rate type or name
' mode saves the choice with SetCatelog where needed, then calls InitGrid1 and UpdateItems. The
' Changing flag blocks UpdateItems from running again inside itself, and SCROLLSTOP stops the
' door-customer search while code writes TXTSelection. Option Compare Text makes string tests such
' as Select Case Label4.Text case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Frm_Kitchen_KOT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the item list for the selected channel. It reads company and channel from
    ''' ComboBoxChannel, finds this computer's outlet settings for that channel, and sets the print
    ''' and service-charge flags. It then builds one query over KITMAST and kitprime and hands it to
    ''' PBList1. If no outlet row is found, it shows a message and loads nothing.
    ''' </summary>
    Public Sub UpdateItems()    'Update group combo
        ' Changing is raised by this method while it sets TBSC.Visible, so a call made during that
        ' step returns here.
        If Changing Then Exit Sub

        Dim QRYKITMAST As String
        Dim DRV As DataRowView

        ' The inner join keeps only items present in both tables: KITMAST supplies per-outlet
        ' rate, tax and status, and kitprime supplies name, preference and short code. This text
        ' is used below as a derived table.
        QRYKITMAST = "SELECT dbo.KITMAST.outlet, dbo.KITMAST.CODE, dbo.KITMAST.RATE, dbo.KITMAST.TAX, dbo.KITMAST.NOTAXCATEGORY, dbo.KITMAST.RATE1, dbo.KITMAST.RATE2, dbo.KITMAST.STATUS, dbo.KITMAST.ICODE, dbo.kitprime.name,dbo.kitprime.class, dbo.kitprime.grp, dbo.kitprime.rcode, dbo.kitprime.subclass, dbo.kitprime.NoRate, dbo.kitprime.shcode, dbo.kitprime.preference, dbo.kitprime.shcodeud, dbo.kitprime.hsn, dbo.kitprime.TAXOrGST FROM dbo.KITMAST INNER JOIN dbo.kitprime ON dbo.KITMAST.ICODE = dbo.kitprime.icode"
        Dim DRT As DataRow

        DRV = ComboBoxChannel.SelectedItem
        m_Company = DRV("company")
        m_Channel = DRV("channel")
        ' First outletcomputersetting row for this computer whose code is an outlet enabled in
        ' settingcatelog (controlno 1000, ccontrolvalue YES) for this form and channel. Nothing
        ' means no outlet is enabled.
        DRT = GetDR("select top 1 * from outletcomputersetting where computer='" & ThisComputerName & "' and code in (select controlvalue from settingcatelog  where controlno=1000 and computername='" & ThisComputerName & "' and formname='" & Me.Name & "' and ccontrolvalue='YES' and controlvalue2 = " & m_Channel & ")", 0, 1000000)

        Dim DR As DataRow
        ' DR is never assigned on this path, so the check below always shows the message and
        ' exits, leaving these defaults in effect.
        If IsNothing(DRT) Then
            G_PrintAtKitchen = 1
            G_ShowSC = False
            TBSC.Visible = False
        Else
            DR = GetDR("select top 1 * from outlet where code in (select controlvalue from settingcatelog  where controlno=1000 and computername='" & ThisComputerName & "' and formname='" & Me.Name & "' and ccontrolvalue='YES' and controlvalue2 = " & m_Channel & ")", 0, 1000000)
            ' Both flags are taken only when the outlet row exists: G_ShowSC from the outlet,
            ' G_PrintAtKitchen from the computer setting.
            If Not IsNothing(DR) Then G_ShowSC = DR("showsc") : G_PrintAtKitchen = DRT("directtokitchen")
        End If
        If IsNothing(DR) Then
            MsgBox("Please update settings")
            Exit Sub
        End If
        Changing = True
        TBSC.Visible = G_ShowSC
        Changing = False
        Dim CnString2 As String
        Dim LSQL As String, L_DA As SqlDataAdapter, LDS As DataSet
        Dim SCCOLUMN As String
        CnString2 = CnString
        Using Cn As New SqlConnection(CnString2)
            Cn.Open()
            SCCOLUMN = ""
            ' Label4's text is the only place the current rate type is held; it picks which
            ' KITMAST rate column is read as rate.
            Select Case Label4.Text
                Case "Rate Type 1"
                    SCCOLUMN = "rate" : m_RType = 1
                Case "Rate Type 2"
                    SCCOLUMN = "rate1" : m_RType = 2
                Case "Rate Type 3"
                    SCCOLUMN = "rate2" : m_RType = 3
            End Select
            Dim sNameSelect As String
            ' CheckBox1 (F5) picks the display name. With manualcode 0, name Paneer and shcode 12,
            ' this gives ".P12 Paneer."; otherwise it is the trimmed shcode, a space and the name.
            If CheckBox1.Checked Then
                If RSSETTING("manualcode") = 0 Then
                    sNameSelect = "'.' + substring(name,1,1) + ltrim(rtrim(str(shcode))) + ' ' + rtrim(ltrim(name)) + '.'  as name"
                Else
                    sNameSelect = "ltrim(rtrim(shcode)) + ' ' + name  as name"
                End If

            Else
                ' Without short codes, name Paneer at outlet 3 displays as ".Paneer. 3".
                sNameSelect = "'.' + ltrim(rtrim(name)) + '. ' + rtrim(ltrim(str(outlet))) as name "
            End If

            ' CBFRate picks items with norate 'Y' or all the rest; the two queries differ only in
            ' that filter. Only rows with a single-space status are listed. str1 always starts
            ' with the fixed note text, and gains '***' plus the preference when one is set.
            ' TextBox4_TextChanged later splits on that '***'.
            If CBFRate.Checked Then
                LSQL = "Select code," & SCCOLUMN & " as rate," & sNameSelect & ",tax,'Anything Specific***Pack for Take-Away'+" &
                    " case when isnull(preference,'') <> '' then '***' else '' end" & " + preference str1,(dbo.getpreference(preference)) str2,outlet,TAXORGST,NOTAX=ISNULL(NOTAXCATEGORY,0) " &
                    " from (" & QRYKITMAST & ") KITMAST_v where outlet in (select controlvalue from settingcatelog  where controlno=1000 and computername='" & ThisComputerName & "' and formname='" & Me.Name & "' and ccontrolvalue='YES' and controlvalue2 = " & m_Channel & ") and status = ' ' and norate = 'Y' order by name"
            Else
                LSQL = "Select code," & SCCOLUMN & " as rate," & sNameSelect & ",tax,'Anything Specific***Pack for Take-Away'+" &
                    " case when isnull(preference,'') <> '' then '***' else '' end" & " + preference str1,(dbo.getpreference(preference)) str2,outlet,TAXORGST,NOTAX=ISNULL(NOTAXCATEGORY,0) " &
                " from (" & QRYKITMAST & ") KITMAST_V where outlet in (select controlvalue from settingcatelog  where controlno=1000 and computername='" & ThisComputerName & "' and formname='" & Me.Name & "' and ccontrolvalue='YES' and controlvalue2 = " & m_Channel & ") and status = ' ' and norate <> 'Y' order by name"
            End If

            L_DA = New SqlDataAdapter(LSQL, Cn)
            LDS = New DataSet()
            L_DA.Fill(LDS, "Codes")

            ' PBList1 is given the same query text and its own connection string; it shows name
            ' and returns code.
            With PBList1
                .CNSTR = ModuleJALLELIN.CnString
                .SQL = LSQL
                .DPMember = "name"
                .VALMember = "code"
                .GetData()
            End With
            Cn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Does nothing until Started is set, so the assignment of DataSource and the index during Load
    ''' cannot trigger a reload. The index is saved under catalog key 2, which Load reads back.
    ''' </summary>
    Private Sub ComboBoxChannel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxChannel.SelectedIndexChanged
        If Not Started Then Exit Sub
        DRV = ComboBoxChannel.SelectedItem
        G_Channel = DRV("channel")
        G_CH_Co = DRV("company")

        SetCatelog(Me, 2, ComboBoxChannel.SelectedIndex, "NIL")
        InitGrid1()
        UpdateItems()
    End Sub

    ''' <summary>
    ''' Resets Grid1 to one empty row with the first cell current, then runs the grid's enter-cell
    ''' handler. DoEvents lets pending window messages run before focus moves. Any exception is
    ''' swallowed, leaving the grid as far as it got.
    ''' </summary>
    Public Sub InitGrid1()
        Try
            Grid1.Rows.Clear()
            Grid1.Rows.Add(1)
            Grid1.CurrentCell = Grid1(0, 0)
            StopSort(Grid1)
            Application.DoEvents()
            Grid1.Focus()
            Grid1_EnterCell(Grid1, AcceptButton)
            Cursor = Cursors.Default
        Catch EX As System.Exception
        End Try
    End Sub

    Private Sub Frm_Kitchen_KOT_ImeModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ImeModeChanged

    End Sub

    ''' <summary>
    ''' F3 cycles service type 0, 1, 2, 0; F4 cycles rate type; F5 flips the name mode, whose
    ''' CheckedChanged handler reloads the items.
    ''' </summary>
    Private Sub Frm_Kitchen_KOT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            If ComboServiceType.SelectedIndex < 2 Then ComboServiceType.SelectedIndex += 1 Else ComboServiceType.SelectedIndex = 0
        End If
        If e.KeyCode = Keys.F4 Then
            ChangeLabel4()
        End If
        If e.KeyCode = Keys.F5 Then
            CheckBox1.Checked = Not CheckBox1.Checked
        End If
    End Sub

    ''' <summary>
    ''' Cycles 1 to 2 to 3 to 1 and reloads. A label text matching none of the three stays as it is,
    ''' but the reload still runs.
    ''' </summary>
    Public Sub ChangeLabel4()
        Select Case Label4.Text
            Case "Rate Type 1"
                Label4.Text = "Rate Type 2" : m_RType = 2
            Case "Rate Type 2"
                Label4.Text = "Rate Type 3" : m_RType = 3
            Case "Rate Type 3"
                Label4.Text = "Rate Type 1" : m_RType = 1
        End Select
        InitGrid1()
        UpdateItems()
    End Sub

    ''' <summary>
    ''' Order matters here. The lists are bound first, and the channel index is restored before
    ''' UpdateItems reads ComboBoxChannel.SelectedItem. The name mode is restored after that: if it
    ''' differs, CheckBox1's handler clears the grid and reloads the items again.
    ''' </summary>
    Private Sub Frm_Kitchen_KOT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim G As Integer

        With TBTABLENO
            .CNSTR = CnString
            .SQL = "SELECT TNO FROM KOTTABLE ORDER BY CTRLNO"
            .DPMember = "TNO"
            .VALMember = "TNo"
            .GetData()
        End With


        KOTText.Visible = Not G_AUTOKOT

        ' DS is the form-level DataSet shared by these lists; each query loads its own named
        ' table.
        ExecuteSQLDs(DS, "select * from restco order by name", "restco", 10000000, 0, "org")
        ComboBoxChannel.DataSource = DS.Tables("restco")
        ComboBoxChannel.DisplayMember = "name"
        ComboBoxChannel.ValueMember = "channel"

        ExecuteSQLDs(DS, "select * from waiter where name<>'' order by name", "waiter", 10000000, 0, "org")
        WaiterText.DataSource = DS.Tables("waiter")
        WaiterText.DisplayMember = "Name"
        WaiterText.ValueMember = "code"

        UpdateRoomCombo()

        ExecuteSQLDs(DS, "select doorcust_id.*,name,add1,add2,area from doorcust_id join doorcust on doorcust_id.ctrlno=doorcust.ctrlno order by doorcust_id.id", "ddly", 10000000, 0, "org")
        LstWords.DataSource = DS.Tables("ddly")
        LstWords.DisplayMember = "id"
        LstWords.ValueMember = "ctrlno"


        ' GetCatelog keys used by this form: 1 is service type, 2 is channel index, 3 is name
        ' mode.
        G = GetCatelog(Me, 2, 0)
        SetIndex(ComboBoxChannel, G)
        CheckBoxAutoQty.CheckState = My.Settings.KOTAutoQty
        UpdateItems()
        InitGrid1()
        CheckBox1.Checked = (GetCatelog(Me, 3, 0) = 1)
        ListBox1.Location = My.Settings.kitchenkotlistbox1
        ' A stored index outside the combo's range throws; the empty Catch keeps the current
        ' selection.
        Try
            ComboServiceType.SelectedIndex = GetCatelog(Me, 1, 0)
        Catch EX As System.Exception
        End Try
        Grid1.Focus()
    End Sub

    ''' <summary>
    ''' Lists only occupied rooms (gno not 0), showing rnoa and returning gno. The guest name, rno
    ''' and gno columns are read by PbList2_TextChanged1.
    ''' </summary>
    Public Sub UpdateRoomCombo()
        Dim SQLRCOMBO As String

        SQLRCOMBO = "select guest.gstin,room.rnoa,room.rno,room.gno,guest.name," &
                           "guest.foodplan food,gfoodplan.description foodplan " &
                           "from room join guest on room.gno=guest.gno join" &
                           " gfoodplan on guest.foodplan=gfoodplan.plantype where room.gno <> 0 order by room.rno"
        With PbList2
            .CNSTR = CnString
            .SQL = SQLRCOMBO
            .DPMember = "rnoA"
            .VALMember = "gno"
            .GetData()
        End With

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        ChangeLabel4()
    End Sub

    ''' <summary>
    ''' Enter advances only when the quantity in column 2 is positive; on the last row it appends a
    ''' new row. Down jumps to CheckedListBox1 item 1, since item 0 mirrors this text box.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Val(Grid1.CurrentRow.Cells(2).Value) <= 0 Then Exit Sub
            If Grid1.CurrentRow.Index < Grid1.Rows.Count - 1 Then
                Grid1.CurrentCell = Grid1(0, Grid1.CurrentRow.Index + 1)
            Else
                Grid1.Rows.Add(1) : Grid1.CurrentCell = Grid1(0, Grid1.Rows.Count - 1)
            End If
            Grid1.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            CheckedListBox1.SelectedIndex = 1
            CheckedListBox1.Focus()
        ElseIf e.KeyCode = Keys.Left Then
            Grid1.CurrentCell = Grid1(3, Grid1.CurrentRow.Index) : Grid1.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Replaces only the part of the note before '***'. Cell "Anything Specific***Pack for
    ''' Take-Away" with typed "less salt" becomes "less salt***Pack for Take-Away"; a note without
    ''' '***' is replaced whole.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        CheckedListBox1.Items(0) = TextBox4.Text
        Dim str As String
        str = Convert.ToString(Grid1.CurrentRow.Cells(6).Value)
        If str.IndexOf("***") >= 0 Then str = TextBox4.Text & str.Substring(str.IndexOf("***")) Else str = TextBox4.Text
        Grid1.CurrentRow.Cells(6).Value = str
    End Sub

    Private Sub KOTText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles KOTText.KeyDown
        If e.KeyCode = Keys.Enter Then WaiterText.Focus()
        If e.KeyCode = Keys.Escape Then Grid1.Focus()
    End Sub

    Private Sub WaiterText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles WaiterText.KeyDown
        ' In this single-line If, the Else belongs to the inner test: Enter goes to TBSC when the
        ' service charge is shown, otherwise to ButtonUpdate.
        If e.KeyCode = Keys.Enter Then If G_ShowSC Then TBSC.Focus() Else ButtonUpdate.Focus()
        If e.KeyCode = Keys.Escape Then KOTText.Focus()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        DoFinal()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        G_RunningOrderCallerName = Me.Name
        Frm_SelectMultiOutlet.ShowDialog()

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Saved as 1 or 0 under key 3, which Load compares with 1.
        SetCatelog(Me, 3, IIf(CheckBox1.Checked, 1, 0), "NIL")
        InitGrid1()
        UpdateItems()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        ' Tag is 0 here and 1 in ButtonEdit_Click, which also passes the selected ctrlno through
        ' G_DDcustid.
        Frm_DDCustNew.Tag = 0
        Frm_DDCustNew.ShowDialog()

    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        Dim I As Integer
        If IsNothing(LstWords.SelectedValue) Then Exit Sub
        I = LstWords.SelectedValue
        G_DDcustid = I
        Frm_DDCustNew.Tag = 1
        Frm_DDCustNew.ShowDialog()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        DDRefresh()
    End Sub

    ''' <summary>
    ''' Reloads the door-customer list into a fresh local DataSet and rebinds it only if the query
    ''' succeeds. The previous selected index is put back afterwards.
    ''' </summary>
    Public Sub DDRefresh()
        Dim DS As New DataSet, G As Integer
        If ExecuteSQLDs(DS, "select doorcust_id.*,name,add1,add2,area from doorcust_id join doorcust on doorcust_id.ctrlno=doorcust.ctrlno order by doorcust_id.id", "ds", 10000000, 0, "org") Then
            G = LstWords.SelectedIndex
            LstWords.DataSource = DS.Tables("ds")
            LstWords.DisplayMember = "id"
            LstWords.ValueMember = "ctrlno"
            LstWords.SelectedIndex = G
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FocusControlsF()
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        ChangeLabel4()

    End Sub

    Private Sub TXTSelection_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTSelection.GotFocus
        LstWords.Visible = True
    End Sub

    ''' <summary>
    ''' Up and Down move the list selection and copy its text with SCROLLSTOP raised, so TextChanged
    ''' does not search again. e.Handled stops the text box from moving its caret.
    ''' </summary>
    Private Sub TXTSelection_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXTSelection.KeyDown
        If e.KeyCode = Keys.Up Then
            If LstWords.SelectedIndex > 0 Then
                LstWords.SelectedIndex = LstWords.SelectedIndex - 1
                SCROLLSTOP = True
                TXTSelection.Text = LstWords.Text.Trim
                TXTSelection.SelectionStart = TXTSelection.TextLength
                SCROLLSTOP = False
            End If
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down Then
            If LstWords.SelectedIndex < LstWords.Items.Count - 1 Then
                LstWords.SelectedIndex = LstWords.SelectedIndex + 1
                SCROLLSTOP = True
                TXTSelection.Text = LstWords.Text.Trim
                TXTSelection.SelectionStart = TXTSelection.TextLength
                SCROLLSTOP = False
            End If
            e.Handled = True
        End If

        If e.KeyCode = Keys.Enter Then
            Grid1.Focus()
            Grid1_EnterCell(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' On leaving, the text snaps to the selected entry and the list is hidden.
    ''' </summary>
    Private Sub TXTSelection_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTSelection.LostFocus
        SCROLLSTOP = True
        TXTSelection.Text = LstWords.Text.Trim
        LstWords.Visible = False

        SCROLLSTOP = False
    End Sub

    ''' <summary>
    ''' Incremental prefix search with FindString. If nothing matches, the last character is
    ''' removed, which fires this handler again until a match is found or the text is empty. For
    ''' example, "A1X" shrinks to "A1" when an entry starts with "A1".
    ''' </summary>
    Private Sub TXTSelection_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTSelection.TextChanged
        If SCROLLSTOP = True Then Exit Sub
        If LstWords.FindString(TXTSelection.Text) >= 0 Then
            LstWords.SelectedIndex = LstWords.FindString(TXTSelection.Text)
            LstWords.TopIndex = LstWords.SelectedIndex
        Else
            If TXTSelection.Text.Length = 0 Then Exit Sub
            TXTSelection.Text = TXTSelection.Text.Substring(0, TXTSelection.Text.Length - 1)
            TXTSelection.SelectionStart = TXTSelection.TextLength
        End If

    End Sub

    ''' <summary>
    ''' Shows the selected customer as "|| NAME || ,add1" on one label and "add2,AREA" on the other.
    ''' </summary>
    Private Sub LstWords_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstWords.SelectedIndexChanged
        Dim DRV As DataRowView = LstWords.SelectedItem
        LabelDDly1.Text = "|| " & DRV.Item("NAME").ToString.Trim & " || ," & DRV.Item("add1").ToString.Trim
        LabelDDly2.Text = DRV.Item("add2").ToString.Trim & "," & DRV.Item("AREA").ToString.Trim

    End Sub


    Private Sub PbList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs)

    End Sub

    Private Sub ButtonRefreshRooms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefreshRooms.Click
        UpdateRoomCombo()
    End Sub

    ''' <summary>
    ''' Forces the current cell to column 0 of the current row, or of row 0 if none. On Enter, focus
    ''' moves to the grid only if CheckStopService accepts the room number.
    ''' </summary>
    Private Sub PbList2_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbList2.KeyDown1
        Dim DRT As DataRow
        If Not IsNothing(Grid1.CurrentRow) Then Grid1.CurrentCell = Grid1(0, Grid1.CurrentRow.Index) Else If Grid1.Rows.Count > 0 Then Grid1.CurrentCell = Grid1(0, 0)
        If e.KeyCode = Keys.Enter Then
            If Not CheckStopService(PbList2.DRV("rno"), "0") Then Exit Sub
            Grid1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then ComboServiceType.Focus()

    End Sub

    ''' <summary>
    ''' On Error Resume Next skips any failing line, so with no row selected the labels keep their
    ''' earlier values.
    ''' </summary>
    Private Sub PbList2_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PbList2.TextChanged1
        On Error Resume Next
        Label3.Text = PbList2.DRV("name")
        Label9.Text = PbList2.DRV("rno")
        LabelCo.Text = GetClientCo(PbList2.DRV("gno"))
    End Sub

    ''' <summary>
    ''' Enter or Right goes to the rate column when CBFRate is set; otherwise it goes to quantity,
    ''' filling 1 into an empty quantity when auto-quantity is on. Left opens the note list for the
    ''' previous row. Escape returns to the header field for service type 0 (table), 1 (room) or any
    ''' other (door customer).
    ''' </summary>
    Private Sub PBList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBList1.KeyDown1
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            If CBFRate.Checked Then
                Grid1.CurrentCell = Grid1(1, Grid1.CurrentRow.Index)
            Else
                Grid1.CurrentCell = Grid1(2, Grid1.CurrentRow.Index)
                If Grid1(2, Grid1.CurrentRow.Index).Value Is Nothing Then
                    Grid1.NotifyCurrentCellDirty(True)
                    If CheckBoxAutoQty.Checked Then Grid1(2, Grid1.CurrentRow.Index).Value = 1
                End If
            End If
            Grid1.Focus()
        ElseIf e.KeyCode = Keys.Left Then
            If Grid1.CurrentRow.Index > 0 Then
                Grid1.CurrentCell = Grid1(3, Grid1.CurrentRow.Index - 1)
                CheckedListBox1.Visible = True
                CheckedListBox1.SelectedIndex = 0
                CheckedListBox1.Focus()
            End If
        ElseIf e.KeyCode = Keys.Insert Then
            FocusControlsF()
        ElseIf e.KeyCode = Keys.Escape Then
            If ComboServiceType.SelectedIndex = 0 Then
                TBTABLENO.Focus()
            ElseIf ComboServiceType.SelectedIndex = 1 Then
                PbList2.txtSelection.Focus()
            Else
                TXTSelection.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the chosen item into the current row. An item priced 85 shows "85.00" in column 1;
    ''' column 8 keeps the raw 85 and column 4 takes the code.
    ''' </summary>
    Private Sub PBList1_TextChanged11(ByRef sender As Object, ByRef e As System.EventArgs) Handles PBList1.TextChanged1
        Dim blnNewCode As Boolean
        DRV = PBList1.DRV : If IsNothing(DRV) Then Exit Sub
        Grid1.CurrentRow.Cells(0).Value = DRV("name")
        Grid1.CurrentRow.Cells(1).Value = Format(GiveNull(DRV("rate"), 0, 0), "#0.00")
        ' The old code is kept before column 4 is overwritten. The notes in columns 6 and 7 are
        ' then reset only when a different item is chosen, so picking the same item again keeps a
        ' typed note.
        OLDCode = Val(Grid1.CurrentRow.Cells(4).Value)

        Grid1.CurrentRow.Cells(4).Value = DRV("code")
        Grid1.CurrentRow.Cells("TAXORGST").Value = DRV("TAXORGST")
        Grid1.CurrentRow.Cells("NOTAX").Value = DRV("NOTAX")

        If DRV("name") = "soda" Then Grid1.CurrentRow.Cells(0).Value = DRV("name")
        ' For taxorgst 0, the tax field is passed to GetKITVATRate with the current time and the
        ' outlet; otherwise the tax value is used directly.
        If DRV("taxorgst") = 0 Then Grid1.CurrentRow.Cells(5).Value = GetKITVATRate(GiveNull(DRV("tax"), 0, 0), Now, DRV("OUTLET")) Else Grid1.CurrentRow.Cells(5).Value = GiveNull(DRV("tax"), 0, 0)
        If OLDCode <> DRV("code") Then
            Grid1.CurrentRow.Cells(6).Value = DRV("str1") : Grid1.CurrentRow.Cells(7).Value = DRV("str2")
        End If
        Grid1.CurrentRow.Cells(8).Value = GiveNull(DRV("rate"), 0, 0)
        blnNewCode = Grid1.CurrentRow.IsNewRow
    End Sub


End Class
