' Shows every room's rents in a grid and sets the two rates, rentrate21 and rentrate22, for all
' rooms of one type at once. Load fills the type list and then calls BRetrieve, and ButtonUpdate
' calls BRetrieve again after writing so the grid shows the new rates.
Imports System.Data.SqlClient
Public Class Frm_RentRate
    Sub BRetrieve()
        Dim ds = New DataSet
        ' Ordered by type, then number, so rooms of one type sit together in the grid.
        Call ExecuteSQLDs(ds, "select [Room No]=rno,[Room Type]=roomtype,Rent1,Rent2,[Rent (21)]=rentrate21,[Rent (22)]=rentrate22 from room order by roomtype,rno", "1", 10000000, 0, "org")
        Grid1.DataSource = ds.Tables("1")
        For i = 0 To Grid1.Columns.Count - 1
            Grid1.Columns(i).Width = 70
            Grid1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Index 0 and 1 are Room No and Room Type; only the four rent columns get two
            ' decimals.
            If i > 1 Then Grid1.Columns(i).DefaultCellStyle.Format = "#0.00"
        Next
        Grid1.Columns(1).Width = 150
    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

    Private Sub Frm_RentRate_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    Private Sub Frm_RentRate_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_RentRate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ds = New DataSet
        ' Grouped by type, so each type appears once even when its rooms hold different rates.
        Call ExecuteSQLDs(ds, "select roomtype,rentrate21=max(rentrate21),rentrate22=max(rentrate22) from room group by roomtype order by roomtype", "1", 10000000, 0, "org")
        With ComboBox1
            .DataSource = ds.Tables("1")
            .DisplayMember = "roomtype"
            .ValueMember = "roomtype"
        End With
        Call SetIndex(ComboBox1, 0)
        Call BRetrieve()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Dim r21, r22 As Decimal
        ' Float style with invariant culture accepts "1250.5" but rejects "1,250.50". Both boxes
        ' must parse before anything is written.
        If Not Decimal.TryParse(TB1.Text, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, r21) OrElse Not Decimal.TryParse(TB2.Text, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, r22) Then
            MsgBox("Enter a valid rent in both boxes.")
            Exit Sub
        End If
        ' Changes every room whose type matches the combo text. Doubling quotes keeps a type that
        ' contains an apostrophe as one SQL literal.
        Call ExecuteSQL("update room set rentrate21=" & r21.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",rentrate22=" & r22.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where roomtype='" & ComboBox1.Text.Replace("'", "''") & "'", 0, 999999999, "org")
        Call BRetrieve()
    End Sub
End Class
