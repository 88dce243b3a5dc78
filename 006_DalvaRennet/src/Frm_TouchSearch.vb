''' <summary>
''' Lets the user type part of an item name, lists matching items for the outlet selected on
''' Frm_TouchTable, and on a cell click selects that item's group, class, subclass and item in that
''' form's list views. Each text change reruns the query and rebinds DGV1 to the shared DS. Escape,
''' the close button or any cell click disposes the form.
''' </summary>
Public Class Frm_TouchSearch
    Dim SQL As String
    Dim DS As New DataSet
    Private Sub TbNumber1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber1.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
        End If
    End Sub

    Private Sub TbNumber1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbNumber1.TextChanged
        ' Without a selected outlet there is no outlet code to filter by, so the form closes
        ' before any query is built.
        If Frm_TouchTable.LVOutlet.SelectedItems.Count = 0 Then
            MsgBox("Please select a Outlet")
            Me.Dispose()
            Exit Sub
        End If
        ' Quotes in the typed text are doubled so they stay inside the LIKE literal; the outlet
        ' code is the selected row's second column.
        SQL = "select name,grp,class,subclass,icode from kitprime where name like '%" & Replace(TbNumber1.Text, "'", "''") & "%' and icode in (select icode from kitmast where outlet=" & Frm_TouchTable.LVOutlet.SelectedItems(0).SubItems(1).Text & " and status=' ') order by name "
        ModuleJALLELIN.ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        ' Grid columns are hidden by name, so the query must keep returning grp, class, subclass
        ' and icode.
        DGV1.DataSource = DS.Tables("1")
        With DGV1
            .Columns("grp").Visible = False
            .Columns("class").Visible = False
            .Columns("subclass").Visible = False
            .Columns("icode").Visible = False
            .Columns("name").HeaderText = "Item Name"
            .Columns("name").Width = 430
        End With
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Dispose()
    End Sub

    Private Sub Frm_TouchSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ActiveControl = TbNumber1
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        Dim lvgrp As ListView
        Dim lvclass As ListView
        Dim lvsubclass As ListView
        Dim lvitem As ListView

        Try
            lvgrp = Frm_TouchTable.LVGroup
            lvclass = Frm_TouchTable.LVClass
            lvsubclass = Frm_TouchTable.LVSubClass
            lvitem = Frm_TouchTable.LVItems
            ' Lists are set from group down to item, matching subitem column 1, but column 6 for
            ' items; a failed lookup lands in the Catch.
            lvgrp.Items(FindLVSubItem(CStr(DGV1.CurrentRow.Cells("grp").Value), lvgrp, 1)).Selected = True
            lvclass.Items(FindLVSubItem(CStr(DGV1.CurrentRow.Cells("class").Value), lvclass, 1)).Selected = True
            lvsubclass.Items(FindLVSubItem(CStr(DGV1.CurrentRow.Cells("subclass").Value), lvsubclass, 1)).Selected = True
            lvitem.Items(FindLVSubItem(CStr(DGV1.CurrentRow.Cells("icode").Value), lvitem, 6)).Selected = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after success or error, so every click closes the form.
        Me.Dispose()
    End Sub
End Class
