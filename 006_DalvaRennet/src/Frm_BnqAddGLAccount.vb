' Maintains the banqacno table, which links a user-entered description and a C or D amount type to
' one chart-of-accounts entry. Load fills the GL combo from chart and then calls updtDGV1, which
' reloads the grid and looks up each link's GL title. Adding and deleting each write through
' ExecuteSQL and then call updtDGV1 again, so the grid matches the table.
Option Compare Text
Imports System.Data.OleDb
Public Class Frm_BnqAddGLAccount
    Sub updtDGV1()
        Dim ds As New DataSet
        ' The correlated subquery gives a null Title when no chart row has the link's cgp_actno.
        ExecuteSQLDs(ds, "select *,(select  cgp_Desc from chart where cgp_Actno=banqacno.cgp_actno) as Title from banqacno order by description", "1", 10000000, 0, "org")
        DGV1.DataSource = ds.Tables("1")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("description").Width = 200
        DGV1.Columns("Title").Width = 200
        DGV1.Columns("amttyp").Width = 50
        DGV1.Columns("cgp_actno").Width = 60
        DGV1.Columns("Title").HeaderText = "GL Title"
        Me.ActiveControl = DGV1
    End Sub

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_BnqAddGLAccount_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_BnqAddGLAccount_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_BnqAddGLAccount_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim ds As New DataSet
        ExecuteSQLDs(ds, "select * from chart order by cgp_Desc", "1", 10000000, 0, "org")
        With ComboBoxGL
            .DataSource = ds.Tables("1")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
        SetIndex(ComboBoxGL, 0)
        SetIndex(ComboBox1, 0)
        updtDGV1()
    End Sub

    Private Sub ButtonAdd_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd.Click
        If TbNumber1.Text = "" Then
            MsgBox("Please enter account name")
            Exit Sub
        End If
        ' A GL account may be linked only once; the query returns cnt=1 when a banqacno row
        ' already uses it.
        Dim sq As String = "if exists(select * from banqacno where cgp_Actno=" & ComboBoxGL.SelectedValue & ") select cnt=1 else select cnt=0"
        Dim dr As DataRow = GetDR(sq, 0, 1000000)
        If dr("cnt") = 1 Then
            MsgBox("This account hans already been selected")
            Exit Sub
        End If
        ' Index 0 of ComboBox1 stores "C" and any other index stores "D". Single quotes are
        ' doubled so a description such as O'Hara stays inside its SQL string.
        sq = "insert into banqacno (description,amttyp,cgp_actno) values ('" & TbNumber1.Text.Replace("'", "''") & "','" & IIf(ComboBox1.SelectedIndex = 0, "C", "D") & "'," & ComboBoxGL.SelectedValue & ")"
        ExecuteSQL(sq, 0, 999999999, "org")
        updtDGV1()
    End Sub

    Private Sub TSMDelete_Click(sender As System.Object, e As System.EventArgs) Handles TSMDelete.Click
        ' Rows whose cgp_actno is 9, 70 or 71 are refused deletion.
        If DGV1.CurrentRow.Cells("cgp_actno").Value = 9 Or DGV1.CurrentRow.Cells("cgp_actno").Value = 70 Or DGV1.CurrentRow.Cells("cgp_actno").Value = 71 Then
            MsgBox("You can NOT delete these default accounts")
            Exit Sub
        End If
        ' The delete matches on ctrlno, the key column that updtDGV1 hides from the grid.
        ExecuteSQL("delete from banqacno where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value, 0, 999999999, "org")
        updtDGV1()
    End Sub

End Class
