''' <summary>
''' Records single, double and additional rents for a chosen rate type and date range as a row in
''' staahrates. Load fills the shared DataSet DS, whose table "1" backs the PBRate list. Button1
''' therefore depends on Load having run, because it reads the selected row's rentid and roomtype
''' from that list.
''' </summary>
Public Class Frm_StaahResRateTable
    Dim SQL As String
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

    Private Sub Frm_StaahResRateTable_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_StaahResRateTable_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_StaahResRateTable_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        SQL = "select * from resrateidtable order by name"
        ' The rows are stored in DS under the table name "1", which the binding below looks up.
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        With PBRate
            .DataSource = DS.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "rentid"
        End With
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Val gives 0 for blank or non-numeric text, so an empty box fails this check.
        If Val(TBRent1.Text) = 0 Then
            MsgBox("Rent for single can not be zero")
            Exit Sub
        End If
        If Val(TBRent2.Text) = 0 Then
            MsgBox("Rent for double can not be zero")
            Exit Sub
        End If
        If ActiveDPNet1.DP1.Value < Now Then
            MsgBox("Future Date not allowed")
            Exit Sub
        End If
        If ActiveDPNet1.DP2.Value < Now Then
            MsgBox("Future Date not allowed")
            Exit Sub
        End If

        ' SelectedItem is a DataRowView of table "1", which exposes roomtype even though it is not
        ' the list's value member.
        DRV = PBRate.SelectedItem
        ' Quotes in roomtype are doubled to keep the literal intact, and a blank additional rent
        ' is stored as 0 through Val.
        SQL = "insert into staahrates (renttype,roomtype,sdt,edt,rent,rent2,addl) values (" & PBRate.SelectedValue & ",'" & Replace(DRV.Item("roomtype") & "", "'", "''") & "','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "'," & Val(TBRent1.Text) & "," & Val(TBRent2.Text) & "," & Val(TBAddl.Text) & ")"
        ExecuteSQL(SQL, 0, 999999999, "org")
        ' Resetting to 0 makes a repeated click without new entries stop at the zero-rent checks.
        TBRent1.Text = 0
        TBRent2.Text = 0
        TBAddl.Text = 0
        PBRate.Focus()
    End Sub

    Private Sub PBRate_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles PBRate.SelectedIndexChanged

    End Sub
End Class
