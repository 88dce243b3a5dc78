' Maintains client company records: it lists companies filtered by a chosen category, shows the
' selected company's details, lets the user add or edit one, and edits that company's per-wing
' rent settings for each food plan. Load binds every lookup combo from the shared DataSet DS and
' sets STARTED last, so category events raised during setup are ignored. FillComboCompany reloads
' the PbName picker, and FillTB copies the picker's current row into the fields. Saving builds one
' SQL batch for the mode held in EditMode, and a new company also gets ledger accounts and linker
' rows through OpenGL. With Option Compare Text, string tests such as EditMode = "edit" ignore
' case.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_GCompany
    ''' <summary>
    ''' DS holds every lookup and list table by name (mm, GL, sttable1 to sttable4, rtype, foodplan,
    ''' category, categories). EditMode is "new", "edit" or empty and picks the branch in
    ''' ButtonSave_Click. RentEdit gates FillDGV. STARTED stays False until Load finishes.
    ''' </summary>
    Dim ComingFromEdit As Boolean, SQL As String, DS As New DataSet, DRV As DataRowView, EditMode As String, RentEdit As Boolean, STARTED As Boolean

    Public Sub New()
        InitializeComponent()
        ' Double buffering with painting done in WM_PAINT reduces flicker on this control-heavy
        ' form.
        Me.DoubleBuffered = True
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub

    Sub FillDGV()
        ' Returns at once unless the rent panel is open, so food-plan selection changes during
        ' Load or normal browsing run no query.
        If RentEdit = False Then : Exit Sub : End If
        Dim CN As New SqlConnection(CnString)
        Try
            CN.Open()
            ' Left join from wings puts one grid row per wing even where this company and plan
            ' have no gcomset row; those rows carry null amounts.
            SQL = "select gcomset.*,des=wings.description,wings.wingno wno  from  wings left join gcomset on gcomset.wingno=wings.wingno and gcomset.comno=" & PbName.DRV("comno") & "  and fptype= " & ComboBoxFoodPlan.SelectedValue & " order by des "
            Dim CMD As New SqlCommand(SQL, CN)
            Dim DR As SqlDataReader, N1 As Integer, C1 As Boolean
            ' The first row is read ahead so the code can tell whether any row came back. N1 is
            ' the grid row index, and the grid is cleared first so rows from the previous plan or
            ' company are removed.
            DR = CMD.ExecuteReader : C1 = DR.Read : N1 = 0 : DGV1.Rows.Clear()
            If C1 = True Then
                Do While C1 = True
                    With DGV1
                        .Rows.Add(1)
                        .Item(0, N1).Value = DR("des")
                        ' Amounts pass through GiveNull and are shown with two decimals, e.g. 1500
                        ' becomes "1500.00" and 0.5 becomes "0.50".
                        .Item(1, N1).Value = Format(GiveNull(DR("rent1"), 0, 0), "#0.00")
                        .Item(2, N1).Value = Format(GiveNull(DR("rent2"), 0, 0), "#0.00")
                        .Item(3, N1).Value = Format(GiveNull(DR("discount"), 0, 0), "#0.00")
                        .Item(4, N1).Value = Format(GiveNull(DR("sc"), 0, 0), "#0.00")
                        ' The wing number goes into column 5, which Load hides;
                        ' ButtonSaveToDatabase_Click reads it back as wingno.
                        .Item(5, N1).Value = DR("wno")
                    End With

                    N1 = N1 + 1
                    C1 = DR.Read
                Loop
            Else
                ' Load Blank Grid
                DR.Close()
                ' The first reader was closed just above because the command's connection cannot
                ' run a second reader while one is still open. This query gives every wing zero
                ' amounts.
                SQL = "select  rent1=0,rent2=0,discount=0,sc=0,des=wings.description,wings.wingno wno  from  wings  order by des"
                CMD.CommandText = SQL
                DR = CMD.ExecuteReader : N1 = 0
                Do While DR.Read() = True
                    With DGV1
                        .Item(0, N1).Value = DR("des")
                        .Item(1, N1).Value = Format(GiveNull(DR("rent1"), 0, 0), "#0.00")
                        .Item(2, N1).Value = Format(GiveNull(DR("rent2"), 0, 0), "#0.00")
                        .Item(3, N1).Value = Format(GiveNull(DR("discount"), 0, 0), "#0.00")
                        .Item(4, N1).Value = Format(GiveNull(DR("sc"), 0, 0), "#0.00")
                        .Item(5, N1).Value = DR("wno")
                    End With
                Loop
            End If
        Finally
            ' The Finally disposes the connection even when a query or a cell assignment throws,
            ' and disposing it also ends any reader still open on it.
            If CN IsNot Nothing Then : CN.Dispose() : End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the form to view mode by disabling the action buttons and locking the fields, then
    ''' reloads the stored values through FillTB, so any unsaved typing is discarded.
    ''' </summary>
    Sub CancelEdit()
        ButtonNew.Enabled = True
        ButtonEdit.Enabled = True
        ButtonSave.Enabled = False
        ButtonCancel1.Enabled = False
        GroupBox5.Enabled = False
        TBName.ReadOnly = True
        TBAdd1.ReadOnly = True
        TBAdd2.ReadOnly = True
        TBAdd3.ReadOnly = True
        TBCity.ReadOnly = True
        TBState.TXTSelection.ReadOnly = True
        TBState.Enabled = False
        TBPin.ReadOnly = True
        TBEMail.ReadOnly = True
        TBFax.ReadOnly = True
        TBPhone.ReadOnly = True
        TBContactPerson.ReadOnly = True
        TBTerms.ReadOnly = True
        TBGSTIN.ReadOnly = True
        CBGateWay.Enabled = False
        CBOnlineAllowed.Enabled = False
        PbName.Visible = True
        FillTB()
    End Sub

    ''' <summary>
    ''' Enters edit mode for the company selected in PbName. TBName stays disabled, so the name
    ''' cannot be changed, while the other fields unlock. ButtonSave_Click then takes its update
    ''' branch.
    ''' </summary>
    Sub EditCompany()
        EditMode = "edit"
        ButtonNew.Enabled = False
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = True
        ButtonCancel1.Enabled = True
        GroupBox5.Enabled = True
        TBName.ReadOnly = False
        TBAdd1.ReadOnly = False
        TBAdd2.ReadOnly = False
        TBAdd3.ReadOnly = False
        TBCity.ReadOnly = False
        TBState.TXTSelection.ReadOnly = False
        TBState.Enabled = True
        TBPin.ReadOnly = False
        TBEMail.ReadOnly = False
        TBFax.ReadOnly = False
        TBPhone.ReadOnly = False
        TBGSTIN.ReadOnly = False
        TBContactPerson.ReadOnly = False
        TBTerms.ReadOnly = False
        CBGateWay.Enabled = True
        CBOnlineAllowed.Enabled = True
        TBName.Enabled = False
        TBAdd1.Focus()
    End Sub
    Sub FillTB()
        ' With On Error Resume Next, any failing line is skipped and the rest still run. For
        ' example, if DRV is Nothing or a column holds DBNull, the matching field keeps the blank
        ' value set below.
        On Error Resume Next

        TBName.Text = ""
        TBAdd1.Text = ""
        TBAdd2.Text = ""
        TBAdd3.Text = ""
        TBCity.Text = ""
        TBState.Text = ""
        TBPin.Text = ""
        TBPhone.Text = ""
        TBFax.Text = ""
        TBEMail.Text = ""
        TBContactPerson.Text = ""
        ' PbName.RefreshDRV is called before DRV is read, so the fields come from the picker's
        ' current row.
        PbName.RefreshDRV()
        DRV = PbName.DRV

        TBName.Text = DRV("name").ToString.Trim
        TBAdd1.Text() = DRV("add1").ToString.Trim
        TBAdd2.Text() = DRV("add2").ToString.Trim
        TBAdd3.Text() = DRV("add3").ToString.Trim
        TBCity.Text() = DRV("city").ToString.Trim
        TBState.TXTSelection.Text() = DRV("state").ToString.Trim
        TBPin.Text() = DRV("pin").ToString.Trim
        TBPhone.Text() = DRV("phone").ToString.Trim
        TBFax.Text() = DRV("fax").ToString.Trim
        TBEMail.Text() = DRV("email").ToString.Trim
        TBContactPerson.Text() = DRV("contact").ToString.Trim
        TBTerms.Text() = DRV("profile").ToString.Trim
        TBGSTIN.Text() = DRV("gstin").ToString.Trim
        ComboBoxRentType.SelectedValue = GiveNull(DRV("renttype1"), 0, 0)

        ' An lttype of 0 checks LTType1 and any other value checks LTType2. Renttype below follows
        ' the same rule, and saving writes 0 or 1 back from these radio buttons.
        LTType1.Checked() = GiveNull(DRV("lttype"), 0, 0) = 0
        LTType2.Checked() = Not (GiveNull(DRV("lttype"), 0, 0) = 0)

        RentType1.Checked() = GiveNull(DRV("renttype"), 0, 0) = 0
        RentType2.Checked() = Not (GiveNull(DRV("renttype"), 0, 0) = 0)

        ' Stored values are assigned straight to CheckState, where 0 is Unchecked, 1 is Checked
        ' and 2 is Indeterminate. Saving writes CheckState back the same way.
        CBGateWay.CheckState() = DRV("gateway")
        CBOnlineAllowed.CheckState() = DRV("onlineallowed")
        CBStopServices.CheckState = DRV("stopservice")
        CBMKTMGR.SelectedValue = DRV("mktmgr")

        Label13.Text = DRV("pw")
        PBCBCommRate.SelectedValue = DRV("commratetable")
        PBCBGSTRate.SelectedValue = DRV("commgstratetable")
        PBCBTCSRate.SelectedValue = DRV("commtcsratetable")
        PbCBTDSRate.SelectedValue = DRV("commtdsratetable")
        Dim DR1 As DataRow = GetDR("select * from glprimld where cgp_actno=" & DRV("commglactno") & " and fy=" & GetFY(1, Now, ""), 0, 1000000)

        PbComboboxGL.SelectedValue = DRV("commglactno")
        ' Setting this check state raises CheckedChanged, which shows or hides the commission
        ' settings in GroupBox6.
        CheckBoxCommission.CheckState = GiveNull(DRV("commeligibility"), 0, 0)

    End Sub
    ''' <summary>
    ''' Index 0 means all companies, so the second combo is hidden and no list is loaded. Indexes 1
    ''' to 5 list the distinct values of one address column, and 6 lists marketing manager names. F2
    ''' is the column name in the result, so "mktmgr.name" comes back as "name". Because the query
    ''' uses an inner join, only companies with a matching mktmgr row contribute values.
    ''' </summary>
    Sub FillCategories()
        ComboBoxCategories.Visible = Not (ComboBoxCategory.SelectedIndex = 0)
        If ComboBoxCategory.SelectedIndex <= 0 Then : Exit Sub : End If
        Dim F1 As String = "", F2 As String = Nothing
        Select Case ComboBoxCategory.SelectedIndex
            Case 1 : F1 = "state" : F2 = "state"
            Case 2 : F1 = "city" : F2 = "city"
            Case 3 : F1 = "add3" : F2 = "add3"
            Case 4 : F1 = "add2" : F2 = "add2"
            Case 5 : F1 = "add1" : F2 = "add1"
            Case 6 : F1 = "mktmgr.name" : F2 = "name"
        End Select
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            SQL = "select distinct " & F1 & " from gcompany join mktmgr on mktmgr.ctrlno=gcompany.mktmgr order by " & F1
            Dim da As New SqlClient.SqlDataAdapter(SQL, CN)
            ' Clears the earlier category rows so Fill does not add the new values to the old
            ' ones.
            If DS.Tables.Contains("category") = True Then : DS.Tables("category").Clear() : End If
            da.Fill(DS, "category")
            ComboBoxCategories.DataSource = DS.Tables("category")
            ComboBoxCategories.DisplayMember = F2
            ' Selecting the first value raises ComboBoxCategories_SelectedIndexChanged, which
            ' reloads the company list once STARTED is True.
            ComboBoxCategories.SelectedIndex = 0
        End Using
    End Sub

    ''' <summary>
    ''' Builds the WHERE clause from the category and its chosen value. For example, index 2 with
    ''' the value X gives city='X', and index 0 gives 1=1, which matches every row. Index 6 filters
    ''' on CBMKTMGR.SelectedValue rather than on the second combo's text.
    ''' </summary>
    Sub FillComboCompany()
        Dim s1 As String = ""
        Select Case ComboBoxCategory.SelectedIndex
            Case 0 : s1 = "1=1"
            Case 1 : s1 = "state='" & MkSQLStr(Trim(ComboBoxCategories.Text)) & "'"
            Case 2 : s1 = "city='" & MkSQLStr(Trim(ComboBoxCategories.Text)) & "'"
            Case 3 : s1 = "add3='" & MkSQLStr(Trim(ComboBoxCategories.Text)) & "'"
            Case 4 : s1 = "add2='" & MkSQLStr(Trim(ComboBoxCategories.Text)) & "'"
            Case 5 : s1 = "add1='" & MkSQLStr(Trim(ComboBoxCategories.Text)) & "'"
            Case 6 : s1 = "mktmgr=" & CBMKTMGR.SelectedValue

        End Select
        ' name1 wraps each name in dots, the same display column form used by the other pickers.
        SQL = "select '.'+name+'.' name1,* from gcompany where " & s1 & " order by name"
        PbName.SQL = SQL : PbName.GetData()
        ' The same query is loaded into DS table "categories" only to show the row count.
        ExecuteSQLDs(DS, SQL, "categories", 10000000, 0, "org")
        LabelCount.Text = "Total Count : " & DS.Tables("categories").Rows.Count
        FillTB()
    End Sub

    Private Sub Frm_GCompany_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GCompany_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ComboBoxCategory_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxCategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ComboBoxCategory.SelectedIndex = 0 Then
                PbName.Focus()
            Else
                ComboBoxCategories.Focus()
            End If
        End If

    End Sub

    Private Sub ComboBoxCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCategory.SelectedIndexChanged
        ' Load sets SelectedIndex before STARTED is True and calls FillComboCompany itself, so
        ' this guard prevents the lists from loading early and twice.
        If STARTED = False Then : Exit Sub : End If
        FillCategories()
        FillComboCompany()

    End Sub

    Private Sub ComboBoxCompany_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Then
            EditCompany()
        End If
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(sender As Object, e As EventArgs)
        FillTB()
    End Sub

    ''' <summary>
    ''' Setup order: configure and fill the state and company pickers, bind the lookup combos, set
    ''' up the rent grid and food plans, then list the companies and set STARTED last so the
    ''' category handlers start working.
    ''' </summary>
    Private Sub Frm_GCompany_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GroupBox3.Size = New Size(427, 281)
        GroupBox3.Location = New Point(408, 183)
        ' Panel1 is shown only when the global P_SCAN is True.
        Panel1.Visible = P_SCAN
        PbName.LSTWords = ListBox2
        PbName.SHLSTBOX = True

        TBState.LSTWords = ListBox1
        TBState.SHLSTBOX = True
        TBState.TXTSelection.ReadOnly = True
        ListBox2.Size = New Size(348, 407)
        ListBox2.Location = New Point(413, 80)

        ' The state picker shows names wrapped in dots and uses ctrlno as its value.
        ' ButtonSave_Click rejects the save when no state row can be resolved.
        With TBState
            .CNSTR = CnString
            .SQL = "select '.' + name + '.' name1, * from states order by name"
            .DPMember = "name1"
            .VALMember = "ctrlno"
            .GetData()
        End With

        With PbName
            .CNSTR = CnString
            .SQL = "select '.' +name+'.' name1,* from gcompany order by name"
            .DPMember = "name1"
            .VALMember = "comno"
            .GetData()
        End With

        ExecuteSQLDs(DS, "select * from mktmgr order by name", "mm", 10000000, 0, "org")
        With CBMKTMGR
            .DataSource = DS.Tables("mm")
            .DisplayMember = "name"
            .ValueMember = "ctrlno"
            Call SetIndex(CBMKTMGR, 0)
        End With


        ' Ledger accounts for the year GetFY returns feed PbComboboxGL, which shows cgp_desc and
        ' uses cgp_actno as its value.
        ExecuteSQLDs(DS, "select * from glprimld where fy=" & GetFY(1, Now, ""), "GL", 10000000, 0, "org")

        ' The same query is loaded into four separate tables so each of the four rate combos has
        ' its own binding position, and choosing a row in one does not move the others.
        ExecuteSQLDs(DS, "select * from sttablername where company=1", "sttable1", 10000000, 0, "org")
        ExecuteSQLDs(DS, "select * from sttablername where company=1", "sttable2", 10000000, 0, "org")
        ExecuteSQLDs(DS, "select * from sttablername where company=1", "sttable3", 10000000, 0, "org")
        ExecuteSQLDs(DS, "select * from sttablername where company=1", "sttable4", 10000000, 0, "org")

        With PbComboboxGL
            .DataSource = DS.Tables("gl")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
        Call SetIndex(PbComboboxGL, 0)

        With PBCBCommRate
            .DataSource = DS.Tables("sttable1")
            .DisplayMember = "servicename"
            .ValueMember = "sttableno"
        End With

        With PBCBGSTRate
            .DataSource = DS.Tables("sttable2")
            .DisplayMember = "servicename"
            .ValueMember = "sttableno"
        End With

        With PBCBTCSRate
            .DataSource = DS.Tables("sttable3")
            .DisplayMember = "servicename"
            .ValueMember = "sttableno"
        End With

        With PbCBTDSRate
            .DataSource = DS.Tables("sttable4")
            .DisplayMember = "servicename"
            .ValueMember = "sttableno"
        End With

        SetIndex(PBCBCommRate, 0)
        SetIndex(PBCBGSTRate, 0)
        SetIndex(PBCBTCSRate, 0)
        SetIndex(PbCBTDSRate, 0)

        ButtonPrint.Visible = PWCheck1(703, 0, 0, 0)
        ' cnt is 1 only when no company has a non-blank pw, so bulk generation is offered just
        ' once. For example, if one company already has a password, cnt is 0 and the button is
        ' disabled.
        Dim DR1 As DataRow = GetDR("if exists(select * from gcompany where isnull(pw,'') <> '' ) select cnt=0 else select  cnt=1", 0, 1000000)
        ButtonGEnPw.Enabled = (DR1("cnt") = 1)

        ExecuteSQLDs(DS, "select * from renttype order by name", "rtype", 10000000, 0, "org")
        With ComboBoxRentType
            .DataSource = DS.Tables("rtype")
            .DisplayMember = "name"
            .ValueMember = "ctrlno"
        End With
        SetIndex(ComboBoxRentType, 0)

        ' Column 0 is the frozen, read-only room type, columns 1 to 4 are the editable amounts,
        ' and column 5 is the hidden, read-only wing number.
        DGV1.ColumnCount = 6
        DGV1.Columns(0).HeaderText = "Room Type"
        DGV1.Columns(1).HeaderText = "Rent"
        DGV1.Columns(2).HeaderText = "Rent2"
        DGV1.Columns(3).HeaderText = "Discount"
        DGV1.Columns(4).HeaderText = "Service Chgs"
        DGV1.Columns(5).HeaderText = "Wing No."

        DGV1.Columns(0).Width = 100

        DGV1.Columns(1).Width = 60
        DGV1.Columns(2).Width = 65
        DGV1.Columns(3).Width = 65
        DGV1.Columns(4).Width = 65
        DGV1.Columns(5).Width = 65

        DGV1.Columns(0).Frozen = True
        DGV1.Columns(0).ReadOnly = True
        DGV1.Columns(5).ReadOnly = True
        DGV1.Columns(5).Visible = False

        ' ValueMember plantype is the fptype used in FillDGV and in the rent save. Changes to this
        ' combo's selection during binding reach FillDGV, which returns while RentEdit is False.
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            SQL = "select * from gfoodplan order by name"
            Dim da As New SqlClient.SqlDataAdapter(SQL, CN)
            da.Fill(DS, "foodplan")
            ComboBoxFoodPlan.DataSource = DS.Tables("foodplan")
            ComboBoxFoodPlan.DisplayMember = "name"
            ComboBoxFoodPlan.ValueMember = "plantype"
        End Using

        ' This runs before STARTED is set, so the category handler does nothing and the explicit
        ' FillComboCompany call below loads the list once.
        ComboBoxCategory.SelectedIndex = 0
        FillComboCompany()
        STARTED = True
    End Sub

    ''' <summary>
    ''' Enter moves on to the company picker and Escape goes back to the category combo.
    ''' </summary>
    Private Sub ComboBoxCategories_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxCategories.KeyDown
        If e.KeyCode = Keys.Enter Then
            PbName.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxCategory.Focus()
        End If
    End Sub

    Private Sub ComboBoxCategories_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCategories.SelectedIndexChanged
        If STARTED = False Then : Exit Sub : End If
        FillComboCompany()
    End Sub

    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click
        FillComboCompany()
    End Sub

    ''' <summary>
    ''' Starts a new entry: clears the fields, unchecks gateway and online access, resets the rate
    ''' and ledger combos to their first rows, and sets "DELHI" as the default state. PbName is
    ''' hidden while the new name is typed.
    ''' </summary>
    Private Sub ButtonNew_Click(sender As Object, e As EventArgs) Handles ButtonNew.Click
        EditMode = "new"
        ButtonNew.Enabled = False
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = True
        ButtonCancel1.Enabled = True
        TBName.Text = ""
        TBAdd1.Text = ""
        TBAdd2.Text = ""
        TBAdd3.Text = ""
        TBCity.Text = ""
        TBState.Text = ""
        TBPin.Text = ""
        TBPhone.Text = ""
        TBFax.Text = ""
        TBEMail.Text = ""
        TBContactPerson.Text = ""
        TBTerms.Text = ""
        TBGSTIN.Text = ""
        TBName.ReadOnly = False
        TBAdd1.ReadOnly = False
        TBAdd2.ReadOnly = False
        TBAdd3.ReadOnly = False
        TBCity.ReadOnly = False
        TBState.TXTSelection.ReadOnly = False
        TBState.Enabled = True
        TBPin.ReadOnly = False
        TBEMail.ReadOnly = False
        TBFax.ReadOnly = False
        TBPhone.ReadOnly = False
        TBContactPerson.ReadOnly = False
        TBTerms.ReadOnly = False
        TBGSTIN.ReadOnly = False
        TBName.Enabled = True
        CBGateWay.CheckState = CheckState.Unchecked
        CBOnlineAllowed.CheckState = CheckState.Unchecked
        CBGateWay.Enabled = True
        CBOnlineAllowed.Enabled = True
        SetIndex(PBCBCommRate, 0)
        SetIndex(PBCBGSTRate, 0)
        SetIndex(PBCBTCSRate, 0)
        SetIndex(PbCBTDSRate, 0)
        SetIndex(PbComboboxGL, 0)

        GroupBox5.Enabled = True
        TBState.TXTSelection.Text = "DELHI"
        PbName.Visible = True
        TBName.Focus() : PbName.Visible = False

        TBName.Focus()
    End Sub

    Private Sub ButtonEdit_Click(sender As Object, e As EventArgs) Handles ButtonEdit.Click
        EditCompany()


    End Sub
    ''' <summary>
    ''' Two passes. Pass 1 reads each row of company, runs spglno for that company's first finyear
    ''' row to create an account named after TBName, and stores "company*account*fy" in Dict under
    ''' keys 1 to cntr. Pass 2 links the entries through linker. A company-1 entry inserts a new
    ''' linkid equal to max(linkid)+1 and reads it into cntr12, and every entry is then inserted or
    ''' updated under cntr12. Companies are read in ascending order, so a company-1 entry comes
    ''' first.
    ''' </summary>
    Sub OpenGL()
        Dim PrevCompany As Long

        Dim SqlStr As String
        Dim Array_Cols As Array
        Dim Dict As New Dictionary(Of Integer, String)
        Dim cntr, cntr12 As Integer
        cntr = 0 : cntr12 = 0
        Dim delimiter As Char() = {"*"c}

        ' Two connections are used because CnL keeps the company reader open while CmdL2 runs its
        ' own commands on CnL1.
        Dim CnL As New SqlConnection(CnString)
        CnL.Open()
        Dim CmdL As New SqlCommand
        Dim DRL As SqlDataReader


        Dim CnL1 As New SqlConnection(CnString)
        Dim DRL1 As SqlDataReader
        Dim DS1 As New DataSet
        CnL1.Open()
        Dim DR1 As DataRow
        Dim FY1 As Integer

        Dim CmdL2 As New SqlCommand
        CmdL.Connection = CnL
        CmdL2.Connection = CnL1

        Try
            Dim NOW1 = Now
            Dim DAY1 As String = " "
            Dim MON1 As String = " "
            Dim GLACCESS1 As String = "0"
            ' VAR1 is rebuilt for each company and year before use. VAR2 carries the name, cut to
            ' its first 50 characters, plus the fixed arguments passed to spglno.
            Dim VAR1 As String = "'" + Str(G_Company) + "','" + Str(G_FY)
            Dim VAR2 As String = "','" + MkSQLStr(Mid(TBName.Text, 1, 50)) + "','D','O','3','2' ,'','','','',''"

            SqlStr = "select * from company order by company"
            CmdL.CommandText = SqlStr
            DRL = CmdL.ExecuteReader()

            cntr = 0
            Do While DRL.Read

                PrevCompany = DRL("company")
                FY1 = GetFY(PrevCompany, Now, "")
                ' TOP 1 with ORDER BY fy returns only the earliest year, so the inner loop runs at
                ' most once for each company.
                If ExecuteSQLDs(DS1, "select top 1 * from finyear where company=" & PrevCompany & " order by fy", "fy", 10000000, 0, "org") = True Then

                    For I As Integer = 0 To DS1.Tables("fy").Rows.Count - 1
                        FY1 = DS1.Tables("fy").Rows(I).Item("fy")
                        VAR1 = "'" + Str(PrevCompany) + "','" + Str(FY1)
                        ' spglno returns the new account number through @GLACTNO, and the batch
                        ' selects it as column glac for the reader.
                        CmdL2.CommandText = "set nocount on DECLARE @GLACTNO NUMERIC exec spglno " & VAR1 & VAR2 & ",@GLACTNO OUT,'Y','" & MkSQLStr(TBGSTIN.Text) & "'  select glac=@glactno set nocount off"
                        DRL1 = CmdL2.ExecuteReader()

                        If DRL1.Read Then
                            ' dbo.findactnum turns glac, together with that year and the current
                            ' date, into the account number stored in Dict.
                            DR1 = GetDR("declare @glac int set @glac= dbo.findactnum(" & DRL1("glac") & "," & FY1 & ",getdate()) select glac=@glac", 0, 1000000)
                            cntr = cntr + 1
                            Dict.Add(cntr, PrevCompany & (delimiter) & DR1("glac") & delimiter & FY1)
                        End If
                        ' The reader is closed before the next company's command runs on the same
                        ' connection.
                        DRL1.Close()
                    Next
                End If
            Loop

        Catch ex As Exception
            ' A failure here shows its message, and pass 2 still links whatever entries were
            ' collected before it.
            MsgBox("Step 1: " & ex.Message)
        End Try

        Try

            cntr12 = 0

            For i As Integer = 1 To cntr
                ' Splitting on '*' gives company, account and fy, e.g. "2*740*3" becomes
                ' {"2","740","3"}.
                Array_Cols = Dict(i).Split(delimiter)

                If Val(Array_Cols(0)) = 1 Then

                    ' A transaction wraps the max-plus-one insert so company 1's account gets the
                    ' next linkid. The query below reads that linkid into cntr12.
                    CmdL2.CommandText = "begin transaction declare @lid numeric select @lid=max(linkid) from linker insert into linker (company,actnum,linkid,fy) values (1," & Array_Cols(1) & ",isnull(@lid,0) + 1 ," & Array_Cols(2) & ") commit transaction"
                    CmdL2.ExecuteNonQuery()
                    CmdL2.CommandText = "select linkid from linker where company = 1 and actnum = " & Array_Cols(1)
                    DRL1 = CmdL2.ExecuteReader()
                    If DRL1.Read Then
                        cntr12 = DRL1("linkid")
                    End If
                    DRL1.Close()

                End If
                ' If linker has no row for this company, account and cntr12, one is inserted;
                ' otherwise actnum is updated for that linkid and company. Return ends the batch
                ' before the e_error label, which raises 'Error in linker'.
                CmdL2.CommandText = "if not exists (select linkid from linker where company = " & Array_Cols(0) & " and actnum = " & Array_Cols(1) & " and linkid=" & Str(cntr12) & ") begin " & " insert into linker (linkid,company,actnum,fy) values (" & Str(cntr12) & "," & Array_Cols(0) & "," & Array_Cols(1) & "," & Array_Cols(2) & ") if @@error<>0 goto e_error end " & " else begin " & " update linker set actnum = " & Array_Cols(1) & " where linkid = " & cntr12 & " and company = " & Array_Cols(0) & " if @@error <> 0 goto e_error end " & "return" & " e_error: " & "raiserror('Error in linker',16,-1)"
                CmdL2.ExecuteNonQuery()

            Next

        Catch ex As Exception
            MsgBox("Step 2: " & ex.Message)
        Finally
            CnL1.Dispose() : CnL.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' A blank name or a state that does not resolve stops the save. PW is a fresh 6-character
    ''' value, but in edit mode it only replaces a stored pw that is blank.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        If TBName.Text = "" Then
            MsgBox("The name can not be empty") : Exit Sub
        End If
        Dim PW As String = GenRand(6)
        TBState.RefreshDRV()
        If IsNothing(TBState.DRV) = True Then
            MsgBox("Invalid State Name") : Exit Sub
        End If

        Try

            If EditMode = "edit" Then


                ' Any answer other than Yes, including Cancel, leaves the form in edit mode with
                ' nothing written.
                If MsgBox("Can this changes be effected", MsgBoxStyle.YesNoCancel, "Save!") <> MsgBoxResult.Yes Then : Exit Sub : End If
                PbName.RefreshDRV()
                ' SSSS is a marker that sits right before WHERE. It is replaced below either with
                ' the commission columns or with a space, so unchecked commission leaves the
                ' stored rate tables and ledger account as they are.
                SQL = "begin transaction update gcompany set " & _
                    "name='" & MkSQLStr(TBName.Text) & _
                    "',add1='" & MkSQLStr(TBAdd1.Text) & _
                    "',add2='" & MkSQLStr(TBAdd2.Text) & _
                    "',add3='" & MkSQLStr(TBAdd3.Text) & _
                    "',city='" & MkSQLStr(TBCity.Text) & _
                    "',state='" & MkSQLStr(TBState.DRV("name")) & _
                    "',pin='" & MkSQLStr(TBPin.Text) & _
                    "',contact='" & MkSQLStr(TBContactPerson.Text) & _
                    "',phone='" & MkSQLStr(TBPhone.Text) & _
                    "',fax='" & MkSQLStr(TBFax.Text) & _
                    "',email='" & MkSQLStr(TBEMail.Text) & _
                    "',profile='" & MkSQLStr(TBTerms.Text) & _
                    "',renttype=" & IIf(RentType1.Checked, 0, 1) & _
                    ",lttype=" & IIf(LTType1.Checked, 0, 1) & _
                    ",renttype1=" & GiveNull(ComboBoxRentType.SelectedValue, 0, 0) & _
                    ",gateway=" & CBGateWay.CheckState & _
                    ",onlineallowed=" & CBOnlineAllowed.CheckState & _
                    ",pw= case when ltrim(rtrim(pw))='' then '" & PW & "' else pw end " & _
                    ", gstin='" & MkSQLStr(TBGSTIN.Text) & "'" & _
                    ",stopservice=" & CBStopServices.CheckState & _
                    ",mktmgr=" & CBMKTMGR.SelectedValue & _
                    ",commeligibility=" & CheckBoxCommission.CheckState & _
                    "SSSS where comno=" & PbName.DRV("comno") & _
                    " commit transaction return e_error: rollback transaction raiserror('Error',16,-1)"
                ' Example with commission checked: the text becomes
                ' ",commeligibility=1,commratetable=<rate>,...,commglactno=<account> where
                ' comno=<selected company>".
                If CheckBoxCommission.Checked Then : SQL = SQL.Replace("SSSS", ",commratetable=" & GiveNull(PBCBCommRate.SelectedValue, 0, 0) & _
                                                                       ",commgstratetable=" & GiveNull(PBCBGSTRate.SelectedValue, 0, 0) & _
                                                                       ",commtcsratetable=" & GiveNull(PBCBTCSRate.SelectedValue, 0, 0) & _
                                                                       ",commtdsratetable=" & GiveNull(PbCBTDSRate.SelectedValue, 0, 0) & _
                                                                       ",commglactno=" & PbComboboxGL.SelectedValue) : _
                    Else : SQL = SQL.Replace("SSSS", " ")
                End If
                ExecuteSQL(SQL, 0, 999999999, "org")

            ElseIf EditMode = "new" Then
                If MsgBox("Can this Entry be added", MsgBoxStyle.YesNoCancel, "Save!") <> MsgBoxResult.Yes Then : Exit Sub : End If

                ' Raises 'Duplicate Name' when a company with this name already exists. RRRR marks
                ' the column list and SSSS the value list. Both are replaced together, so the
                ' column and value counts stay equal: five more of each when commission is
                ' checked, none when it is not.
                SQL = "set nocount on declare @cnt numeric if exists(select * from gcompany where name='" & MkSQLStr(TBName.Text) & "') begin raiserror('Duplicate Name',16,-1) return end else " & _
                    "insert into gcompany (name,add1,add2,add3,city,state,pin,contact,phone,fax,email,profile,RENTTYPE,LTTYPE,renttype1,gateway,onlineallowed,pw,gstin,stopservice,mktmgr,RRRRcommeligibility) values ('" & _
MkSQLStr(TBName.Text) & "','" & _
MkSQLStr(TBAdd1.Text) & "','" & _
MkSQLStr(TBAdd2.Text) & "','" & _
MkSQLStr(TBAdd3.Text) & "','" & _
MkSQLStr(TBCity.Text) & "','" & _
MkSQLStr(TBState.DRV("name")) & "','" & _
MkSQLStr(TBPin.Text) & "','" & _
MkSQLStr(TBContactPerson.Text) & "','" & _
MkSQLStr(TBPhone.Text) & "','" & _
MkSQLStr(TBFax.Text) & "','" & _
MkSQLStr(TBEMail.Text) & "','" & _
MkSQLStr(TBTerms.Text) & "'," & _
IIf(RentType1.Checked, 0, 1) & "," & _
IIf(LTType1.Checked, 0, 1) & "," & _
GiveNull(ComboBoxRentType.SelectedValue, 0, 0) & "," & _
CBGateWay.CheckState & "," & _
CBOnlineAllowed.CheckState & _
      ",'" & PW & "','" & MkSQLStr(TBGSTIN.Text) & "'," & CBStopServices.CheckState & "," & CBMKTMGR.SelectedValue & ", SSSS" & CheckBoxCommission.CheckState & " ) set @cnt=@@identity set nocount off select cnt=@cnt"
                If CheckBoxCommission.Checked Then : SQL = SQL.Replace("SSSS", GiveNull(PBCBCommRate.SelectedValue, 0, 0) & _
                    "," & GiveNull(PBCBGSTRate.SelectedValue, 0, 0) & _
                    "," & GiveNull(PBCBTCSRate.SelectedValue, 0, 0) & _
                    "," & GiveNull(PbCBTDSRate.SelectedValue, 0, 0) & _
                    "," & PbComboboxGL.SelectedValue & ",") : SQL = SQL.Replace("RRRR", "commratetable,commgstratetable,commtcsratetable,commtdsratetable,commglactno,")
                Else : SQL = SQL.Replace("SSSS", " ") : SQL = SQL.Replace("RRRR", " ")
                End If
                ' OpenGL runs only if the insert returns without an exception. Either failure
                ' shows its message, and the reset below still runs.
                Try
                    ExecuteSQL(SQL, 0, 999999999, "org")

                    OpenGL()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
            ' Leaves edit mode, locks the fields, reloads the company list and refills the fields
            ' from the picker, then clears the picker text.
            EditMode = ""
            CancelEdit()
            FillComboCompany()
            FillTB()
            PbName.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonCancel1_Click(sender As Object, e As EventArgs) Handles ButtonCancel1.Click
        CancelEdit()
    End Sub

    ''' <summary>
    ''' The field KeyDown handlers chain the fields: Enter moves to the next field and Escape to the
    ''' previous one. Escape on the name cancels the edit instead.
    ''' </summary>
    Private Sub TBName_KeyDown(sender As Object, e As KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBAdd1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            CancelEdit()
        End If

    End Sub

    Private Sub TBAdd1_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAdd1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBAdd2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBName.Focus()
        End If
    End Sub

    Private Sub TBAdd2_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAdd2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBAdd3.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdd1.Focus()
        End If
    End Sub

    Private Sub TBAdd3_KeyDown(sender As Object, e As KeyEventArgs) Handles TBAdd3.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBCity.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdd2.Focus()
        End If
    End Sub

    Private Sub TBCity_KeyDown(sender As Object, e As KeyEventArgs) Handles TBCity.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBState.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdd3.Focus()
        End If
    End Sub

    Private Sub TBState_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            TBPin.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBCity.Focus()
        End If
    End Sub

    Private Sub TBPIN_KeyDown(sender As Object, e As KeyEventArgs) Handles TBPin.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBContactPerson.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBState.Focus()
        End If

    End Sub

    Private Sub TBContactPerson_KeyDown(sender As Object, e As KeyEventArgs) Handles TBContactPerson.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBPhone.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBPin.Focus()
        End If

    End Sub

    Private Sub TBPhone_KeyDown(sender As Object, e As KeyEventArgs) Handles TBPhone.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBFax.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBContactPerson.Focus()
        End If

    End Sub

    Private Sub TBFax_KeyDown(sender As Object, e As KeyEventArgs) Handles TBFax.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBEMail.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBPhone.Focus()
        End If

    End Sub

    Private Sub TBEMail_KeyDown(sender As Object, e As KeyEventArgs) Handles TBEMail.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBTerms.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBFax.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Tab from the terms box jumps straight to Save.
    ''' </summary>
    Private Sub TBTerms_KeyDown(sender As Object, e As KeyEventArgs) Handles TBTerms.KeyDown
        If e.KeyCode = Keys.Tab Then
            ButtonSave.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBEMail.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the rent panel and disables the category and company-editing controls so the selected
    ''' company stays fixed while the grid is edited. Setting RentEdit before FillDGV lets the grid
    ''' load.
    ''' </summary>
    Private Sub ButtonEditRentSetting_Click(sender As Object, e As EventArgs) Handles ButtonEditRentSetting.Click
        GroupBox3.Visible = True
        ComboBoxCategories.Enabled = False
        ComboBoxCategory.Enabled = False
        TBName.Enabled = False
        ButtonNew.Enabled = False
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = False
        ButtonCancel1.Enabled = False
        ComboBoxFoodPlan.Focus()
        RentEdit = True
        FillDGV()
    End Sub

    ''' <summary>
    ''' Closes the rent panel, re-enables browsing and New/Edit, and clears RentEdit so food-plan
    ''' changes stop reloading the grid.
    ''' </summary>
    Private Sub ButtonCancelEdit_Click(sender As Object, e As EventArgs) Handles ButtonCancelEdit.Click
        RentEdit = False
        GroupBox3.Visible = False
        ComboBoxCategories.Enabled = True
        ComboBoxCategory.Enabled = True
        PbName.Enabled = True
        ButtonNew.Enabled = True
        ButtonEdit.Enabled = True
        ButtonSave.Enabled = False
        ButtonCancel1.Enabled = False
        PbName.TXTSelection.Focus()

    End Sub

    Private Sub ComboBoxFoodPlan_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxFoodPlan.KeyDown
        If e.KeyCode = Keys.Enter Then
            DGV1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid for the newly chosen plan. FillDGV does nothing unless the rent panel is
    ''' open.
    ''' </summary>
    Private Sub ComboBoxFoodPlan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxFoodPlan.SelectedIndexChanged
        FillDGV()
    End Sub

    Private Sub DGV1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        ComingFromEdit = True

    End Sub

    ''' <summary>
    ''' On Enter the current cell moves by the column rules below. Any exception raised while
    ''' moving, such as an index outside the grid, is swallowed by the empty Catch.
    ''' </summary>
    Private Sub DGV1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DGV1.KeyPress
        Try
            If Asc(e.KeyChar) = 13 Then
                Dim A As DataGridViewCell = DGV1.CurrentCell
                If A.ColumnIndex < 4 Then 'Charge
                    DGV1.CurrentCell = DGV1(A.ColumnIndex + 1, A.RowIndex - 1)
                Else

                    ' Rows.Count - 2 tests whether the current row lies before the last grid row.
                    If DGV1.CurrentCell.RowIndex <= DGV1.Rows.Count - 2 Then 'Charge
                        DGV1.CurrentCell = DGV1(1, A.RowIndex)
                    Else
                        Beep()
                    End If
                End If
                A = Nothing

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Replaces the selected company's settings for the current plan. Empty cells are set to 0, and
    ''' one insert per grid row is appended after a delete, all in one transaction. For example,
    ''' three wings give one delete and three inserts, and any insert error jumps to e_error, which
    ''' rolls back. Val turns "1500.00" into 1500.
    ''' </summary>
    Private Sub ButtonSaveToDatabase_Click(sender As Object, e As EventArgs) Handles ButtonSaveToDatabase.Click
        If MsgBox("Can these changes be effected?", MsgBoxStyle.YesNo + vbQuestion, "Updation") = MsgBoxResult.No Then : Exit Sub : End If
        Dim SQL1 As String = ""
        For I As Integer = 0 To DGV1.Rows.Count - 1
            For j As Integer = 0 To 5
                If IsNothing(DGV1.Item(j, I).Value) Then : DGV1.Item(j, I).Value = 0 : End If
            Next


            SQL1 = SQL1 & " insert into gcomset (comno,wingno,rent1,rent2,discount,sc,fptype) values (" & _
                PbName.DRV("comno") & "," & DGV1.Rows(I).Cells(5).Value & "," & _
                Val(GiveNull(DGV1.Rows(I).Cells(1).Value, 0, 0)) & "," & _
            Val(GiveNull(DGV1.Rows(I).Cells(2).Value, 0, 0)) & "," & _
Val(GiveNull(DGV1.Rows(I).Cells(3).Value, 0, 0)) & "," & _
Val(GiveNull(DGV1.Rows(I).Cells(4).Value, 0, 0)) & "," & _
            ComboBoxFoodPlan.SelectedValue & ") if @@error<>0 goto e_error "

        Next
        SQL = "begin transaction  delete from gcomset where comno=" & PbName.DRV("comno") & " and fptype=" & ComboBoxFoodPlan.SelectedValue & SQL1 & " commit transaction return e_error: rollback transaction raiserror('Error',16,-1)"
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim CMD As New SqlClient.SqlCommand(SQL, CN)
            CMD.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Gives every company a new random 6-character pw. The label shows the company just updated,
    ''' and DoEvents lets the form repaint during the loop.
    ''' </summary>
    Private Sub ButtonGEnPw_Click(sender As Object, e As EventArgs) Handles ButtonGEnPw.Click
        Dim PW As String

        ExecuteSQLDs(DS, "select * from gcompany", "1", 10000000, 0, "org")

        For I = 0 To DS.Tables("1").Rows.Count - 1
            PW = GenRand(6)
            ExecuteSQL("update gcompany set pw='" & PW & "' where comno=" & DS.Tables("1").Rows(I).Item("comno"), 0, 999999999, "org")
            Label13.Text = DS.Tables("1").Rows(I).Item("name")
            Application.DoEvents()
        Next
        MsgBox("Done")
    End Sub

    ''' <summary>
    ''' Lower-cases every stored email first, then prints with the same category filter as
    ''' FillComboCompany. Index 6 names gcompany.mktmgr because the join with mktmgr would make a
    ''' bare mktmgr column ambiguous. RBName chooses ordering by company name or by manager name.
    ''' The report gets its query through G_Cry, and the action is logged in acclog.
    ''' </summary>
    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ExecuteSQL("update gcompany set email=lower(email)", 0, 999999999, "org")
        Dim S1 As String = ""
        Select Case ComboBoxCategory.SelectedIndex
            Case 0 : S1 = "1=1"
            Case 1 : S1 = "state='" & MkSQLStr(Trim(ComboBoxCategories.Text)) & "'"
            Case 2 : S1 = "city='" & MkSQLStr(Trim(ComboBoxCategories.Text)) & "'"
            Case 3 : S1 = "add3='" & MkSQLStr(Trim(ComboBoxCategories.Text)) & "'"
            Case 4 : S1 = "add2='" & MkSQLStr(Trim(ComboBoxCategories.Text)) & "'"
            Case 5 : S1 = "add1='" & MkSQLStr(Trim(ComboBoxCategories.Text)) & "'"
            Case 6 : S1 = "gcompany.mktmgr=" & CBMKTMGR.SelectedValue

        End Select
        SQL = "select '.'+gcompany.name+'.' name1,*,mktmgr.name mktmgrname from gcompany join mktmgr on mktmgr.ctrlno=gcompany.mktmgr where " & S1 & " order by " & IIf(RBName.Checked, "gcompany.name", "mktmgrname")
        PbName.GetData()
        ExecuteSQL("insert into acclog (narration,txntype) values ('Client Company Database -Printed',103)", 0, 999999999, "org")
        With G_Cry
            .CryNo = 99
            .Crystr = SQL
            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' The picker raises its own KeyDown1 event with ByRef arguments. Enter and Escape here
    ''' continue the field chain around the state box.
    ''' </summary>
    Private Sub TBState_KeyDown1(ByRef sender As Object, ByRef e As KeyEventArgs) Handles TBState.KeyDown1
        If e.KeyCode = Keys.Enter Then
            TBPin.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBCity.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the company picker moves to Edit after refreshing the picker's current row.
    ''' </summary>
    Private Sub PbName_KeyDown1(ByRef sender As Object, ByRef e As KeyEventArgs) Handles PbName.KeyDown1
        PbName.RefreshDRV()
        If e.KeyCode = Keys.Enter Then : ButtonEdit.Focus() : End If


    End Sub

    ''' <summary>
    ''' Each change of the picker's text redisplays the details of the row it now points to.
    ''' </summary>
    Private Sub PbName_TextChanged1(ByRef sender As Object, ByRef e As EventArgs) Handles PbName.TextChanged1
        FillTB()
    End Sub

    ''' <summary>
    ''' Passes the selected company number through G_BCtrlno with G_TypeID 3 and opens the dialog
    ''' only when that number is not 0.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        G_TypeID = 3
        PbName.RefreshDRV()
        G_BCtrlno = PbName.DRV("comno")

        If G_BCtrlno <> 0 Then
            Frm_StoreScanBills.ShowDialog()
        End If


    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        G_TypeID = 3
        G_BCtrlno = PbName.DRV("comno")

        If G_BCtrlno <> 0 Then
            Frm_storeBillsView.ShowDialog()
        End If

    End Sub

    Private Sub PbName_Load(sender As Object, e As EventArgs) Handles PbName.Load

    End Sub

    ''' <summary>
    ''' GroupBox5 is tinted while enabled, which happens during New and Edit, so the editable area
    ''' stands out.
    ''' </summary>
    Private Sub GroupBox5_EnabledChanged(sender As Object, e As EventArgs) Handles GroupBox5.EnabledChanged
        If GroupBox5.Enabled = True Then
            GroupBox5.BackColor = Color.Moccasin
        Else
            GroupBox5.BackColor = Me.BackColor
        End If

    End Sub

    Private Sub GroupBox5_Enter(sender As Object, e As EventArgs) Handles GroupBox5.Enter

    End Sub

    Private Sub PbtbList1_Load(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' GroupBox6 holds the commission rate and ledger combos, and the saves write them only while
    ''' this box is checked.
    ''' </summary>
    Private Sub CheckBoxCommission_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCommission.CheckedChanged
        GroupBox6.Visible = CheckBoxCommission.Checked
    End Sub
End Class
