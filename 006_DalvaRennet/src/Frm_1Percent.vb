' Lets the user mark a single outlet with the onepercent flag. UpDateGrid binds the grid to
' outlets from chosen channels, on load and on Retrieve. Clicking the flag column sets that row to
' 1 and every other row to 0. Update writes the one marked outlet to the database and clears the
' flag elsewhere.
Option Compare Text
Imports System.Windows.Forms

Public Class Frm_1Percent
    ''' <summary>
    ''' Set False while the grid is rebound, so the click handler ignores clicks then.
    ''' </summary>
    Dim NotUpdatingDGV As Boolean
    Sub UpDateGrid()

        NotUpdatingDGV = False
        Dim DsTemp As New DataSet
        ' Takes channels of company 1, plus other companies' channels whose selfdeal is 'N'.
        ExecuteSQLDs(DsTemp, "select code,name,onepercent from outlet where channel in (select channel from restco where company=1 union select channel from restco where company<>1 and selfdeal='N')", "1", 10000000, 0, "org")

        DGV1.AutoGenerateColumns = False

        ' The columns are defined on the form and matched to result fields by name.
        DGV1.Columns("code").DataPropertyName = "code"
        DGV1.Columns("ONAME").DataPropertyName = "name"
        DGV1.Columns("onepercent").DataPropertyName = "onepercent"
        DGV1.DataSource = DsTemp.Tables("1")
        NotUpdatingDGV = True

    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub Frm_1Percent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        UpDateGrid()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Dim OutCode As Integer = 0
        Dim Exists As Boolean
        For i = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(i).Cells(2).Value = 1 Then
                If Not Exists Then
                    Exists = True
                    OutCode = DGV1.Rows(i).Cells(0).Value
                Else
                    MsgBox("You can not select more than one outlet for this purpose")
                    Exit Sub
                End If
            End If
        Next
        ' An outlet whose code is 0 is also treated as no selection.
        If OutCode = 0 Then
            MsgBox("You have not selected any outlets")
            Exit Sub
        End If
        ' Clears every outlet first, so with OutCode 17 only outlet 17 ends with onepercent=1.
        ExecuteSQL("update outlet set onepercent=0  update outlet set onepercent=1 where code=" & OutCode, 0, 999999999, "org")
        MsgBox(">>>>>------>( D O N E )<------<<<<<")
    End Sub

    Private Sub ButtonRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetrieve.Click
        UpDateGrid()
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        If Not NotUpdatingDGV Then Exit Sub
        ' A header click has RowIndex -1, so it sets every row to 0.
        If e.ColumnIndex <> 2 Then Exit Sub
        For i = 0 To DGV1.Rows.Count - 1
            If i <> e.RowIndex Then
                DGV1.Rows(i).Cells(2).Value = 0
            Else
                DGV1.Rows(i).Cells(2).Value = 1
            End If
        Next
    End Sub
End Class
