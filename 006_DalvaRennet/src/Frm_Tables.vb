' Edits the list of table numbers held in kottable through a one-column grid. UpdateDGV reloads
' tno ordered by ctrlno into the shared DataSet and binds it; Load and the Generate button both
' call it. Save replaces the whole table with the grid's non-empty, distinct values in grid row
' order.
Imports System.Data.SqlClient
Public Class Frm_Tables

    Dim SQL As String
    Dim DS As New DataSet


    Sub UpdateDGV()
        Using MyCon As New SqlClient.SqlConnection(CnString)
            Dim SqlAdp As SqlDataAdapter
            MyCon.Open()
            SqlAdp = New SqlClient.SqlDataAdapter("select tno from kottable ORDER BY CTRLNO", MyCon)
            ' Clearing first keeps Fill from appending to the rows of an earlier load.
            DSClear(DS, "tables")
            SqlAdp.Fill(DS, "tables")
            DGV1.DataSource = DS.Tables("tables")
            DGV1.Columns.Item(0).Width = 100
        End Using
        DGV1.Focus()
    End Sub

    Private Sub ButtonGenerate_Click(sender As Object, e As EventArgs) Handles ButtonGenerate.Click
        UpdateDGV()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()


    End Sub

    Private Sub Frm_Tables_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    Private Sub Frm_Tables_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Try
            Using MyCon As New SqlClient.SqlConnection(CnString)
                MyCon.Open()
                ' Emptying the table makes the grid the only source of rows that remain.
                Dim Cmd As New SqlClient.SqlCommand("truncate table kottable", MyCon)
                Cmd.ExecuteNonQuery()
                For RowNo = 0 To DGV1.Rows.Count - 1
                    ' The grid's blank new-entry row has a Nothing value and is skipped.
                    If DGV1.Rows(RowNo).Cells(0).Value IsNot Nothing Then
                        ' Duplicates and empty strings are not inserted. For example, grid values
                        ' "5", "5", "" give one row "5".
                        Cmd.CommandText = "if not exists (select * from kottable where tno=@tno) if @tno<>'' insert into kottable (tno) values (@tno)"
                        ' The same command is reused, so the previous row's parameter must be
                        ' removed first.
                        Cmd.Parameters.Clear()
                        Cmd.Parameters.AddWithValue("@tno", DGV1.Rows(RowNo).Cells(0).Value.ToString)
                        Cmd.ExecuteNonQuery()
                    End If
                Next
            End Using
        Catch ex As Exception
            ' Any failure, including one partway through reinserting, is only reported in a
            ' message box.
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Frm_Tables_Load(sender As Object, e As EventArgs) Handles Me.Load
        UpdateDGV()

    End Sub
End Class
