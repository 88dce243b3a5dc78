' Lists each guest with room, food plan and head count in a grid, and prints a one-page coupon for
' the selected row. The print button stores the current row in PrintRow before calling Print,
' because the PrintPage handler reads its cells from that field.
Imports System.Drawing.Printing
Public Class Frm_FoodCoupon1
    Dim PrintRow As DataGridViewRow

    Private Sub Frm_FoodCoupon1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DS As New DataSet
        ' Pax is the sum of the male, female and child counts. The result table is named "1",
        ' which the next line binds, and the gno column keeps the guest number on each row while
        ' hidden.
        ExecuteSQLDs(DS, "select room.rnoa [Room],guest.name [Guest],gfoodplan.name [Food Plan],guest.male+guest.female+guest.child [Pax],guest.gno from guest join room on room.gno=guest.gno join gfoodplan on gfoodplan.plantype=guest.foodplan order by room.rno", "1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("1")
        DGV1.Columns("gno").Visible = False
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        PrintRow = DGV1.CurrentRow
        Using PD As New PrintDocument
            AddHandler PD.PrintPage, AddressOf PrintCoupon
            PD.Print()
        End Using
    End Sub

    Private Sub PrintCoupon(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim F As New Font("Arial", 10)
        Dim Y As Single = 10
        ' Prints seven lines, starting 10 units down and each 18 units below the last. The date
        ' shown is the time of printing, not a date from the stay.
        For Each S As String In New String() {GetCOName(1), "FREE FOOD COUPON - DUPLICATE", "Room : " & PrintRow.Cells("Room").Value.ToString, "Guest : " & PrintRow.Cells("Guest").Value.ToString, "Plan : " & PrintRow.Cells("Food Plan").Value.ToString, "Pax : " & PrintRow.Cells("Pax").Value.ToString, "Date : " & Format(Now, "dd/MM/yyyy HH:mm")}
            e.Graphics.DrawString(S, F, Brushes.Black, 10, Y)
            Y += 18
        Next
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_FoodCoupon1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
