Imports System.Data.SqlClient
Public Class Frm_RentRate
    Sub BRetrieve()
        Dim ds = New DataSet
        Call ExecuteSQLDs(ds, "select [Room No]=rno,[Room Type]=roomtype,Rent1,Rent2,[Rent (21)]=rentrate21,[Rent (22)]=rentrate22 from room order by roomtype,rno", "1", 10000000, 0, "org")
        Grid1.DataSource = ds.Tables("1")
        For i = 0 To Grid1.Columns.Count - 1
            Grid1.Columns(i).Width = 70
            Grid1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Columns 0 and 1 are room number and type; rent columns show two decimals, e.g. 1500
            ' as 1500.00.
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
        ' Distinct covers the rates too, so a type whose rooms hold different rates appears more
        ' than once.
        Call ExecuteSQLDs(ds, "select distinct roomtype,rentrate21,rentrate22 from room order by roomtype", "1", 10000000, 0, "org")
        With ComboBox1
            .DataSource = ds.Tables("1")
            .DisplayMember = "roomtype"
            .ValueMember = "roomtype"
        End With
        Call SetIndex(ComboBox1, 0)
        Call BRetrieve()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' Sets the same two rates on every room of the selected type, and a quote in the type name
        ' is doubled so the literal stays valid.
        Call ExecuteSQL("update room set rentrate21=" & TB1.Text & ",rentrate22=" & TB2.Text & " where roomtype='" & ComboBox1.Text.Replace("'", "''") & "'", 0, 999999999, "org")
        Call BRetrieve()
    End Sub
End Class
