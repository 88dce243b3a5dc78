' Edits the whole sttable in a grid and saves it by replacement. In one transaction every stored
' row is deleted, then each row left in the grid is inserted again. Auto-increment columns are
' never written, so the database numbers them anew. A failure rolls back and leaves the form open;
' a success is logged and closes it.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_STTable
    Dim DT As New DataTable
    Dim TableName As String

    Private Sub Frm_STTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TableName = "sttable"
        Me.Text = "Service Tax Table - " & TableName
        Using Cn As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select * from " & TableName, Cn)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        DGV1.EndEdit()
        If MsgBox("Save the table?", vbYesNo, Me.Text) <> vbYes Then Exit Sub
        Dim Cols As New List(Of String)
        For Each C As DataColumn In DT.Columns
            If Not C.AutoIncrement Then Cols.Add(C.ColumnName)
        Next
        Using Cn As New SqlConnection(CnString)
            Cn.Open()
            Dim Tr As SqlTransaction = Cn.BeginTransaction
            Try
                Dim Cmd As New SqlCommand("delete from " & TableName, Cn, Tr)
                Cmd.ExecuteNonQuery()
                For Each R As DataRow In DT.Rows
                    ' Rows removed in the grid are simply not inserted again.
                    If R.RowState = DataRowState.Deleted Then Continue For
                    ' A blank cell is left out, so that the column takes its default.
                    Dim Given As List(Of String) = Cols.FindAll(Function(C) Not IsDBNull(R(C)))
                    ' With three given columns the values read @p0,@p1,@p2, matching the
                    ' AddWithValue names below. A row with every cell blank gives an empty column
                    ' list, so its insert fails and the whole save rolls back.
                    Cmd = New SqlCommand("insert into " & TableName & " ([" & String.Join("],[", Given) & "]) values (@p" & String.Join(",@p", Enumerable.Range(0, Given.Count)) & ")", Cn, Tr)
                    For I As Integer = 0 To Given.Count - 1
                        Cmd.Parameters.AddWithValue("@p" & I, R(Given(I)))
                    Next
                    Cmd.ExecuteNonQuery()
                Next
                Tr.Commit()
            Catch ex As Exception
                Tr.Rollback()
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        ACCLOG(Me.Text & " updated", 833)
        MsgBox("Table saved")
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_STTable_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
