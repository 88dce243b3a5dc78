' Lets the user pick a channel and mark which of its outlets are used together for multi running
' order billing, then saves those choices for this computer and the calling form. Load binds the
' channel combo from restco and sets Started only afterwards, so FillLV runs once binding is
' complete and then again on each channel change. FillLV lists the outlets of the chosen channel
' that appear in co_rest_ol and pre-checks those saved as YES under controlno 1000. ButtonUpdate
' rejects mixed autokot values or more than three checked outlets, then rewrites the saved rows.
' Option Compare Text makes the string comparisons below case-insensitive.
Option Compare Text
Public Class Frm_SelectMultiOutlet
    Dim SQL As String
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim Started As Boolean
    Dim X As Integer

    Sub FillLV()
        ' Binding the DataSource and SetIndex in Load raise SelectedIndexChanged before Started is
        ' True, so those early calls return here.
        If Started = False Then Exit Sub
        Dim DR As DataRow
        Dim X As ListViewItem

        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            ExecuteSQLDs(DS, "select * from outlet where code in (select ocode from co_rest_ol) and channel=" & ComboBoxChannels.SelectedValue, "outlet", 10000000, 0, "org")
            ListView1.Items.Clear()


            For I As Integer = 0 To DS.Tables("outlet").Rows.Count - 1

                ' Item text is the outlet name; SubItems(1) holds the code, which ButtonUpdate
                ' reads back as a number.
                X = ListView1.Items.Add(DS.Tables("outlet").Rows(I).Item("name"))
                X.SubItems.Add(DS.Tables("outlet").Rows(I).Item("code"))
                ' The saved row is matched on controlvalue = outlet code. With no row, the item
                ' stays unchecked.
                DR = GetDR("select * from settingcatelog where computername='" & ThisComputerName & "' and formname='" & G_RunningOrderCallerName & "' and controlno=1000 and controlvalue=" & DS.Tables("outlet").Rows(I).Item("code"), 0, 1000000)
                If IsNothing(DR) = False Then
                    ' Because comparison is textual, "yes" also checks the item.
                    X.Checked = DR.Item("ccontrolvalue") = "YES"
                End If

            Next
        End Using


    End Sub
    Private Sub Frm_SelectMultiOutlet_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded

    End Sub
    Private Sub Frm_SelectMultiOutlet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_SelectMultiOutlet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only restco rows with a non-empty name are offered; each entry's value is its channel
        ' column.
        ExecuteSQLDs(DS, "select * from restco where name <> '' order by name", "restco", 10000000, 0, "org")

        ComboBoxChannels.DataSource = DS.Tables("restco")
        ComboBoxChannels.DisplayMember = "name"
        ComboBoxChannels.ValueMember = "channel"
        SetIndex(ComboBoxChannels, 0)
        Started = True

        FillLV()
    End Sub

    Private Sub ComboBoxChannels_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxChannels.SelectedIndexChanged
        FillLV()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Dim SelCount As Integer = 0
        Dim AutoKOT As String
        Dim First As Integer = 0

        ' X here is the class-level Integer field, not FillLV's local ListViewItem.
        For X = 0 To ListView1.Items.Count - 1
            If ListView1.Items(X).Checked Then
                SelCount = SelCount + 1
                ' The first checked outlet's autokot becomes the reference, and each checked
                ' outlet is compared with it. For example, autokot values Y, Y, N stop at the
                ' third outlet before anything is written.
                If First = 0 Then AutoKOT = GetDR("select autokot from outlet where code=" & ListView1.Items(X).SubItems(1).Text, 0, 1000000).Item("autokot")
                First = 1
                If AutoKOT <> GetDR("select autokot from outlet where code=" & ListView1.Items(X).SubItems(1).Text, 0, 1000000).Item("autokot") Then
                    MsgBox("You can not select outlets having different AUTOKOT settings" & vbLf & "Please check 'Services A->Channal Maintanence->Outlet Details Editing'", MsgBoxStyle.Critical)

                    Exit Sub
                End If
            End If
        Next
        ' The count is checked only after the loop. Four checked outlets with matching autokot are
        ' still rejected here with nothing saved.
        If SelCount > 3 Then
            MsgBox("You can select only upto 3 Outlets for Multi Running Order Billing")
            Exit Sub
        End If

        ' Clears every controlno 1000 row for this computer, calling form and channel
        ' (controlvalue2), so outlets no longer listed lose their saved rows.
        SQL = "delete from settingcatelog where controlno=1000 and computername='" & ThisComputerName & "' and formname='" & G_RunningOrderCallerName & "' and controlvalue2=" & ComboBoxChannels.SelectedValue.ToString
        ExecuteSQL(SQL, 0, 999999999, "org")

        For X = 0 To ListView1.Items.Count - 1
            SQL = "delete from settingcatelog where computername='" & ThisComputerName & "' and formname='" & G_RunningOrderCallerName & "' and controlno=1000 and controlvalue=" & ListView1.Items(X).SubItems(1).Text & " and controlvalue2=" & ComboBoxChannels.SelectedValue
            ' The delete and insert run as one batch per outlet. Unchecked outlets are stored
            ' explicitly as NO.
            SQL = SQL & " insert into settingcatelog (formname,computername,controlno,controlvalue,ccontrolvalue,controlvalue2) values ('" & G_RunningOrderCallerName & "','" & ThisComputerName & "',1000," & ListView1.Items(X).SubItems(1).Text & ",'" & IIf(ListView1.Items(X).Checked = True, "YES", "NO") & "'," & ComboBoxChannels.SelectedValue.ToString & ")"
            ExecuteSQL(SQL, 0, 999999999, "org")
        Next
        MsgBox("D o n e")

    End Sub
End Class
