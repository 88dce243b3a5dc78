''' <summary>
''' Lists phone numbers that occur on more than one guest row with cno=0, along with a visit count
''' and one name and address per phone, and opens a detail dialog for the phone clicked. Loading the
''' form and Button1 both run BRetrieve. A cell click puts the row's phone in the shared
''' G_ArchievPhone, opens Frm_GuestmultipevisitsDetails modally, and reloads the list once it
''' closes.
''' </summary>
Public Class Frm_GuestMultipleVisits
    Sub BRetrieve()
        Dim DS1 As New DataSet
        SETDGVPOS(DGV1, Me.Name)
        ' The inner cnt > 0 test keeps every phone that has any cno=0 row, so the real filter is
        ' the outer visits > 1. Name, add1, add2 and city are each taken as a separate MIN within
        ' a phone group, so they can come from different rows. For example, a phone with 3
        ' matching rows gives Visits 3 and is listed before a phone with 2.
        ExecuteSQLDs(DS1, "select SNO=0,Visits,Name,Add1,Add2,City,Phone from " & _
                     " (select min(name) Name, min(add1) add1,min(add2) add2,min(city) CITY,min(gno) GNO ,phone,count(*) Visits " & _
                     "from guest " & _
                     "where phone in (select phone from " & _
                     " (select phone,count(*) cnt from guest where cno=0 group by phone) a where cnt > 0)" & _
                     " and phone <>'' " & _
                     " and cno=0" & _
                     " group by phone" & _
                     " ) b where visits > 1 " & _
                     " order by visits desc", "1", 10000000, 0, "org")
        DGV1.DataSource = DS1.Tables("1")
        ' Replaces the SNO=0 placeholder with 1..n in grid order, which is visits descending.
        For I = 0 To DGV1.Rows.Count - 1
            DGV1.Rows(I).Cells("sno").Value = I + 1
        Next
        GetDGVPOS(DGV1, Me.Name)
    End Sub

    Private Sub Frm_GuestMultipleVisits_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GuestMultipleVisits_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GuestMultipleVisits_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BRetrieve()

    End Sub

    Private Sub ButtonEXit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEXit.Click
        Me.Close()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        ' Header cells report RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub
        If IsNothing(DGV1.CurrentRow) = True Then Exit Sub
        ' The dialog is opened without arguments, so the phone has to be stored here before
        ' ShowDialog.
        G_ArchievPhone = DGV1.CurrentRow.Cells("Phone").Value
        Frm_GuestmultipevisitsDetails.ShowDialog()
        ' Runs only after the modal dialog closes, so the counts reflect any changes made there.
        BRetrieve()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        BRetrieve()
    End Sub
End Class
