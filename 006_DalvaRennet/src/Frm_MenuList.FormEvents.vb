' Loads channel names into three combo boxes, restores a saved channel choice on the first combo,
' then refreshes the group, outlet and item lists. The form is also kept maximized and disposed
' once closed.
Partial Public Class Frm_MenuList
    Inherits System.Windows.Forms.Form

    Private Sub Frm_MenuList_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so any restore or resize by the user is undone whenever the
        ' form regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_MenuList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_MenuList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each combo binds its own table ("channel", "channel1", "channel2"), so changing one
        ' selection does not move the others.
        ModuleJALLELIN.ExecuteSQLDs(DS, "select * from restco order by name", "channel", 10000000, 0, "org")
        Dim ContLoop As Integer
        With ComboBoxChannel
            .DataSource = DS.Tables("channel")
            .DisplayMember = "name"
            .ValueMember = "channel"
        End With
        ModuleJALLELIN.SetIndex(Me.ComboBoxChannel, 0)

        ModuleJALLELIN.ExecuteSQLDs(DS, "select * from restco order by name", "channel1", 10000000, 0, "org")
        With CBSourceChannel
            .DataSource = DS.Tables("channel1")
            .DisplayMember = "name"
            .ValueMember = "channel"
        End With
        ModuleJALLELIN.SetIndex(Me.CBSourceChannel, 0)


        ModuleJALLELIN.ExecuteSQLDs(DS, "select * from restco order by name", "channel2", 10000000, 0, "org")
        With CBTargetChannel
            .DataSource = DS.Tables("channel2")
            .DisplayMember = "name"
            .ValueMember = "channel"
        End With
        ModuleJALLELIN.SetIndex(Me.CBTargetChannel, 0)

        Started = True

        ContLoop = CInt(Module1.GetCatelog(Me, 1, 0))
        ' The saved index applies only within range: with five rows, 0–4 are used, while 5 leaves
        ' index 0 selected.
        If (ContLoop <= DS.Tables("channel").Rows.Count - 1) Then ComboBoxChannel.SelectedIndex = ContLoop

        ' These refreshes run after the saved channel is applied, so they reflect the final
        ' selection.
        UpdateGroups()
        UpdateOutlets()
        UpdateItems()
        Me.ActiveControl = Me.ComboBoxChannel


    End Sub
End Class
