' Lets the user view and change the group name of the guest identified by G_CO_GNo. On load it
' reads that guest's name, group and room from the table named by Room_guest. It then fills a
' combo box with a blank entry plus every distinct group already used in room. Update checks the
' text, writes the group to both room and guest, refreshes the occupancy form and closes this one.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_GroupName
    Dim DS As New DataSet

    Private Sub Frm_GroupName_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Using cn As New SqlConnection(CnString)
            Dim grpnm As String = ""
            cn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = cn

            cmd.CommandText = "select * from " & Room_guest & "  where gno=@gno"
            cmd.Parameters.AddWithValue("@gno", G_CO_GNo)
            Dim rdr As SqlDataReader = cmd.ExecuteReader()
            If rdr.Read Then
                LabelGuestName.Text = rdr("name")
                Me.LabelGroupName.Text = rdr("grpname")
                grpnm = rdr("grpname")
                Me.LabelRoomNo.Text = rdr("rnoa").ToString.Trim
            End If
            rdr.Close()

            ' The union adds an empty row that sorts first, so the user can pick blank to clear
            ' the group.
            cmd.CommandText = "select '' grpname union select distinct grpname from room order by grpname"
            Dim da As New SqlDataAdapter
            da.SelectCommand = cmd
            da.Fill(DS, "room")
            Me.ComboBoxGrpName.DataSource = DS.Tables("room")
            Me.ComboBoxGrpName.DisplayMember = "grpname"
            ' Setting Text after binding preselects the guest's current group, or leaves it blank
            ' if none was found.
            Me.ComboBoxGrpName.Text = grpnm
        End Using

    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Me.Dispose()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Try
            ' The group text is concatenated into SQL below, so an apostrophe is rejected here.
            If Me.ComboBoxGrpName.Text.Contains("'") Then
                MsgBox("GorupID Should not contain Inverted Commas (') - Please Correct it")
                Exit Sub
            End If

            Dim sqlstr As String = MkSQLStr(Me.ComboBoxGrpName.Text)
            If sqlstr <> "" Then
                Dim dr As DataRow
                ' Raises an error when the name is used in guest but by no room row, rejecting it
                ' as a clash.
                ExecuteSQL("if not exists(select * from room where grpname = '" & sqlstr & "') and exists(select * from guest where grpname = '" & sqlstr & "') raiserror('Duplicate Group ID...Enter either existing groups ID or a new ID',16,1)", 0, 999999999, "org")
                ' A group that already has rooms gives its stopextra value from guest; a new group
                ' gives 0.
                dr = GetDR("if exists (select * from room where grpname='" & sqlstr & "') select  cnt=stopextra from guest where grpname='" & sqlstr & "' else select cnt=0", 0, 1000000)
                ExecuteSQL("update room set grpname='" & sqlstr & "' where gno = " & G_CO_GNo & " if '" & sqlstr & "' <> '' update guest set grpname='" & sqlstr & "',stopextra=" & dr("cnt") & " where gno = " & G_CO_GNo, 0, 999999999, "org")
            Else
                ' Blank text clears the group in both room and guest.
                ExecuteSQL("update room set grpname='" & sqlstr & "' where gno = " & G_CO_GNo & " update guest set grpname='" & sqlstr & "' where gno = " & G_CO_GNo, 0, 999999999, "org")
            End If
            Frm_Occupancy.Btn_Refresh_Click(sender, e)
            Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
