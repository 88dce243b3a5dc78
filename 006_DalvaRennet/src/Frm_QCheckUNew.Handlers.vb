' Builds and drives a check-in form whose combos, lookups and grids all draw from one shared
' DataSet, DS, filled during Load. Load must run before the other handlers, because they read
' tables it creates ("rg" is the exception and is created on demand). Load sets Started last,
' which the care-of checkbox handler waits for. TabControl1 moves the user through three stages.
' The second stage recalculates rent only while FirstTimeTab2Selected is False, and the guest tab,
' guest selection and the ID-type Escape key all clear that flag again. Most remaining handlers
' chain Return forward and Escape back through the entry fields.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_QCheckUNew

    ''' <summary>
    ''' DS is replaced with a new DataSet before any query fills it, so each table below is created
    ''' fresh for this form instance.
    ''' </summary>
    Private Sub Frm_QCheckUNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DS = New DataSet
        ' The room number is bound as a parameter. If no room row matches, LabelRoomNo keeps
        ' whatever text it already had.
        Dim RoomDR As DataRow = GetDRParams("select * from room where rno=@rno", New SqlParameter("@rno", Q_RNo))
        If Not IsNothing(RoomDR) Then LabelRoomNo.Text = RoomDR("rnoa").ToString.Trim
        ExecuteSQLDs(DS, "select * from renttype order by name", "rtype", 10000000, 0, "org")
        ComboBoxRentType.DataSource = DS.Tables("rtype")
        ComboBoxRentType.DisplayMember = "name"
        ComboBoxRentType.ValueMember = "ctrlno"
        ExecuteSQLDs(DS, "select * from gfoodplan order by name", "foodplan", 10000000, 0, "org")
        ComboBoxFoodPlan.DataSource = DS.Tables("foodplan")
        ComboBoxFoodPlan.DisplayMember = "name"
        ' The CASE in the ORDER BY puts 'Indian' first and sorts the rest by name. So when that
        ' row exists it is index 0, and the grid's Enter/Insert handling treats only SelectedIndex
        ' > 0 as a nationality needing passport details.
        ExecuteSQLDs(DS, "select name from nationality order by case when name='Indian' then 0 else 1 end,name", "nation", 10000000, 0, "org")
        ComboBoxNationality.DisplayMember = "name"
        ComboBoxNationality.DataSource = DS.Tables("nation")
        ' The UNION adds a pseudo-row with ctrlno 0 named 'No Marketing Manager', sorted
        ' alphabetically among the real managers. Setting SelectedValue to 0 makes that row the
        ' default choice.
        ExecuteSQLDs(DS, "select ctrlno,name from mktmgr union select 0,'No Marketing Manager' order by name", "mm", 10000000, 0, "org")
        CBMGR.DataSource = DS.Tables("mm")
        CBMGR.DisplayMember = "name"
        CBMGR.ValueMember = "ctrlno"
        CBMGR.SelectedValue = 0
        ' Auto-bill items are limited to one outlet, taken from the g_autobilloutlet setting. A
        ' missing setting becomes 0 through GiveNull and Val. Only rows whose status is a single
        ' space and norate is 'Y' are listed. The Using block disposes the adapter once it has
        ' filled the "autoitem" table.
        Using da As New SqlDataAdapter("select * from kitmast_v where outlet=@outlet and status=' ' and norate='Y' order by name", CnString)
            da.SelectCommand.Parameters.AddWithValue("@outlet", Val(GiveNull(RSSETTING("g_autobilloutlet"), 0, 0)))
            da.Fill(DS, "autoitem")
        End Using
        ComboBoxAutoBillItem.DataSource = DS.Tables("autoitem")
        ComboBoxAutoBillItem.DisplayMember = "name"
        LoadCompanies()
        ExecuteSQLDs(DS, "select code,name from outlet order by name", "outlets", 10000000, 0, "org")
        ' Each outlet becomes a ListView item showing its trimmed name, with the outlet code and
        ' the text "1" as subitems. CheckBox2 later ticks or unticks all of these items together.
        For Each R As DataRow In DS.Tables("outlets").Rows
            ListView1SplitOutlets.Items.Add(R("name").ToString.Trim).SubItems.AddRange(New String() {R("code").ToString, "1"})
        Next
        ' Both salutation lists get the same four entries, and SelectedIndex 0 makes "Mr" the
        ' default for each.
        ComboBoxNGAddress.Items.AddRange(New Object() {"Mr", "Mrs", "Ms", "Dr"})
        ComboBoxCGAddress.Items.AddRange(New Object() {"Mr", "Mrs", "Ms", "Dr"})
        ComboBoxNGAddress.SelectedIndex = 0
        ComboBoxCGAddress.SelectedIndex = 0
        ' These entries are guestad column names, not captions. The refresh button and
        ' ComboBoxRGFields_SelectedIndexChanged use the chosen one as both the DisplayMember and
        ' the sort key.
        ComboBoxRGFields.Items.AddRange(New Object() {"name", "phone", "city", "email"})
        ComboBoxIDType.SelectedIndex = 0
        ' Each lookup control is given its list box, connection and query before GetData is
        ' called. The query wraps each state name in dots as name1, so "Kerala" is displayed as
        ' ".Kerala.", while ctrlno serves as the value.
        With TBNumberNGState
            .LSTWords = ListBox1
            .SHLSTBOX = True
            .CNSTR = CnString
            .SQL = "select '.' + name + '.' name1, * from states order by name"
            .DPMember = "name1"
            .VALMember = "ctrlno"
            .GetData()
        End With
        With PbtbListCGState
            .LSTWords = ListBox2
            .SHLSTBOX = True
            .CNSTR = CnString
            .SQL = "select '.' + name + '.' name1, * from states order by name"
            .DPMember = "name1"
            .VALMember = "ctrlno"
            .GetData()
        End With
        ' PbList1 lists guests from guestad keyed by cno. ButtonUpdate_Click later copies the
        ' guest's details from PbList1.DRV into the new-guest fields.
        With PbList1
            .LSTWords = ListBox3
            .SHLSTBOX = True
            .CNSTR = CnString
            .SQL = "select '.' + name + '.' name1, * from guestad order by name"
            .DPMember = "name1"
            .VALMember = "cno"
            .GetData()
        End With
        ' Grid2 gets one text column per name, with the header equal to the column name, in
        ' exactly the listed order.
        For Each C As String In New String() {"rno", "surname", "name", "nationality", "nationalitybybirth", "sex", "parentage", "pp_no", "pp_issuedate", "pp_issueplace", "pped", "doa", "port", _
            "arrivedfromport", "employed", "stayduration", "purpose", "regnno", "regndate", "regnoffice", "vtype", "vno", "vip", "vid", "visalifetime", "vvd", "lpsi", "dob", "place2p", _
            "country2p", "phoneno", "email", "addressinindia", "nativeaddress", "imagectrlno"}
            Grid2.Columns.Add(C, C)
        Next
        ' The group-details page is removed unless IsGroup is set. The passport-details page is
        ' removed on every load.
        If Not IsGroup Then TabControl3.TabPages.Remove(TabPageGroupDetails)
        TabControl3.TabPages.Remove(TabPagePassportDetails)
        ComboBoxLT.SelectedIndex = 0
        ' Arrival defaults to the current date and time and is locked. Only LinkLabel2, after its
        ' permission check, enables it again.
        DateTimePickerArrivalDate.Value = Now
        DateTimePickerArrivalDate.Enabled = False
        TbNumber2StayPeriodinDays.Text = "1"
        ' A nonzero G_RS_myCtrlNo means the check-in comes from a reservation, whose guest details
        ' and stay length prefill the fields. When the value is 0, or no reservation row is found,
        ' the defaults set above stay.
        Yes_Reserved = G_RS_myCtrlNo
        If Yes_Reserved <> 0 Then
            Dim ResDR As DataRow = GetDRParams("select * from sptbrs_v1 where myctrlno=@myctrlno", New SqlParameter("@myctrlno", Yes_Reserved))
            If Not IsNothing(ResDR) Then
                TbNumberNGName.Text = ResDR("name").ToString.Trim
                TbNumberNGAdd1.Text = ResDR("add1").ToString.Trim
                TbNumberNGAdd2.Text = ResDR("add2").ToString.Trim
                TbNumberNGAdd3.Text = ResDR("add3").ToString.Trim
                TbNumberNGCity.Text = ResDR("city").ToString.Trim
                TBNumberNGState.TXTSelection.Text = ResDR("state").ToString.Trim
                TbNumberNGPIN.Text = ResDR("pin").ToString.Trim
                TbNumberNGPhone.Text = ResDR("phone").ToString.Trim
                TbNumberNGEmail.Text = ResDR("email").ToString.Trim
                ' Stay days are counted between the date parts only, with a minimum of 1. For
                ' example, arrival on the 10th and departure on the 13th gives 3, and a same-day
                ' departure gives 0, which becomes 1.
                TbNumber2StayPeriodinDays.Text = Math.Max(1, DateDiff(DateInterval.Day, CDate(ResDR("arrivaldate")).Date, CDate(ResDR("departuredate")).Date))
            End If
        End If
        ' Started is set only after all bindings and prefills are done. Until then, CBADDCareOf
        ' changes neither save the setting nor rebuild the company address.
        Started = True
    End Sub

    ''' <summary>
    ''' Rebinds the company combo from gcompany, keyed by comno, with Populating True only while
    ''' this runs. Any existing company table is emptied before the refill. SelectedIndex -1 leaves
    ''' no company chosen, so SETCoAddress does nothing visible until a company is picked.
    ''' </summary>
    Sub LoadCompanies()
        Populating = True
        If DS.Tables.Contains("company") Then DS.Tables("company").Clear()
        ExecuteSQLDs(DS, "select * from gcompany order by name", "company", 10000000, 0, "org")
        ComboBoxCGCompanyName.DataSource = DS.Tables("company")
        ComboBoxCGCompanyName.DisplayMember = "name"
        ComboBoxCGCompanyName.ValueMember = "comno"
        ComboBoxCGCompanyName.SelectedIndex = -1
        Populating = False
    End Sub

    ''' <summary>
    ''' The package group box follows the checkbox, and MakePax runs only when the box becomes
    ''' ticked.
    ''' </summary>
    Private Sub CheckBoxIsPackage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxIsPackage.CheckedChanged
        GroupBox1.Visible = CheckBoxIsPackage.Checked
        If CheckBoxIsPackage.Checked Then MakePax()
    End Sub

    Private Sub ButtonNGNext1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNGNext1.Click
        TabControl1.SelectedIndex = 1
    End Sub

    Private Sub Button2Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2Next.Click
        TabControl1.SelectedIndex = 2
    End Sub

    Private Sub Button2Next_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button2Next.KeyDown
        If e.KeyCode = Keys.Escape Then CheckBox2.Focus()
    End Sub

    ''' <summary>
    ''' Tab 0 reuses the TabControl2 handler to set focus, which also clears FirstTimeTab2Selected.
    ''' Tab 1 runs FindRent and then CalCulateNettRent only while that flag is False, so returning
    ''' after a guest change recalculates the rent. Tab 2 guards FillGrid1 with
    ''' FirstTimeTab3Selected, but runs MakePax on every visit.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedIndex
            Case 0
                TabControl2_SelectedIndexChanged(sender, e)
            Case 1
                If Not FirstTimeTab2Selected Then
                    FirstTimeTab2Selected = True
                    FindRent()
                    CalCulateNettRent()
                End If
                TbNumber2Male.Focus()
            Case 2
                If Not FirstTimeTab3Selected Then
                    FirstTimeTab3Selected = True
                    FillGrid1()
                End If
                MakePax()
                TbNumberTravelAgentVoucher.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Clearing FirstTimeTab2Selected here forces the rent to be recalculated on the next visit to
    ''' tab 1. Focus then goes to the first control of the selected guest page: page 0 the
    ''' salutation, page 1 the refresh button, page 2 the company combo.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        FirstTimeTab2Selected = False
        If TabControl2.SelectedIndex = 0 Then ComboBoxNGAddress.Focus()
        If TabControl2.SelectedIndex = 1 Then ButtonRefreshNGComboboxGuestName.Focus()
        If TabControl2.SelectedIndex = 2 Then ComboBoxCGCompanyName.Focus()
    End Sub

    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        ModuleJALLELIN.TabHeader(sender, e, TabControl1)
    End Sub

    Private Sub TabControl2_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl2.DrawItem
        ModuleJALLELIN.TabHeader(sender, e, TabControl2)
    End Sub

    ''' <summary>
    ''' The guest table is emptied and reloaded on each refresh. A field is forced to be chosen, and
    ''' the chosen column name becomes the DisplayMember before binding, so choosing "phone" lists
    ''' guests by phone number. The hidden search controls are then shown and focused.
    ''' </summary>
    Private Sub ButtonRefreshNGComboboxGuestName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRefreshNGComboboxGuestName.Click
        If DS.Tables.Contains("rg") Then DS.Tables("rg").Clear()
        ExecuteSQLDs(DS, "select * from guestad order by name", "rg", 10000000, 0, "org")
        If ComboBoxRGFields.SelectedIndex < 0 Then ComboBoxRGFields.SelectedIndex = 0
        ComboBoxRGGuestNames.DisplayMember = ComboBoxRGFields.Text
        ComboBoxRGGuestNames.DataSource = DS.Tables("rg")
        Label21.Visible = True
        ComboBoxRGFields.Visible = True
        ComboBoxRGGuestNames.Visible = True
        ComboBoxRGGuestNames.Focus()
    End Sub

    ''' <summary>
    ''' Does nothing until the refresh button has bound the list. After that, sorting the table's
    ''' DefaultView by the chosen column keeps the list ordered by the field it displays.
    ''' </summary>
    Private Sub ComboBoxRGFields_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxRGFields.SelectedIndexChanged
        If IsNothing(ComboBoxRGGuestNames.DataSource) Then Exit Sub
        DS.Tables("rg").DefaultView.Sort = ComboBoxRGFields.Text
        ComboBoxRGGuestNames.DisplayMember = ComboBoxRGFields.Text
    End Sub

    Private Sub ComboBoxRGFields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRGFields.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxRGGuestNames.Focus()
        If e.KeyCode = Keys.Escape Then ButtonRefreshNGComboboxGuestName.Focus()
    End Sub

    ''' <summary>
    ''' Choosing a returning guest sets G_GCNo from cno and copies the guest's details into the
    ''' display labels. It also clears FirstTimeTab2Selected so that rent is recalculated for this
    ''' guest.
    ''' </summary>
    Private Sub ComboBoxRGGuestNames_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxRGGuestNames.SelectedIndexChanged
        If IsNothing(ComboBoxRGGuestNames.SelectedItem) Then Exit Sub
        Dim R As DataRowView = ComboBoxRGGuestNames.SelectedItem
        G_GCNo = R("cno")
        LabelGuestName.Text = R("name").ToString.Trim
        LabelAdd1.Text = R("add1").ToString.Trim
        LabelAdd2.Text = R("add2").ToString.Trim
        LabelAdd3.Text = R("add3").ToString.Trim
        LabelCity.Text = R("city").ToString.Trim
        LabelState.Text = R("state").ToString.Trim
        LabelPin.Text = R("pin").ToString.Trim
        LabelPhone.Text = R("phone").ToString.Trim
        LabelFax.Text = R("fax").ToString.Trim
        LabelEmail.Text = R("email").ToString.Trim
        LabelAddress.Text = R("address").ToString.Trim
        FirstTimeTab2Selected = False
    End Sub

    Private Sub ComboBoxRGGuestNames_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRGGuestNames.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxIDType.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxRGFields.Focus()
    End Sub

    Private Sub ButtonCGCompanyNameRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCGCompanyNameRefresh.Click
        LoadCompanies()
        ComboBoxCGCompanyName.Focus()
    End Sub

    ''' <summary>
    ''' From here, Return moves forward and Escape moves back through the new-guest fields:
    ''' salutation, name, address lines, city, state lookup, PIN, phone, fax, email, then ID type.
    ''' The state lookup's own handler continues the chain to PIN.
    ''' </summary>
    Private Sub ComboBoxNGAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxNGAddress.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGName.Focus()
    End Sub

    Private Sub TbNumberNGName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGName.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGAdd1.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxNGAddress.Focus()
    End Sub

    Private Sub TbNumberNGAdd1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGAdd1.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGAdd2.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGName.Focus()
    End Sub

    Private Sub TbNumberNGAdd2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGAdd2.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGAdd3.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGAdd1.Focus()
    End Sub

    Private Sub TbNumberNGAdd3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGAdd3.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGCity.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGAdd2.Focus()
    End Sub

    Private Sub TbNumberNGCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGCity.KeyDown
        If e.KeyCode = Keys.Return Then TBNumberNGState.TXTSelection.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGAdd3.Focus()
    End Sub

    Private Sub TbNumberNGPIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGPIN.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGPhone.Focus()
        If e.KeyCode = Keys.Escape Then TBNumberNGState.TXTSelection.Focus()
    End Sub

    Private Sub TbNumberNGPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGPhone.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGFax.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGPIN.Focus()
    End Sub

    Private Sub TbNumberNGFax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGFax.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGEmail.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGPhone.Focus()
    End Sub

    Private Sub TbNumberNGEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGEmail.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxIDType.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGFax.Focus()
    End Sub

    ''' <summary>
    ''' SETCoAddress fills the company address and ends by focusing the company name box. The focus
    ''' call that follows then moves focus to the salutation instead, so the order of these two
    ''' statements decides where the cursor lands.
    ''' </summary>
    Private Sub ComboBoxCGCompanyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCGCompanyName.KeyDown
        If e.KeyCode = Keys.Return Then SETCoAddress() : ComboBoxCGAddress.Focus()
    End Sub

    Private Sub ComboBoxCGAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCGAddress.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGName.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxCGCompanyName.Focus()
    End Sub

    ''' <summary>
    ''' The company fields mirror the new-guest chain. Email's Return also leads to ID type, so both
    ''' guest sources join at the ID proof fields.
    ''' </summary>
    Private Sub TbNumberCGName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGName.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGAdd1.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxCGAddress.Focus()
    End Sub

    Private Sub TbNumberCGAdd1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGAdd1.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGAdd2.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGName.Focus()
    End Sub

    Private Sub TbNumberCGAdd2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGAdd2.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGAdd3.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGAdd1.Focus()
    End Sub

    Private Sub TbNumberCGAdd3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGAdd3.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGCity.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGAdd2.Focus()
    End Sub

    Private Sub TbNumberCGCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGCity.KeyDown
        If e.KeyCode = Keys.Return Then PbtbListCGState.TXTSelection.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGAdd3.Focus()
    End Sub

    Private Sub TbNumberCGPin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGPin.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGPhone.Focus()
        If e.KeyCode = Keys.Escape Then PbtbListCGState.TXTSelection.Focus()
    End Sub

    Private Sub TbNumberCGPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGPhone.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGFax.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGPin.Focus()
    End Sub

    Private Sub TbNumberCGFax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGFax.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGEmail.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGPhone.Focus()
    End Sub

    Private Sub TbNumberCGEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGEmail.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxIDType.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGFax.Focus()
    End Sub

    ''' <summary>
    ''' Escape calls the TabControl2 handler to send focus back to the first control of the current
    ''' guest page. As a side effect it clears FirstTimeTab2Selected.
    ''' </summary>
    Private Sub ComboBoxIDType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxIDType.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberIDProofNumber.Focus()
        If e.KeyCode = Keys.Escape Then TabControl2_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub TbNumberIDProofNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberIDProofNumber.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberVehicleNumber.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxIDType.Focus()
    End Sub

    ''' <summary>
    ''' Return on the vehicle number ends the first tab's chain at the Next button, which switches
    ''' TabControl1 to index 1.
    ''' </summary>
    Private Sub TbNumberVehicleNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberVehicleNumber.KeyDown
        If e.KeyCode = Keys.Return Then ButtonNGNext1.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberIDProofNumber.Focus()
    End Sub

    Private Sub DateTimePickerArrivalDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePickerArrivalDate.KeyDown
        If e.KeyCode = Keys.Return Then DateTimePickerDepartureDate.Focus()
        If e.KeyCode = Keys.Escape Then TbNumber2StayPeriodinDays.Focus()
    End Sub

    Private Sub DateTimePickerDepartureDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePickerDepartureDate.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxNationality.Focus()
        If e.KeyCode = Keys.Escape Then DateTimePickerArrivalDate.Focus()
    End Sub

    ''' <summary>
    ''' The arrival date is unlocked only when PWCheck1 passes. Otherwise a message is shown and the
    ''' picker stays disabled.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If PWCheck1(146, 0, 0, 0) = False Then MsgBox("You are not authorised to change the Check-In Date/Time") : Exit Sub
        DateTimePickerArrivalDate.Enabled = True
        DateTimePickerArrivalDate.Focus()
    End Sub

    ''' <summary>
    ''' Return goes to CheckBox2, whose own Enter goes on to Button2Next. Escape goes back to
    ''' nationality, the same target CheckBox2 uses.
    ''' </summary>
    Private Sub ListView1SplitOutlets_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1SplitOutlets.KeyDown
        If e.KeyCode = Keys.Return Then CheckBox2.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxNationality.Focus()
    End Sub

    ''' <summary>
    ''' The list is cyan only while it has focus, and LostFocus sets it back to white.
    ''' </summary>
    Private Sub ListView1SplitOutlets_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1SplitOutlets.GotFocus
        ListView1SplitOutlets.BackColor = Color.Cyan
    End Sub

    Private Sub ListView1SplitOutlets_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1SplitOutlets.LostFocus
        ListView1SplitOutlets.BackColor = Color.White
    End Sub

End Class
