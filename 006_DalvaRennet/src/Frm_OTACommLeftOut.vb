' Loads one booking by the global G_RS_myCtrlNo, shows its guest name, and stores its ctrlno in
' G_RS_CtrlNo. Button1 later reads that value, so Load must run first. Button1 then sends a single
' SQL batch that may create an OTA commission entry and writes the returned control number onto
' the guest, or onto the guest's whole group.
Option Compare Text
Public Partial Class Frm_OTACommLeftOut
    Dim DS As New DataSet
    Dim dr As DataRow

    Private Sub Frm_OTACommLeftOut_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub Frm_OTACommLeftOut_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The result goes into table "0" of DS, and Rows(0) assumes the query returns at least one
        ' row.
        Call ExecuteSQLDs(DS, "select * from sptbrs_v1 where myctrlno=" & G_RS_myCtrlNo, "0", 10000000, 0, "org")
        dr = DS.Tables("0").Rows(0)
        G_RS_CtrlNo = dr("ctrlno")
        Label1.Text = "Guest : " & dr("Name")

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        dr = GetDR("select * from guest where gno=" & g_gno, 0, 1000000)

        ' A nonzero stored control number blocks a second entry. Writing 0 below leaves the
        ' account open, so it can be run again.
        If GiveNull(dr("otacommctrlno"), 0, 0) <> 0 Then
            MsgBox("This account has already been set")
            Exit Sub
        End If

        dr = GetDR("select * from sptbrs where ctrlno=" & G_RS_CtrlNo, 0, 1000000)

        Dim sql As String

        ' With a positive commission, OTACommEntry returns the new control number through
        ' @commctrlno, and isnull turns a null result into 0. Otherwise the variable is simply 0.
        If dr("commission") > 0 Then

            sql = "declare @commctrlno numeric  exec OTACommEntry " & dr("commrate") & "," & dr("commgstrate") & "," & dr("commTCSRate") & "," & dr("commission") & "," & _
                dr("commgst") & "," & dr("commtcs") & ",'" & "vouno" & "','" & Replace(User.Name, "'", "''") & "',@commctrlno out " & _
             " set @commctrlno=isnull(@commctrlno,0)"

        Else
            sql = "declare @commctrlno numeric set @commctrlno=0"

        End If

        ' If the guest has a nonempty grpname, every guest with that grpname gets the same control
        ' number. Otherwise only this gno is updated.
        sql = sql & " if exists(select * from guest where gno=" & g_gno & " and grpname<>'') " & _
 " update guest set otacommctrlno=@commctrlno where grpname=(select grpname from guest where gno=" & g_gno & ") else update guest set otacommctrlno=@commctrlno where gno=" & g_gno

        Try
            ' The whole batch is sent as one statement, so the declared variable stays in scope
            ' for the update.
            Call ExecuteSQL(sql, 0, 999999999, "org")

            ' Occupancy is rebuilt only after the batch succeeds. Any exception is shown instead.
            Frm_Occupancy.CreateOCC()

            MsgBox("Done successfully")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub
End Class
