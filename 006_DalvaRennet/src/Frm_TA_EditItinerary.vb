''' <summary>
''' Edits the address and tour dates of the one ta_itinerary row whose ctrlno is G_TACtrlno, so that
''' value must be set before the form opens. Load copies the row into the fields, and the Update
''' button checks them, writes them back with a parameterised update, refreshes Frm_TourRegister and
''' closes. Pressing Enter moves focus in a fixed order: name, the three address lines, city, state,
''' pin, start date, end date, then the Update button.
''' </summary>
Public Class Frm_TA_EditItinerary

    Private Sub Frm_TA_EditItinerary_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form and its controls as soon as it closes.
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TA_EditItinerary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetDRParams gives back a DataRow, or Nothing when no row matches, and the next line
        ' depends on that.
        Dim DR As DataRow = GetDRParams("select * from ta_itinerary where ctrlno=@ctrlno", New SqlClient.SqlParameter("@ctrlno", G_TACtrlno))
        ' With no matching row the form closes before any field is filled.
        If IsNothing(DR) Then Me.Close() : Exit Sub
        Me.Text = "Edit Itinerary - Tour No. " & G_TACtrlno
        ' Each text column goes through GiveNull with an empty-string fallback, so null address
        ' parts show as blank boxes.
        TBName.Text = GiveNull(DR("name"), "")
        TBAdd1.Text = GiveNull(DR("add1"), "")
        TBAdd2.Text = GiveNull(DR("add2"), "")
        TBAdd3.Text = GiveNull(DR("add3"), "")
        TBCity.Text = GiveNull(DR("city"), "")
        TBState.Text = GiveNull(DR("state"), "")
        TBPin.Text = GiveNull(DR("pin"), "")
        ' Null dates are skipped, because DateTimePicker.Value cannot take DBNull, and the pickers
        ' keep their current values.
        If Not IsDBNull(DR("sdt")) Then DTPStart.Value = DR("sdt")
        If Not IsDBNull(DR("edt")) Then DTPEnd.Value = DR("edt")
        ActiveControl = TBName
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then TBAdd1.Focus()
    End Sub

    Private Sub TBAdd1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdd1.KeyDown
        If e.KeyCode = Keys.Enter Then TBAdd2.Focus()
    End Sub

    Private Sub TBAdd2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdd2.KeyDown
        If e.KeyCode = Keys.Enter Then TBAdd3.Focus()
    End Sub

    Private Sub TBAdd3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdd3.KeyDown
        If e.KeyCode = Keys.Enter Then TBCity.Focus()
    End Sub

    Private Sub TBCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBCity.KeyDown
        If e.KeyCode = Keys.Enter Then TBState.Focus()
    End Sub

    Private Sub TBState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBState.KeyDown
        If e.KeyCode = Keys.Enter Then TBPin.Focus()
    End Sub

    Private Sub TBPin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPin.KeyDown
        If e.KeyCode = Keys.Enter Then DTPStart.Focus()
    End Sub

    Private Sub DTPStart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPStart.KeyDown
        If e.KeyCode = Keys.Enter Then DTPEnd.Focus()
    End Sub

    Private Sub DTPEnd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPEnd.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        If Trim(TBName.Text) = "" Then MsgBox("Name cannot be blank") : TBName.Focus() : Exit Sub
        ' Only an end earlier than the start is rejected. Equal values pass, so a tour may start
        ' and end at the same moment.
        If DTPEnd.Value < DTPStart.Value Then MsgBox("The tour cannot end before it starts") : DTPEnd.Focus() : Exit Sub
        ' The where clause also needs billed to be other than 'Y'. A billed row matches zero rows
        ' and raises no exception, so the form still goes on to refresh the register and close.
        Try
            ' A billed tour is not changed.
            ExecuteSQLWithParams("update ta_itinerary set name=@name,add1=@add1,add2=@add2,add3=@add3,city=@city,state=@state,pin=@pin,sdt=@sdt,edt=@edt where ctrlno=@ctrlno and isnull(billed,'')<>'Y'", _
                New SqlClient.SqlParameter("@name", TBName.Text), New SqlClient.SqlParameter("@add1", TBAdd1.Text), New SqlClient.SqlParameter("@add2", TBAdd2.Text), _
                New SqlClient.SqlParameter("@add3", TBAdd3.Text), New SqlClient.SqlParameter("@city", TBCity.Text), New SqlClient.SqlParameter("@state", TBState.Text), _
                New SqlClient.SqlParameter("@pin", TBPin.Text), New SqlClient.SqlParameter("@sdt", DTPStart.Value), New SqlClient.SqlParameter("@edt", DTPEnd.Value), _
                New SqlClient.SqlParameter("@ctrlno", G_TACtrlno))
        Catch ex As Exception
            ' On a database error the message is shown and the form stays open with the typed
            ' values, so the user can correct them and press Update again.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Reached only when the update raised no exception, so the register is reloaded after the
        ' write.
        Frm_TourRegister.BRefresh()
        Me.Close()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
