' Maintains each hotel's rate periods (start and end date rows in ta_rateperiod) and links an
' outlet to a service tax GL account. The outlet and city combos, plus an optional travel-agent
' filter, pick the hotels listed by GetHotels, and the chosen hotel drives BRefresh, which loads
' that hotel's periods into DGV1. The New, Edit, Save, Update and Cancel routines switch buttons
' and date pickers between browsing and editing. BNew starts a period on the day after the last
' listed period ends, so periods follow each other without gaps. All lookups share one DataSet and
' are read back by table name.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_TA_RatePeriod
    Dim DS As New DataSet
    ''' <summary>
    ''' Set only while Load binds the outlet and city lists.
    ''' </summary>
    Dim Starting As Boolean
    ''' <summary>
    ''' Set by GetFirst to True when the selected hotel has no periods yet.
    ''' </summary>
    Dim First As Boolean
    ''' <summary>
    ''' Counts the selected hotel's periods; if no row is read, First keeps its previous value.
    ''' </summary>
    Public Sub GetFirst()
        Using Conn As New SqlConnection(CnString)
            Conn.Open()
            Dim str As String
            str = "select count(*) cnt from ta_rateperiod where hotelno=@hotelno"
            Dim Cmd As New SqlCommand(str, Conn)
            Cmd.Parameters.AddWithValue("@hotelno", CB_Hotel.SelectedValue)
            Dim dr As SqlDataReader = Cmd.ExecuteReader
            If dr.Read Then
                First = dr("cnt") = 0
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Browsing state, also used after a save or update. The date pickers are disabled and the grid
    ''' is enabled.
    ''' </summary>
    Public Sub BCancel()
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True

        ' Nothing in this form enables this picker again, so the start date is only ever set by
        ' code.
        DateTimePicker1.Enabled = False
        DateTimePicker2.Enabled = False
        DGV1.Enabled = True
        DGV1.Focus()
    End Sub
    Public Sub BNew()
        GetFirst()
        If First Then
            ' The first period of a hotel starts at this fixed date.
            DateTimePicker1.Value = #1/1/2000#
        Else
            ' Chains from the last grid row, which is the latest period because BRefresh orders by
            ' sdt; for example, a last end of 31 Mar 2024 gives a start of 1 Apr 2024.
            DateTimePicker1.Value = DateAdd(DateInterval.Day, 1, DGV1.Rows(DGV1.Rows.Count - 1).Cells("edt").Value)
        End If
        DateTimePicker2.Value = Now
        DGV1.Enabled = False
        DateTimePicker2.Enabled = True
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        DateTimePicker2.Focus()
    End Sub
    Private Sub BSave()
        ' The end must be strictly later than the start; equal dates are rejected.
        If Not DateTimePicker2.Value > DateTimePicker1.Value Then
            MsgBox("Inconsistant dates")
            Exit Sub
        End If
        Dim Val As String = CB_Hotel.SelectedValue & ",'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "','" & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & "'"
        Dim str As String
        ' The insert runs between set nocount on and off and ends with a select; ExecuteSQL's
        ' return value is not used here.
        str = " set nocount on  insert into ta_rateperiod(hotelno,sdt,edt) values (" & Val & ") set nocount off select cnt=ident_current('sttable') "
        ExecuteSQL(str, 0, 999999999, "org")
        ' Refreshing first makes the new period the last grid row, so the BNew that follows starts
        ' the next period right after it.
        BRefresh()
        BCancel()
        BNew()
    End Sub
    Public Sub BEdit()
        GetFirst()
        If First Then
            ' A hotel with no periods has none to edit, so editing does not begin.
            DateTimePicker1.Value = #1/1/2000#
            Exit Sub
        Else
            ' Only the end date can change, because the start picker stays disabled.
            DateTimePicker1.Value = CDate(DGV1.CurrentRow.Cells("sdt").Value)

        End If
        DateTimePicker2.Value = CDate(DGV1.CurrentRow.Cells("edt").Value)
        DGV1.Enabled = False
        DateTimePicker2.Enabled = True
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        DateTimePicker2.Focus()
    End Sub
    Public Sub BUpdate()
        If Not DateTimePicker2.Value > DateTimePicker1.Value Then
            MsgBox("Inconsistant dates")
            Exit Sub
        End If
        Dim str As String = ""
        ' The row is chosen by the ctrlno of the grid's current row, and dates are written as dd
        ' MMM yyyy literals.
        str = "update ta_rateperiod set sdt='" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & _
            "',edt='" & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & _
            "' where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value
        ' A failure only shows a message, and the steps below still run.
        Try
            ExecuteSQL(str, 0, 999999999, "org")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs the ta_updtperiodtable procedure after every update attempt, even when the update
        ' above failed.
        str = "exec ta_updtperiodtable"
        Try
            ExecuteSQL(str, 0, 999999999, "org")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        BRefresh()
        BCancel()
    End Sub
    Public Sub BRefresh()
        ' The Starting check keeps hotel-combo events raised during Load from querying.
        If Starting Then Exit Sub
        ' An empty hotel list or a missing selection clears the grid.
        If CB_Hotel.Items.Count <= 0 Then
            DGV1.DataSource = Nothing
            Exit Sub
        End If
        If IsNothing(CB_Hotel.SelectedValue) Then
            DGV1.DataSource = Nothing
            Exit Sub
        End If
        Try
            ' Ordering by sdt is what lets BNew treat the last row as the latest period.
            ExecuteSQLDs(DS, "select * from ta_rateperiod where hotelno=" & CB_Hotel.SelectedValue & _
                            " order by sdt", "1", 10000000, 0, "org")
            ' Only the designer's sdt, edt and ctrlno columns are shown, each bound to the field
            ' of the same name.
            DGV1.AutoGenerateColumns = False
            DGV1.Columns("sdt").DataPropertyName = "sdt"
            DGV1.Columns("edt").DataPropertyName = "edt"
            DGV1.Columns("ctrlno").DataPropertyName = "ctrlno"
            DGV1.Columns("sdt").DefaultCellStyle.Format = "dd MMM yyyy"
            DGV1.Columns("edt").DefaultCellStyle.Format = "dd MMM yyyy"
            DGV1.DataSource = DS.Tables("1")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the city combo and selects its first entry; Load may then restore a saved index.
    ''' </summary>
    Public Sub GetCity()
        ExecuteSQLDs(DS, "select * from ta_city order by cityname", "c", 10000000, 0, "org")
        With CB_City
            .DataSource = DS.Tables("c")
            .DisplayMember = "cityname"
            .ValueMember = "ctrlno"
        End With
        SetIndex(CB_City, 0)
    End Sub
    Public Sub GetHotels()
        If Starting Then Exit Sub
        ' Unchecked lists hotels with notravelagent=0. Checked lists those with notravelagent=1
        ' that belong to the travel agent in ComboBoxTA.
        If CheckBox1.CheckState = CheckState.Unchecked Then
            ExecuteSQLDs(DS, "select * from ta_hotel where toutlet=" & ComboBoxOutlet.SelectedValue & " and citycode=" & CB_City.SelectedValue & " and notravelagent=0", "hotel", 10000000, 0, "org")
        Else
            ExecuteSQLDs(DS, "select * from ta_hotel where toutlet=" & ComboBoxOutlet.SelectedValue & " and citycode=" & CB_City.SelectedValue & " and notravelagent=1" & " and travelagent=" & ComboBoxTA.SelectedValue, "hotel", 10000000, 0, "org")
        End If

        With CB_Hotel
            .DataSource = DS.Tables("hotel")
            .DisplayMember = "hotelname"
            .ValueMember = "ctrlno"
        End With
        ' Selecting index 0 changes the hotel combo's selection, which can raise its handler and
        ' so BRefresh.
        SetIndex(CB_Hotel, 0)
    End Sub


    Private Sub Frm_TA_RatePeriod_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_TA_RatePeriod_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form once it has closed.
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TA_RatePeriod_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The Starting flag makes GetHotels, BRefresh and the combo change handlers return early
        ' while the desk and city lists are being bound; the hotels are listed once both are (with a city to list them for).
        Starting = True
        ExecuteSQLDs(DS, "select * from toutlet", "outlet", 10000000, 0, "org")
        With ComboBoxOutlet
            .DataSource = DS.Tables("outlet")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        ' Restores the outlet index that the outlet handler stores with SetCatelog under key 1.
        SetIndex(ComboBoxOutlet, CInt(GetCatelog(Me, 1, 0)))
        GetCity()
        SetIndex(CB_City, CInt(GetCatelog(Me, 2, 0)))
        Starting = False
        ' Hotels are listed only when a city is selected; BRefresh then clears or fills the grid
        ' for the current hotel.
        If Not IsNothing(CB_City.SelectedValue) Then GetHotels()
        BRefresh()
    End Sub

    Private Sub ButtonRefresh_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    Private Sub ButtonCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCancel.Click
        BCancel()
    End Sub

    Private Sub ButtonEdit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEdit.Click
        BEdit()
    End Sub

    Private Sub ButtonUpdate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    ''' <summary>
    ''' Saves the new outlet index and reloads the hotels for the new outlet.
    ''' </summary>
    Private Sub ComboBoxOutlet_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        If Starting Then Exit Sub
        SetCatelog(Me, 1, ComboBoxOutlet.SelectedIndex, "NIL")
        GetHotels()
    End Sub

    Private Sub CB_City_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_City.SelectedIndexChanged
        If Starting Then Exit Sub
        ' Saves the city index under key 2 for the next Load, then reloads the hotels and the
        ' periods.
        SetCatelog(Me, 2, CB_City.SelectedIndex, "NIL")
        GetHotels()
        BRefresh()
    End Sub

    Private Sub ButtonNew_Click(sender As System.Object, e As System.EventArgs) Handles ButtonNew.Click
        BNew()
    End Sub

    Private Sub ButtonSave_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSave.Click
        BSave()
    End Sub

    ''' <summary>
    ''' Has no Starting check of its own; BRefresh makes that check itself.
    ''' </summary>
    Private Sub CB_Hotel_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_Hotel.SelectedIndexChanged
        BRefresh()
    End Sub

    ''' <summary>
    ''' Gives the selected outlet a service tax GL account. It finds or creates the account for the
    ''' outlet's company and financial year, then stores the account number on the outlet.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If ComboBoxOutlet.SelectedIndex < 0 Then Exit Sub
        Dim Drv As DataRowView = ComboBoxOutlet.SelectedItem
        ' A nonzero servicetaxac means the outlet already has an account, and nothing is changed.
        If GiveNull(Drv("servicetaxac"), 0, 0) <> 0 Then
            MsgBox("The selected Outlet is already connected to a Service Tax GL Account")
            Exit Sub
        End If
        m_Company = Drv("company")
        m_Fy = GetFY(m_Company, Now, "")
        Dim Dr As DataRow
        Dim GLDesc As String = "TT A/C Service Tax Account - Hotels"
        Dim glac As Integer = 0
        ' Looks up the account by its fixed description in the current financial year and returns
        ' its number as cnt, or 0 when none exists.
        Dr = GetDR("if exists (select * from glprimld where cgp_desc='" & GLDesc & "' and fy=" & m_Fy & ") " & _
                   "select cnt=cgp_actno from glprimld where cgp_desc='" & GLDesc & "' and fy=" & m_Fy & " else select cnt=0", 0, 1000000)
        If Not IsNothing(Dr) Then
            glac = Dr("cnt")
        End If
        If glac = 0 Then
            Dim str As String = m_Company & "," & m_Fy & ",'" & GLDesc & "','','','23','3' ,'','','','',''"
            ' Creates the account through spglno and reads the new number back from its OUT
            ' parameter as glac.
            Dr = GetDR("set nocount on DECLARE @GLACTNO NUMERIC exec spglno " & str & ",@GLACTNO OUT,'N'  select glac=@glactno set nocount off", 0, 1000000)
            If Not IsNothing(Dr) Then
                glac = Dr("glac")
            End If
        End If
        ' A zero here means both the lookup and the creation gave no account.
        If glac = 0 Then
            MsgBox("Not able to get the GL account..New Hotel updating Failed")
            Exit Sub
        End If

        Dim strin As String = "update toutlet set servicetaxac=" & glac & " where outlet=" & Drv("outlet")
        ExecuteSQL(strin, 0, 999999999, "org")
        MsgBox("Account opened successfully")
    End Sub

    Private Sub DateTimePicker2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker2.ValueChanged

    End Sub

    ''' <summary>
    ''' Only shows or hides the travel-agent combo; the hotel list is not reloaded until the outlet
    ''' or city changes.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ComboBoxTA.Visible = CheckBox1.Checked
    End Sub
End Class
