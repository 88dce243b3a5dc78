' Maintains, for each outlet, which service-tax table and calculation method apply to each service
' type, stored as rows of ta_servicetaxsetting. Load binds the outlet list, the tax-table list and
' the grid, and changing the outlet reloads the tax-table list and the grid. New and Save insert a
' row, Edit and Update change the selected row, and Cancel returns the buttons to browsing. The
' position of an item in CB_ServiceName and CB_Method is the numeric code that is stored, and Edit
' reads those codes back from hidden grid columns. The shared DataSet DS holds the tables
' "outlet", "1" and "2".
Option Compare Text

Public Class Frm_TA_STTableNoForHotelBooking
    Dim DS As New DataSet
    ''' <summary>
    ''' Stays False until Load has bound the outlet list, so BRefresh and the outlet handler do
    ''' nothing while binding raises SelectedIndexChanged.
    ''' </summary>
    Dim Started As Boolean
    Dim SQL As String


    Public Sub BRefresh()
        If Started = False Then Exit Sub
        Try
            ' Rewrites STTType 4 to 3 for ticket master rows named 'Bus Tickets'; it runs on every
            ' refresh and changes nothing once no such row remains.
            ExecuteSQL("if exists(select * from tktmaster where tktname='Bus Tickets' and STTType=4) update tktmaster set stttype=3 where tktname='Bus Tickets' and STTtYPe=4", 0, 999999999, "org")
            ' The CASE expressions turn codes into display names, for example servicetype 5 shows
            ' as Hotel Booking, method 0 as On Full Amount and any other method as On Difference.
            ' The table name comes from a subquery on sttablername, and the outlet value is joined
            ' into the SQL text.
            ExecuteSQLDs(DS, "select ctrlno,servicetype,sttableno,method,case when servicetype=0 then 'Cabs' when servicetype=1 then 'Tickets-Rly' when servicetype=2 then 'Tickets-Air' when servicetype=3 then 'Bus Tickets'  when servicetype=4 then 'Other Ticketing' when servicetype=5 then 'Hotel Booking' when servicetype=6 then 'Package Tours' else 'Unknown' end ServiceName,(select servicename from sttablername where sttableno=ta_servicetaxsetting.sttableno) STTableName, case when method=0 then 'On Full Amount' else 'On Difference' end MethodName from ta_servicetaxsetting where  outlet = " & ComboBoxOutlet.SelectedValue & " order by servicetype", "1", 10000000, 0, "org")
            DGV1.DataSource = DS.Tables("1")
            DGV1.Columns("ctrlno").Visible = False
            DGV1.Columns("servicetype").Visible = False
            DGV1.Columns("sttableno").Visible = False
            DGV1.Columns("method").Visible = False
            DGV1.Columns("ServiceName").Width = 160
            DGV1.Columns("STTableName").Width = 170
            DGV1.Columns("MethodName").Width = 100
            ' Index 4 is ServiceName, the first column left visible, so the current cell lands on
            ' a visible cell of the first row.
            If DGV1.RowCount > 0 Then DGV1.CurrentCell = DGV1.Item(4, 0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub BCancel()
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True
        CB_ServiceName.Enabled = False
        CB_STTableNo.Enabled = False
        CB_Method.Enabled = False
        DGV1.Enabled = True
    End Sub

    Public Sub BEdit()
        ' Any failing assignment below, such as a stored code with no matching combo position, is
        ' skipped and the remaining steps still run.
        On Error Resume Next
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        DGV1.Enabled = False
        CB_ServiceName.Enabled = True
        CB_STTableNo.Enabled = True
        CB_Method.Enabled = True

        ' The stored servicetype and method codes are used directly as combo positions, while the
        ' tax table is chosen by its value.
        CB_ServiceName.SelectedIndex = DGV1.CurrentRow.Cells("servicetype").Value
        CB_STTableNo.SelectedValue = DGV1.CurrentRow.Cells("sttableno").Value
        CB_Method.SelectedIndex = DGV1.CurrentRow.Cells("method").Value

        CB_ServiceName.Focus()
    End Sub

    Public Sub BUpdate()
        Dim DR As DataRow
        ' Only one setting is allowed per outlet and service type, other than the row being edited.
        DR = GetDRParams("if exists (select * from ta_servicetaxsetting where outlet=@outlet and servicetype=@servicetype and ctrlno<>@ctrlno) select cnt=1 else select cnt=0", New SqlClient.SqlParameter("@outlet", ComboBoxOutlet.SelectedValue), New SqlClient.SqlParameter("@servicetype", CB_ServiceName.SelectedIndex), New SqlClient.SqlParameter("@ctrlno", DGV1.CurrentRow.Cells("ctrlno").Value))
        ' cnt is 1 when another row already holds this service type for the outlet, and nothing is
        ' written.
        If DR("cnt") = 1 Then
            MsgBox("The Table No for the selected SericeType for this outlet has already been set")
            Exit Sub
        End If

        ' The combo positions are written back as codes, keyed by the hidden ctrlno. The grid is
        ' disabled while editing, so the current row is still the one loaded by BEdit.
        SQL = "update ta_servicetaxsetting set servicetype=" & CB_ServiceName.SelectedIndex & ",sttableno=" & CB_STTableNo.SelectedValue & ",method=" & CB_Method.SelectedIndex & " where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value
        ExecuteSQL(SQL, 0, 999999999, "org")
        BRefresh()
        ' Refreshing first reloads the grid, and BCancel then returns the buttons to browsing.
        BCancel()
    End Sub

    Public Sub BNew()
        ButtonNew.Enabled = False
        ' Save follows the form's own Enabled state rather than being switched on unconditionally.
        ButtonSave.Enabled = Me.Enabled
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False

        DGV1.Enabled = False
        CB_ServiceName.Enabled = True
        CB_STTableNo.Enabled = True
        CB_Method.Enabled = True

        SetIndex(CB_ServiceName, 0)
        SetIndex(CB_STTableNo, 0)
        SetIndex(CB_Method, 0)

        CB_ServiceName.Focus()
    End Sub

    Public Sub BSave()
        Dim DR As DataRow
        ' This check matches BUpdate's but excludes no row, because the new row has no ctrlno yet.
        DR = GetDR("if exists (select * from ta_servicetaxsetting where outlet=" & ComboBoxOutlet.SelectedValue & " and servicetype=" & CB_ServiceName.SelectedIndex & ") select cnt=1 else select cnt=0", 0, 1000000)
        If DR("cnt") = 1 Then
            MsgBox("The Table No for the selected SericeType for this outlet has already been set")
            Exit Sub
        End If
        ' ctrlno is absent from the column list, so its value comes from the database.
        SQL = "insert into ta_servicetaxsetting (outlet,servicetype,sttableno,method) values (" & ComboBoxOutlet.SelectedValue & "," & CB_ServiceName.SelectedIndex & "," & CB_STTableNo.SelectedValue & "," & CB_Method.SelectedIndex & ")"
        ExecuteSQL(SQL, 0, 999999999, "org")
        BRefresh()
        ' Calling BNew afterwards keeps the form in entry mode with its fields reset, ready for
        ' the next row.
        BNew()

    End Sub

    Private Sub Frm_TA_STTableNoForHotelBooking_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized

    End Sub
    Private Sub Frm_TA_STTableNoForHotelBooking_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_TA_STTableNoForHotelBooking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The outlets go into DS table "outlet", which backs ComboBoxOutlet for the life of the
        ' form.
        ExecuteSQLDs(DS, "select * from toutlet", "outlet", 10000000, 0, "org")

        With ComboBoxOutlet
            .DataSource = DS.Tables("outlet")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        SetIndex(ComboBoxOutlet, 0)
        ' Started is set only after binding, so the loads that the handler skipped are run here
        ' explicitly.
        Started = True
        InitSTTable()
        BRefresh()
    End Sub


    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        BCancel()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        BEdit()
    End Sub

    Sub InitSTTable()
        If ComboBoxOutlet.SelectedIndex < 0 Then Exit Sub
        Dim DRV As DataRowView = ComboBoxOutlet.SelectedItem
        ' The tax-table list is reloaded on each outlet change but is not filtered by outlet.
        ExecuteSQLDs(DS, "select * from sttablername order by servicename", "2", 10000000, 0, "org")
        With CB_STTableNo
            .DataSource = DS.Tables("2")
            .DisplayMember = "servicename"
            .ValueMember = "sttableno"
        End With
        SetIndex(CB_STTableNo, 0)
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        ' Ignores the selection changes raised while Load is still binding the outlet list.
        If Started = False Then Exit Sub
        InitSTTable()
        BRefresh()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BNew()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        BSave()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

End Class
