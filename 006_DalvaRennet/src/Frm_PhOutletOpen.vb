' Sets up phone-charge outlets in the phoutlet table for a chosen company, opens new sales
' channels with their own ledger accounts, and edits existing outlets. On Load, company, ledger
' and outlet lists are filled into the shared DataSet DS, and the company combos' change handlers
' reload the per-company ledger and tax-table lists. The three default outlets, LOCAL CALLS,
' STD/ISD CALLS and Other Charges, are created one at a time, and SetButtons enables the next one
' after each insert. New channels run a single batch that opens three ledger accounts through
' spglno before inserting the phoutlet row, or add a toutlet row when TravelDesk is set. Option
' Compare Text makes VB string comparisons such as DRV("selfdeal") <> "Y" case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math
Imports System.data

Public Class Frm_PhOutletOpen
    ''' <summary>
    ''' Shared text buffer for the statement being built. Each handler overwrites it and executes it
    ''' straight away, so no value carries over between handlers.
    ''' </summary>
    Dim SQL As String
    ''' <summary>
    ''' Holds every lookup list under its own table name ("co1", "co2", "co1gl", "ph", "st", "sales"
    ''' and so on). The combos bind to these tables, so reloading a name changes what its bound
    ''' combo shows.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Scratch row view reassigned by almost every handler. It is read only right after it is set,
    ''' because the next handler replaces it.
    ''' </summary>
    Dim DRV As DataRowView
    ''' <summary>
    ''' present ends True only when Load has found all three default outlets. It keeps the form away
    ''' from the defaults tab.
    ''' </summary>
    Dim present As Boolean, Present1 As Boolean, Present2 As Boolean, Present3 As Boolean
    ''' <summary>
    ''' Company of the current selection, set by the CO1, CO2 and PH handlers. It filters the
    ''' sttablername queries.
    ''' </summary>
    Dim m_Company As Integer
    ' Set by the travel desk's menus: a new channel is then a travel desk (toutlet).
    Public TravelDesk As Boolean

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Close()
    End Sub

    Private Sub Frm_PhOutletOpen_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_PhOutletOpen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Order matters: the company lists are bound first, then the default-outlet checks run, then
    ''' the ledger lists, then the outlet list, then the tab choice, and last SetButtons.
    ''' </summary>
    Private Sub Frm_PhOutletOpen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using cn As New SqlConnection(CnString)
            cn.Open()
            ' The same adapter fills identical rows into "co1" and then "co2". Each combo gets its
            ' own table, so picking a company on one tab does not move the other tab's selection,
            ' which would happen if both shared one bound table.
            Dim da As New SqlDataAdapter("select * from company order by company", cn)
            da.Fill(DS, "co1")
            With ComboBoxCO1
                .DataSource = DS.Tables("co1")
                .DisplayMember = "name"
                .ValueMember = "company"
                If .Items.Count > 0 Then .SelectedIndex = 0
            End With

            da.Fill(DS, "co2")
            With ComboBoxCO2
                .DataSource = DS.Tables("co2")
                .DisplayMember = "name"
                .ValueMember = "company"
                If .Items.Count > 0 Then .SelectedIndex = 0
            End With

            ' The three existence checks are chained, and each later check runs only while the
            ' earlier one was found. For example, if LOCAL CALLS exists but STD/ISD CALLS does
            ' not, present becomes False and the Other Charges query is skipped.
            SQL = "if exists(select * from phoutlet where name='LOCAL CALLS') select cnt=1 else select cnt=0"
            Dim cmd As New SqlCommand(SQL, cn)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then present = (dr("cnt") = 1)
            dr.Close()
            If present Then
                cmd.CommandText = "if exists(select * from phoutlet where name='STD/ISD CALLS') select cnt=1 else select cnt=0"
                dr = cmd.ExecuteReader
                If dr.Read Then present = (dr("cnt") = 1)
            End If
            ' Closing again when the reader was not reopened is harmless and keeps the reader
            ' closed before cmd is reused.
            dr.Close()
            If present Then
                cmd.CommandText = "if exists(select * from phoutlet where name='Other Charges') select cnt=1 else select cnt=0"
                dr = cmd.ExecuteReader
                If dr.Read Then present = (dr("cnt") = 1)
            End If
            dr.Close()

            ' The command is reused as the adapter's select, loading company 1's ledger for its
            ' current financial year. The rows are filled twice so that two combos get independent
            ' tables.
            cmd.CommandText = "select * from glprimld where fy=" & GetFY(1, Now, "") & " order by cgp_desc"
            da.SelectCommand = cmd
            da.Fill(DS, "co1gl")
            With ComboBoxGLfornoselfdeal
                .DataSource = DS.Tables("co1gl")
                .DisplayMember = "cgp_desc"
                .ValueMember = "cgp_actno"
            End With
            da.Fill(DS, "co1gl2")
            With ComboBoxGLCO1
                .DataSource = DS.Tables("co1gl2")
                .DisplayMember = "cgp_desc"
                .ValueMember = "cgp_actno"
            End With

            UpdateComboboxPH()

            ' The travel desk and a complete set of defaults both go straight to the channel tab.
            ' Otherwise the form opens on the defaults tab.
            If present Or TravelDesk Then
                TabControl1.SelectedIndex = 1
            Else
                TabControl1.SelectedIndex = 0
            End If

        End Using


        ' Company 1 hides the self-deal group. The button handlers also force SelfDeal "Y" for
        ' company 1.
        DRV = ComboBoxCO1.SelectedItem
        GroupBox1.Visible = DRV("company") <> 1
        SetButtons()
    End Sub
    ''' <summary>
    ''' Reloads the outlet list after inserts or edits and then restores the earlier position
    ''' through SetIndex. On first load no item is selected yet, so Pos is -1.
    ''' </summary>
    Sub UpdateComboboxPH()
        Dim Pos = ComboBoxPH.SelectedIndex
        ExecuteSQLDs(DS, "select * from phoutlet order by name", "ph", 10000000, 0, "org")
        With ComboBoxPH
            .DataSource = DS.Tables("ph")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        Call SetIndex(ComboBoxPH, Pos)
    End Sub


    ''' <summary>
    ''' Enables the default-outlet buttons in sequence. Local is enabled while LOCAL CALLS is
    ''' missing, STD is tested only once Local exists, and Other only once both exist. A button that
    ''' is not tested keeps its previous Enabled state. For example, with no defaults yet only
    ''' ButtonLocal is set, to True, and STD and Other keep their designer state.
    ''' </summary>
    Sub SetButtons()
        Using Cn As New SqlConnection(CnString)
            Cn.Open()
            Dim Mycmd As New SqlCommand
            Dim dr As SqlDataReader


            Mycmd.CommandText = "select * from phoutlet where name='Local Calls'"
            Mycmd.Connection = Cn
            dr = Mycmd.ExecuteReader
            ButtonLocal.Enabled = Not dr.Read
            dr.Close()

            If Not ButtonLocal.Enabled Then
                Mycmd.CommandText = "select * from phoutlet where name='STD/ISD CALLS'"
                dr = Mycmd.ExecuteReader
                ButtonSTD.Enabled = Not dr.Read
                dr.Close()
            End If
            If Not ButtonLocal.Enabled And Not ButtonSTD.Enabled Then
                Mycmd.CommandText = "select * from phoutlet where name='Other Charges'"
                dr = Mycmd.ExecuteReader
                ButtonOther.Enabled = Not dr.Read
                dr.Close()
            End If
        End Using
    End Sub

    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        TabHeader(sender, e, TabControl1)
    End Sub

    ''' <summary>
    ''' Once all defaults exist, any attempt to show the defaults tab is pushed back to tab 1.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 And present Then TabControl1.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Creates the LOCAL CALLS outlet for the company in ComboBoxCO1, using the tax name, rate and
    ''' tax table entered on this tab. A blank tax name stops it before anything is written.
    ''' </summary>
    Private Sub ButtonLocal_Click(sender As Object, e As EventArgs) Handles ButtonLocal.Click
        If TBSTName.Text = "" Then
            MsgBox("You should provide a name for the tax")
            Exit Sub
        End If

        ' This conversion sits outside the Try. An empty tax-table combo gives Nothing, which VB
        ' converts to 0.
        Dim stable As Integer = ComboBoxSTTAbleOpen.SelectedValue
        Try
            DRV = ComboBoxCO1.SelectedItem
            ' SelfDeal is "Y" for company 1. For other companies it is "N" when the box is
            ' checked, so a checked box means the outlet is not self-dealing.
            Dim SelfDeal As String = IIf(DRV("company") = 1, "Y", IIf(CBSelfDeal.Checked, "N", "Y"))
            Dim CBLT As String = IIf(CBLux.Checked, "Y", "N")
            ' This flag is inverted: a checked CBFree stores "N" and an unchecked one stores "Y".
            ' The edit tab reads and writes it the same way.
            Dim CBFreeF1 As String = IIf(CBFree.Checked, "N", "Y")
            ' These defaults, 24 and 0, go into HNO_MYBOOK and HNO_HTLBOOK unless the outlet is
            ' not self-dealing. In that case both are replaced by the two ledger accounts chosen
            ' in the self-deal group.
            Dim GLActno As Integer = 24
            Dim DCActnum As Integer = 0
            Dim sstr As String = "'" & Str(DRV("Company")) & "','" & Str(GetFY(DRV("company"), Now, ""))
            Dim mstr As String = "','" & TBSTName.Text & " A/C-Local Calls" & "','N','N',' 23',' 3' ,'','','','',''"

            If SelfDeal = "N" Then
                DRV = ComboBoxGL.SelectedItem
                GLActno = DRV("cgp_actno")
                DRV = ComboBoxGLfornoselfdeal.SelectedItem
                DCActnum = DRV("cgp_actno")
            End If
            SQL = "INSERT INTO PHOUTLET (COMPANY,NAME,GL_ACTNUM,DC_ACTNUM,SELFDEAL,HNO_MYBOOK,HNO_HTLBOOK,LUX,freefoodvouching,shname,grno,grno_trf,co1grno,st_actnum,strate,stname,sttableno,BillPrefix,SAC) VALUES "
            ' Fixed values fill the name, the sales and discount account numbers, the short name,
            ' st_actnum, the bill prefix and SAC. Val reads the leading number of the rate text,
            ' so "12.5%" gives 12.5 and "abc" gives 0. The tax name has its quotes doubled.
            SQL = SQL & "(" & ComboBoxCO1.SelectedValue & ",'LOCAL CALLS', 20, 30,'" & SelfDeal & "'," & GLActno & "," & DCActnum & ",'" & CBLT & "','" & CBFreeF1 & "','LOCALCALLS',0,0,0,113," & Val(TBSTRate.Text) & ",'" & TBSTName.Text.Replace("'", "''") & "'," & stable & ",'LOC',998412)"

            ExecuteSQL(SQL, 0, 999999999, "org")
            ' Rerunning SetButtons now disables Local and tests whether STD/ISD CALLS exists,
            ' which enables the next step.
            SetButtons()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' When the defaults-tab company changes, the self-deal ledger list is reloaded for that
    ''' company's current year. Company 1 skips this, so ComboBoxGL keeps whatever it last showed.
    ''' The tax-table list for the company is also reloaded.
    ''' </summary>
    Private Sub ComboBoxCO1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCO1.SelectedIndexChanged
        DRV = ComboBoxCO1.SelectedItem
        GroupBox1.Visible = (DRV("company") <> 1)
        m_Company = DRV("company")
        If DRV("company") <> 1 Then
            ExecuteSQLDs(DS, "select * from glprimld where fy=" & GetFY(ComboBoxCO1.SelectedValue, Now, ""), "co11", 10000000, 0, "org")
            With ComboBoxGL
                .DataSource = DS.Tables("co11")
                .DisplayMember = "cgp_desc"
                .ValueMember = "cgp_actno"
            End With
        End If
        ' Each entry shows as "<table number>-<service name>", so table 4 with service "Telephone"
        ' displays "4-Telephone". The value is the table number.
        ExecuteSQLDs(DS, "select ltrim(str(sttableno)) + '-' + servicename servicename,sttableno from sttablername where company=" & m_Company & " order by servicename", "st", 10000000, 0, "org")
        With ComboBoxSTTAbleOpen
            .DataSource = DS.Tables("st")
            .DisplayMember = "servicename"
            .ValueMember = "sttableno"
        End With
        ' The tax-table combo is placed by calling SetIndex with 2 after each company change.
        SetIndex(ComboBoxSTTAbleOpen, 2)
    End Sub
    ''' <summary>
    ''' The group holding the two ledger choices shows only when the outlet is marked as not
    ''' self-dealing.
    ''' </summary>
    Private Sub CBSelfDeal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBSelfDeal.CheckedChanged
        GroupBox2.Visible = CBSelfDeal.Checked
    End Sub

    ''' <summary>
    ''' Same steps as ButtonLocal but for STD/ISD CALLS, with its own fixed account numbers, short
    ''' name and bill prefix "STD". SetButtons enables this button only after LOCAL CALLS exists.
    ''' </summary>
    Private Sub ButtonSTD_Click(sender As Object, e As EventArgs) Handles ButtonSTD.Click
        If TBSTName.Text = "" Then
            MsgBox("You should provide a name for the tax")
            Exit Sub
        End If
        Dim stable As Integer = ComboBoxSTTAbleOpen.SelectedValue
        Try
            DRV = ComboBoxCO1.SelectedItem
            Dim SelfDeal As String = IIf(DRV("company") = 1, "Y", IIf(CBSelfDeal.Checked, "N", "Y"))
            Dim CBLT As String = IIf(CBLux.Checked, "Y", "N")
            Dim CBFreeF1 As String = IIf(CBFree.Checked, "N", "Y")
            Dim GLActno As Integer = 24
            Dim DCActnum As Integer = 0
            Dim sstr As String = "'" & Str(DRV("Company")) & "','" & Str(GetFY(DRV("company"), Now, ""))
            Dim mstr As String = "','" & TBSTName.Text & " A/C-STD/ISD Calls" & "','N','N',' 23',' 3' ,'','','','',''"

            If SelfDeal = "N" Then
                DRV = ComboBoxGL.SelectedItem
                GLActno = DRV("cgp_actno")
                DRV = ComboBoxGLfornoselfdeal.SelectedItem
                DCActnum = DRV("cgp_actno")
            End If
            SQL = "INSERT INTO PHOUTLET (COMPANY,NAME,GL_ACTNUM,DC_ACTNUM,SELFDEAL,HNO_MYBOOK,HNO_HTLBOOK,LUX,freefoodvouching,shname,grno,grno_trf,co1grno,st_actnum,strate,stname,sttAbleno,billprefix,SAC) VALUES "
            SQL = SQL & "(" & ComboBoxCO1.SelectedValue & ",'STD/ISD CALLS', 21, 48,'" & SelfDeal & "'," & GLActno & "," & DCActnum & ",'" & CBLT & "','" & CBFreeF1 & "','STD/ISD',0,0,0,113," & Val(TBSTRate.Text) & ",'" & TBSTName.Text.Replace("'", "''") & "'," & stable & ",'STD',998412)"

            ExecuteSQL(SQL, 0, 999999999, "org")
            SetButtons()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for Other Charges, which uses different fixed numbers: st_actnum 114, bill prefix
    ''' "OCG" and its own SAC.
    ''' </summary>
    Private Sub ButtonOther_Click(sender As Object, e As EventArgs) Handles ButtonOther.Click
        If TBSTName.Text = "" Then
            MsgBox("You should provide a name for the tax")
            Exit Sub
        End If

        Dim stable As Integer = ComboBoxSTTAbleOpen.SelectedValue
        Try
            DRV = ComboBoxCO1.SelectedItem
            Dim SelfDeal As String = IIf(DRV("company") = 1, "Y", IIf(CBSelfDeal.Checked, "N", "Y"))
            Dim CBLT As String = IIf(CBLux.Checked, "Y", "N")
            Dim CBFreeF1 As String = IIf(CBFree.Checked, "N", "Y")
            Dim GLActno As Integer = 24
            Dim DCActnum As Integer = 0
            Dim sstr As String = "'" & Str(DRV("Company")) & "','" & Str(GetFY(DRV("company"), Now, ""))
            Dim mstr As String = "','" & TBSTName.Text & " A/C-Other Charges" & "','N','N',' 23',' 3' ,'','','','',''"

            If SelfDeal = "N" Then
                DRV = ComboBoxGL.SelectedItem
                GLActno = DRV("cgp_actno")
                DRV = ComboBoxGLfornoselfdeal.SelectedItem
                DCActnum = DRV("cgp_actno")
            End If

            SQL = "INSERT INTO PHOUTLET (COMPANY,NAME,GL_ACTNUM,DC_ACTNUM,SELFDEAL,HNO_MYBOOK,HNO_HTLBOOK,LUX,freefoodvouching,shname,grno,grno_trf,co1grno,st_actnum,strate,stname,sttableno,billprefix,SAC) VALUES "
            SQL = SQL & "(" & ComboBoxCO1.SelectedValue & ",'Other Charges', 18, 27,'" & SelfDeal & "'," & GLActno & "," & DCActnum & ",'" & CBLT & "','" & CBFreeF1 & "','OtherChgs',0,0,0,114," & Val(TBSTRate.Text) & ",'" & TBSTName.Text.Replace("'", "''") & "'," & stable & ",'OCG',999799)"
            ExecuteSQL(SQL, 0, 999999999, "org")
            SetButtons()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Enter moves through the channel form in this order: company, name, short name, sales ledger,
    ''' discount ledger, then the two self-deal ledgers when CheckBox6 is ticked, then Button4.
    ''' Escape steps back one field.
    ''' </summary>
    Private Sub ComboBoxCO2_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxCO2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBChannelName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' If the list lost its selection, the first company is selected again. If the list is empty,
    ''' the handler returns.
    ''' </summary>
    Private Sub ComboBoxCO2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCO2.SelectedIndexChanged
        If IsNothing(ComboBoxCO2.SelectedItem) Then
            SetIndex(ComboBoxCO2, 0)
        End If
        If IsNothing(ComboBoxCO2.SelectedItem) Then Exit Sub

        DRV = ComboBoxCO2.SelectedItem
        ' Company 1 cannot mark a channel as not self-dealing, so the checkbox is hidden for it.
        CheckBox6.Visible = DRV("company") <> 1
        m_Company = DRV("company")
        Using Cn As New SqlConnection(CnString)
            Cn.Open()
            SQL = "select * from glprimld where fy=" & GetFY(DRV("company"), Now, "") & " order by cgp_desc"
            Dim da As New SqlDataAdapter(SQL, Cn)
            ' The old rows are cleared before each refill. Fill adds rows to an existing table, so
            ' choosing another company would otherwise append its accounts after the previous
            ' company's.
            DSClear(DS, "sales")
            da.Fill(DS, "sales")
            With ComboBoxGLSales
                .DataSource = DS.Tables("sales")
                .DisplayMember = "cgp_desc"
                .ValueMember = "cgp_actno"
            End With

            DSClear(DS, "discount")
            da.Fill(DS, "discount")
            With ComboBoxGLDiscount
                .DataSource = DS.Tables("discount")
                .DisplayMember = "cgp_desc"
                .ValueMember = "cgp_actno"
            End With

            DSClear(DS, "rs")
            da.Fill(DS, "rs")
            With ComboBoxGLRS
                .DataSource = DS.Tables("rs")
                .DisplayMember = "cgp_desc"
                .ValueMember = "cgp_actno"
            End With
        End Using
        ' The tax tables of the channel's company fill ComboBoxSTTableOpen2, using the same
        ' "<number>-<service>" display as the defaults tab.
        ExecuteSQLDs(DS, "select ltrim(str(sttableno)) + '-' + servicename servicename,sttableno from sttablername where company=" & m_Company & " order by servicename", "st", 10000000, 0, "org")
        With ComboBoxSTTableOpen2
            .DataSource = DS.Tables("st")
            .DisplayMember = "servicename"
            .ValueMember = "sttableno"
        End With

    End Sub
    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        GroupBox3.Visible = CheckBox6.Checked
    End Sub

    ''' <summary>
    ''' Opens a new channel. With TravelDesk set, it adds only a toutlet row and returns without
    ''' checking the other fields.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If TBChannelName.Text = "" Then
            MsgBox("Empty Channel Name not valid")
            Exit Sub
        End If
        If TravelDesk Then
            ' The next outlet number is taken inside the insert as the current maximum plus one,
            ' so an empty toutlet starts at 1. The name and company are passed as parameters.
            ExecuteSQLWithParams("insert into toutlet (outlet,name,company,selfdeal) select isnull(max(outlet),0)+1,@name,@company,'Y' from toutlet", New SqlParameter("@name", TBChannelName.Text.Trim), New SqlParameter("@company", CInt(ComboBoxCO2.SelectedValue)))
            MsgBox("Channel " & TBChannelName.Text.Trim & " Opened Successfully")
            TBChannelName.Text = ""
            Exit Sub
        End If
        ' Short name, bill prefix and SAC are all required for a phoutlet channel, and each blank
        ' one stops with its own message.
        If TBChannelSHName.Text = "" Then
            MsgBox("Empty Channel Short Name not valid")
            Exit Sub
        End If
        If TBBillPrefix.Text = "" Then
            MsgBox("Emprty Prefix invalid")
            Exit Sub
        End If
        If TBSACnew.Text = "" Then
            MsgBox("Emprty hsncode invalid")
            Exit Sub
        End If

        Dim stable As Integer = ComboBoxSTTableOpen2.SelectedValue
        Try
            DRV = ComboBoxCO2.SelectedItem
            Dim SelfDeal As String = IIf(DRV("company") = 1, "Y", IIf(CheckBox6.Checked, "N", "Y"))
            Dim CBLT As String = IIf(CheckBox5.Checked, "Y", "N")
            Dim CBFreeF1 As String = IIf(CheckBox4.Checked, "N", "Y")
            Dim GLActno As Integer = 24
            Dim DCActnum As Integer = 0
            ' This batch opens three ledger accounts for the channel inside one transaction:
            ' sales, discount and GST. Each spglno call returns its new account number into @ac1,
            ' @ac2 or @ac3.
            Dim astr As String = "set nocount on declare @str1 varchar(100) DECLARE @ac1 NUMERIC DECLARE @ac2 NUMERIC DECLARE @ac3 NUMERIC DECLARE @ac4 NUMERIC "
            ' Each exec is followed by an @@error test that jumps to eh. @str1 records which step
            ' was running, so a failure in the second call raises "Error in Account OpeningAC 2"
            ' after rolling back.
            Dim sstr As String = "'" & Str(DRV("Company")) & "','" & Str(GetFY(DRV("company"), Now, "")) & "','Sales A/C-" & TBChannelName.Text.Replace("'", "''") & "','N','N',' 20',' 7' ,'','','','','',@ac1 out,'N'" & " if @@error<>0 goto eh"
            Dim dstr As String = "'" & Str(DRV("Company")) & "','" & Str(GetFY(DRV("company"), Now, "")) & "','Discunt on " & TBChannelName.Text.Replace("'", "''") & " A/C','N','N',' 20',' 7' ,'','','','','',@ac2 out,'N'" & " if @@error<>0 goto eh"
            Dim scstr As String = "'" & Str(DRV("Company")) & "','" & Str(GetFY(DRV("company"), Now, "")) & "',' GST on " & TBChannelName.Text.Replace("'", "''") & "','N','N',' 23',' 3' ,'','','','','',@ac3 out,'N'" & " if @@error<>0 goto eh"
            Dim begin1 As String = "begin transaction set @str1='AC 1' exec spglno " & sstr & "  set @str1='AC 2' exec spglno " & dstr & "  set @str1='AC 3' exec spglno " & scstr
            ' On success the batch selects the three numbers as one row named A1 to A3 and
            ' commits. The error path rolls back and raises severity 16 instead.
            Dim End1 As String = " select A1=@ac1,A2=@ac2,A3=@ac3 set nocount off  commit transaction return eh: rollback transaction set @str1= 'Error in Account Opening' + @STR1 raiserror(@str1,16,-1) return"
            Dim dr2 As DataRow = GetDR(astr & begin1 & End1, 0, 1000000)
            ' The new accounts become the channel's gl_actnum, dc_actnum and st_actnum, in that
            ' order.
            Dim scActnum As Integer = dr2("a1")
            Dim discActnum As Integer = dr2("a2")
            Dim tsctActnum As Integer = dr2("a3")

            ' For a channel that is not self-dealing, the two ledger accounts chosen in the group
            ' replace the defaults 24 and 0.
            If SelfDeal = "N" Then
                DRV = ComboBoxGLRS.SelectedItem
                GLActno = DRV("cgp_actno")
                DRV = ComboBoxGLCO1.SelectedItem
                DCActnum = DRV("cgp_actno")
            End If
            SQL = "INSERT INTO PHOUTLET (COMPANY,NAME,GL_ACTNUM,DC_ACTNUM,SELFDEAL,HNO_MYBOOK,HNO_HTLBOOK,LUX,freefoodvouching,shname,grno,grno_trf,co1grno,st_actnum,strate,stname,sttableno,billprefix,SAC) VALUES "
            SQL = SQL & "(" & ComboBoxCO2.SelectedValue & ",'" & TBChannelName.Text.Replace("'", "''") & "'," & scActnum & "," & discActnum & ",'" & SelfDeal & "'," & GLActno & "," & DCActnum & ",'" & CBLT & "','" & CBFreeF1 & "','" & TBChannelSHName.Text.Replace("'", "''") & "',0,0,0," & tsctActnum & "," & Val(TBSTRate2.Text) & ",'" & TBSTName2.Text.Replace("'", "''") & "'," & stable & ",'" & TBBillPrefix.Text.Replace("'", "''") & "','" & TBSACnew.Text.Replace("'", "''") & "')"
            ExecuteSQL(SQL, 0, 999999999, "org")
            ' The name is kept before the fields are cleared so the success message can still show
            ' it.
            Dim ChannelName As String = TBChannelName.Text
            TBChannelName.Text = ""
            TBChannelSHName.Text = ""
            CheckBox6.Checked = False
            ComboBoxCO2.Focus()
            MsgBox("Channel " & ChannelName & " Opened Successfully")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub TBChannelName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBChannelName.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBChannelSHName.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxCO2.Focus()
        End If
    End Sub

    Private Sub TBChannelSHName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBChannelSHName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxGLSales.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBChannelName.Focus()
        End If
    End Sub

    Private Sub ComboBoxGLSales_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGLSales.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxGLDiscount.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBChannelSHName.Focus()
        End If
    End Sub

    Private Sub ComboBoxGLDiscount_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGLDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then
            If CheckBox6.Checked Then
                ComboBoxGLRS.Focus()
            Else
                Button4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxGLSales.Focus()
        End If
    End Sub

    Private Sub ComboBoxGLRS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGLRS.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxGLCO1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxGLDiscount.Focus()
        End If
    End Sub

    Private Sub ComboBoxGLCO1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGLCO1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button4.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxGLRS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Loads the chosen outlet into the edit tab. The inverted checkboxes mirror the way
    ''' ButtonSave3 writes selfdeal and freefoodvouching back. A checked CBSelfDeal3 means selfdeal
    ''' is not "Y", and a checked CBFree3 means "N".
    ''' </summary>
    Private Sub ComboBoxPH_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPH.SelectedIndexChanged
        If IsNothing(ComboBoxPH.SelectedItem) Then Exit Sub
        Cursor = Cursors.WaitCursor
        DRV = ComboBoxPH.SelectedItem
        TBNewName.Text = DRV("name")
        TBNewShortName.Text = DRV("shname")
        TBSCRate.Text = DRV("scrate")
        TBStrate3.Text = DRV("strate")
        TBSTName3.Text = DRV("stname")
        CBSelfDeal3.Checked = DRV("selfdeal") <> "Y"
        CBLT3.Checked = DRV("lux") = "Y"
        CBFree3.Checked = DRV("freefoodvouching") = "N"
        m_Company = DRV("company")
        LabelCompanyName.Text = GetCOName(m_Company)
        TBBillPreFixEdit.Text = DRV("billprefix")
        TBSAC.Text = DRV("sac")
        ' Sales, discount and tax ledger lists use the outlet company's current year. The two
        ' hotel-book lists below use company 1's year. Each list is bound before its SelectedValue
        ' is set to the stored account.
        Dim fy As Integer = GetFY(DRV("company"), Now, "")
        ExecuteSQLDs(DS, "Select * from glprimld where fy=" & fy & " order by cgp_Desc", "gl", 10000000, 0, "org")
        With CBGLSales3
            .DataSource = DS.Tables("gl")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
            .SelectedValue = DRV("gl_actnum")
        End With
        ExecuteSQLDs(DS, "Select * from glprimld where fy=" & fy & " order by cgp_Desc", "gl1", 10000000, 0, "org")
        With CBGLDiscount3
            .DataSource = DS.Tables("gl1")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
            .SelectedValue = DRV("dc_actnum")
        End With

        ExecuteSQLDs(DS, "Select * from glprimld where fy=" & fy & " order by cgp_Desc", "co1gl3", 10000000, 0, "org")
        With ComboBoxGLAccount
            .DataSource = DS.Tables("co1gl3")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
            .SelectedValue = DRV("st_actnum")
        End With

        ExecuteSQLDs(DS, "Select * from glprimld where fy=" & GetFY(1, Now, "") & " order by cgp_Desc", "gl2", 10000000, 0, "org")
        With CBGLInHotelBooks
            .DataSource = DS.Tables("gl2")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
            If DRV("selfdeal") <> "Y" Then .SelectedValue = DRV("hno_htlbook")
        End With
        ExecuteSQLDs(DS, "Select * from glprimld where fy=" & GetFY(1, Now, "") & " order by cgp_Desc", "gl3", 10000000, 0, "org")
        With CBGLRSDueinHotelBook3
            .DataSource = DS.Tables("gl3")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
            ' A non-self-dealing outlet shows account 24 here. A self-dealing one shows its stored
            ' hno_mybook.
            If DRV("selfdeal") <> "Y" Then
                .SelectedValue = 24
            Else
                .SelectedValue = DRV("hno_mybook")
            End If
        End With

        'Inset Service Tax Table
        SQL = "Select ltrim(str(sttableno)) + '-'+ servicename TableName,*  from sttablername where company=" & m_Company & " order by sttableno"
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        With ComboBoxSTTable
            .DataSource = DS.Tables("1")
            .DisplayMember = "tablename"
            .ValueMember = "sttableno"
        End With
        ' The stored table number is selected only after the tax-table list is bound, so the value
        ' can match an item.
        ComboBoxSTTable.SelectedValue = DRV("sttableno")
        Cursor = Cursors.Default
    End Sub

    Private Sub CBSelfDeal3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBSelfDeal3.CheckedChanged
        GroupBox4.Visible = CBSelfDeal3.Checked
    End Sub

    ''' <summary>
    ''' Saves the edit tab. The three default outlets can be edited but not renamed. The check
    ''' lowercases and trims both texts, so changing "LOCAL CALLS" to "Local Calls " is allowed.
    ''' </summary>
    Private Sub ButtonSave3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave3.Click
        If ComboBoxPH.Text.ToLower.Trim = "local calls" And TBNewName.Text.ToLower.Trim <> "local calls" Then
            MsgBox("You can not change the name of this default outlet [" & ComboBoxPH.Text.Trim & "]", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If ComboBoxPH.Text.ToLower.Trim = "std/isd calls" And TBNewName.Text.ToLower.Trim <> "std/isd calls" Then
            MsgBox("You can not change the name of this default outlet [" & ComboBoxPH.Text.Trim & "]", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If ComboBoxPH.Text.ToLower.Trim = "other charges" And TBNewName.Text.ToLower.Trim <> "other charges" Then
            MsgBox("You can not change the name of this default outlet [" & ComboBoxPH.Text.Trim & "]", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Only Yes continues. No and Cancel both leave the record unchanged.
        If MsgBox("Can this changes be effected?", MsgBoxStyle.YesNoCancel, "Updating") <> MsgBoxResult.Yes Then Exit Sub
        ' Writes every edited field back to the selected outlet. Checkboxes map back the same
        ' inverted way they were read, so a checked CBSelfDeal3 stores selfdeal "N".
        SQL = "update phoutlet set sac='" & TBSAC.Text.Replace("'", "''") & "',name='" & TBNewName.Text.Trim.Replace("'", "''") & "',shname='" & TBNewShortName.Text.Trim.Replace("'", "''") & "',selfdeal='" & IIf(CBSelfDeal3.Checked, "N", "Y") & "',lux='" & IIf(CBLT3.Checked, "Y", "N") & "',freefoodvouching='" & IIf(CBFree3.Checked, "N", "Y") & "',gl_actnum=" & CBGLSales3.SelectedValue & ",dc_actnum=" & CBGLDiscount3.SelectedValue & ",hno_htlbook=" & CBGLInHotelBooks.SelectedValue & ",scrate=" & Val(TBSCRate.Text) & ",STrate=" & Val(TBStrate3.Text) & ",stname='" & TBSTName3.Text.Replace("'", "''") & "',sttableno=" & ComboBoxSTTable.SelectedValue & ",billprefix='" & TBBillPreFixEdit.Text.Replace("'", "''") & "',st_actnum=" & ComboBoxGLAccount.SelectedValue & " where outlet=" & ComboBoxPH.SelectedValue
        ExecuteSQL(SQL, 0, 999999999, "org")
        ' The list is reloaded so a renamed outlet shows its new name, and UpdateComboboxPH keeps
        ' the current position.
        UpdateComboboxPH()
        MsgBox("Changes Effected successfully")
    End Sub

    Private Sub TBSTName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBSTName.TextChanged
        LabelSTRate.Text = TBSTName.Text & " Rate"
    End Sub

    ''' <summary>
    ''' Opens a tax ledger account for outlet 1 only when its st_actnum is still 55 or 0. The
    ''' account is named "&lt;tax name&gt; A/C-Local Calls", and afterwards st_actnum is set to 113.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim dr As DataRow = GetDR("select * from phoutlet where outlet=1", 0, 1000000)
            If Not (dr("st_actnum") = 55 Or dr("st_actnum") = 0) Then
                MsgBox("The Actnum is already set")
                Exit Sub
            End If
            Dim sstr As String = "'" & Str(dr("Company")) & "','" & Str(GetFY(dr("company"), Now, ""))
            Dim mstr As String = "','" & TBSTName.Text.Replace("'", "''") & " A/C-Local Calls" & "','N','N',' 23',' 3' ,'','','','',''"
            dr = GetDR("set nocount on DECLARE @GLACTNO NUMERIC " & "exec spglno " & sstr & mstr & ",@GLACTNO OUT,'N'  " & "select glac=@glactno set nocount off", 0, 1000000)
            ExecuteSQL("update phoutlet set st_actnum=113 where outlet=1", 0, 999999999, "org")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for outlet 2, with an "A/C-STD/ISD Calls" account name and 113 stored as
    ''' st_actnum.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim dr As DataRow = GetDR("select * from phoutlet where outlet=2", 0, 1000000)
        If Not (dr("st_actnum") = 55 Or dr("st_actnum") = 0) Then
            MsgBox("The Actnum is already set")
            Exit Sub
        End If
        Dim sstr As String = "'" & Str(dr("Company")) & "','" & Str(GetFY(dr("company"), Now, ""))
        Dim mstr As String = "','" & TBSTName.Text.Replace("'", "''") & " A/C-STD/ISD Calls" & "','N','N',' 23',' 3' ,'','','','',''"
        dr = GetDR("set nocount on DECLARE @GLACTNO NUMERIC " & "exec spglno " & sstr & mstr & ",@GLACTNO OUT,'N'  " & "select glac=@glactno set nocount off", 0, 1000000)
        ExecuteSQL("update phoutlet set st_actnum=113 Where outlet=2", 0, 999999999, "org")
    End Sub

    ''' <summary>
    ''' Same steps for outlet 3, with an "A/C-Other Charges" account name and 114 stored as
    ''' st_actnum.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim dr As DataRow = GetDR("select * from phoutlet where outlet=3", 0, 1000000)
        If Not (dr("st_actnum") = 55 Or dr("st_actnum") = 0) Then
            MsgBox("The Actnum is already set")
            Exit Sub
        End If
        Dim sstr As String = "'" & Str(dr("Company")) & "','" & Str(GetFY(dr("company"), Now, ""))
        Dim mstr As String = "','" & TBSTName.Text.Replace("'", "''") & " A/C-Other Charges" & "','N','N',' 23',' 3' ,'','','','',''"
        dr = GetDR("set nocount on DECLARE @GLACTNO NUMERIC " & "exec spglno " & sstr & mstr & ",@GLACTNO OUT,'N'  " & "select glac=@glactno set nocount off", 0, 1000000)
        ExecuteSQL("update phoutlet set st_actnum=114 Where outlet=3", 0, 999999999, "org")
    End Sub

    Private Sub TBSTName2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBSTName2.TextChanged
        LabelSTName2.Text = TBSTName2.Text & " Rate"
    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click

    End Sub

    ''' <summary>
    ''' Same check for the outlet chosen in ComboBoxPH, opening an account named "&lt;tax name&gt;
    ''' A/C-&lt;outlet name&gt;". Here the number spglno returns as glac becomes st_actnum, and it
    ''' is stored only when a row came back.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim dr1 As DataRow = GetDR("select * from phoutlet where outlet=" & ComboBoxPH.SelectedValue, 0, 1000000)
        If Not (dr1("st_actnum") = 55 Or dr1("st_actnum") = 0) Then
            MsgBox("The Actnum is already set")
            Exit Sub
        End If
        Dim sstr As String = "'" & Str(dr1("Company")) & "','" & Str(GetFY(dr1("company"), Now, ""))
        Dim mstr As String = "','" & TBSTName.Text.Replace("'", "''") & " A/C-" & ComboBoxPH.Text.Replace("'", "''") & "','N','N',' 23',' 3' ,'','','','',''"

        Dim dr As DataRow = GetDR("set nocount on DECLARE @GLACTNO NUMERIC " & "exec spglno " & sstr & mstr & ",@GLACTNO OUT,'N'  " & "select glac=@glactno set nocount off", 0, 1000000)
        If Not IsNothing(dr) Then ExecuteSQL("update phoutlet set st_actnum=" & dr("glac") & " where outlet=" & ComboBoxPH.SelectedValue, 0, 999999999, "org")
    End Sub

    ''' <summary>
    ''' Reloads the outlet list on demand, keeping the current position.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        UpdateComboboxPH()
    End Sub

    Private Sub TBSTName3_TextChanged(sender As Object, e As EventArgs) Handles TBSTName3.TextChanged
        LabelSTName3.Text = TBSTName3.Text & " Rate"

    End Sub


End Class
