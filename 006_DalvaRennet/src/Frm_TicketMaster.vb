''' <summary>
''' Maintains the tktmaster list of ticket types: a grid of the existing rows and an edit panel for
''' the name, tax rate, an on-difference Y/N flag and a service-type index. m_Key holds the
''' tktctrlno of the row loaded by a double-click, or 0 for a new entry. Save inserts when m_Key is
''' 0 and updates that row otherwise, and Delete does nothing while it is 0. After a successful save
''' or delete, UpdateDGV reloads the grid and ends in BClear, so the panel returns to new-entry mode
''' with m_Key reset. The grid's hidden tktctrlno and stttype columns carry the key and the combo
''' index that the double-click handler reads back.
''' </summary>
Public Class Frm_TicketMaster
    Dim DS As New DataSet
    Dim m_Key As Integer
    Sub UpdateDGV()
        ' Column order matters here: the double-click handler reads cells 1, 2 and 3 by position
        ' as name, rate and flag, and column 1, the Ticket name, is the one widened below.
        ExecuteSQLDs(DS, "select tktctrlno,tktname [Ticket],tkttaxrate [Tax Rate],ondifference [On Difference],stttype from tktmaster order by tktname", "dgv", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("tktctrlno").Visible = False
        DGV1.Columns("stttype").Visible = False
        DGV1.Columns(1).Width = 250
        BClear()
    End Sub

    Sub BClear()
        m_Key = 0
        TBName.Text = ""
        TBTaxRate.Text = ""
        CBOnDifference.Checked = False
        ' The combo's SelectedIndex itself is what Save stores in stttype, so the order of the
        ' combo's items defines the stored values, and 0 is the default for a new ticket.
        CBServiceType.SelectedIndex = 0
        TBName.Focus()
    End Sub

    Private Sub Frm_TicketMaster_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TicketMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim R As DataGridViewRow = DGV1.Rows(e.RowIndex)
        m_Key = R.Cells("tktctrlno").Value
        TBName.Text = GiveNull(R.Cells(1).Value, "")
        ' The rate is shown with two decimals, so a stored 12.5 appears as "12.50".
        TBTaxRate.Text = Format(GiveNull(R.Cells(2).Value, 0), "#0.00")
        ' Only an exact "Y" ticks the box, and any other stored value leaves it unchecked; Save
        ' writes back only "Y" or "N".
        CBOnDifference.Checked = (GiveNull(R.Cells(3).Value, "") = "Y")
        CBServiceType.SelectedIndex = GiveNull(R.Cells("stttype").Value, 0)
        TBName.Focus()
    End Sub

    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown, TBTaxRate.KeyDown, CBOnDifference.KeyDown, CBServiceType.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter walks the fields in tab order, and on the last one, the service-type combo, it
            ' jumps to Save instead.
            If sender Is CBServiceType Then ButtonSave.Focus() Else Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BClear()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Trim(TBName.Text) = "" Then MsgBox("Ticket Name cannot be blank") : TBName.Focus() : Exit Sub
        Try
            If m_Key = 0 Then
                ' Val reads only the leading number of the text, so "12.5%" saves 12.5, and blank
                ' or non-numeric text saves 0.
                ExecuteSQLWithParams("insert into tktmaster (tktname,tkttaxrate,ondifference,stttype) values (@name,@rate,@ondifference,@stttype)", New SqlClient.SqlParameter("@name", Trim(TBName.Text)), New SqlClient.SqlParameter("@rate", CDec(Val(TBTaxRate.Text))), New SqlClient.SqlParameter("@ondifference", IIf(CBOnDifference.Checked, "Y", "N")), New SqlClient.SqlParameter("@stttype", CBServiceType.SelectedIndex))
            Else
                ExecuteSQLWithParams("update tktmaster set tktname=@name,tkttaxrate=@rate,ondifference=@ondifference,stttype=@stttype where tktctrlno=@key", New SqlClient.SqlParameter("@key", m_Key), New SqlClient.SqlParameter("@name", Trim(TBName.Text)), New SqlClient.SqlParameter("@rate", CDec(Val(TBTaxRate.Text))), New SqlClient.SqlParameter("@ondifference", IIf(CBOnDifference.Checked, "Y", "N")), New SqlClient.SqlParameter("@stttype", CBServiceType.SelectedIndex))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Leaving here skips UpdateDGV and its BClear, so after a failed insert or update the
            ' entered values and m_Key stay in place for a corrected retry.
            Exit Sub
        End Try
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If m_Key = 0 Then Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQLWithParams("delete from tktmaster where tktctrlno=@key", New SqlClient.SqlParameter("@key", m_Key))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
