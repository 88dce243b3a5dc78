' Lets the user change the expected departure date of one guest, the one numbered by G_CO_GNo, or
' of that guest's whole group. UpDateDetails fills the labels and date picker from the guest row;
' both Load and Reset call it, so Reset discards any unsaved picker change. Update passes the
' picked date to the codate procedure, then refreshes Frm_Occupancy and closes.
Option Compare Text
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Public Class Frm_CoDate
    Dim DS As New DataSet
    Dim G_GrpName As String
    Dim OEdt As Date
    Sub UpDateDetails()
        Dim G_Sqlcnstr As String
        Dim Sql As String
        Dim sqlda As SqlDataAdapter
        G_Sqlcnstr = CnString
        Using sqlcn As New SqlConnection(G_Sqlcnstr)
            sqlcn.Open()
            Sql = "select * from guest where gno=@gno"
            sqlda = New SqlDataAdapter(Sql, sqlcn)
            sqlda.SelectCommand.Parameters.AddWithValue("@gno", G_CO_GNo)
            ' The DataSet is a form field, so clearing it first keeps a Reset from keeping rows
            ' from the previous fetch.
            DS.Clear()
            sqlda.Fill(DS, "table1")
            Dim Row1 As DataRow
            ' Expects one matching guest; with no row, Rows(0) throws.
            With DS.Tables("table1").Rows(0)
                Row1 = DS.Tables("table1").Rows(0)
                LabelRno.Text = Row1.Item("rno")
                LabelGuestName.Text = Trim(Row1.Item("address")) + "." + Trim(Row1.Item("name"))
                LabelCID.Text = FormatDate(Row1.Item("ci_date"), "dd MMM yyyy HH:mm")
                LabelEDT.Text = FormatDate(Row1.Item("expeCteDdep"), "dd MMM yyyy HH:mm")
                LabelGrpname.Text = Row1.Item("grpname")
                G_GrpName = Trim(Row1.Item("grpname"))
                ' The "XXXXX" placeholder is replaced only once, so a Reset leaves the caption as
                ' set on Load.
                Me.CheckBox1.Text = Me.CheckBox1.Text.Replace("XXXXX", Row1.Item("grpname"))
                ' A blank group name hides all group controls, so CheckBox1 cannot be ticked for a
                ' guest with no group.
                Me.CheckBox1.Visible = If(Trim(Row1.Item("grpname")) = "", False, True)
                Me.LabelGrpname.Visible = If(Trim(Row1.Item("grpname")) = "", False, True)
                Me.Label9.Visible = If(Trim(Row1.Item("grpname")) = "", False, True)
                Me.DateTimePicker1.Value = Row1.Item("expecteddep")
                OEdt = Row1.Item("expecteddep")
            End With
        End Using
    End Sub

    Private Sub Frm_CoDate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_CoDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpDateDetails()
    End Sub

    Private Sub ButtonReset_Click(sender As Object, e As EventArgs) Handles ButtonReset.Click
        UpDateDetails()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Try
            Dim edate = FormatDate(DateTimePicker1.Value, "dd MMM yyyy HH:mm")
            If CheckBox1.Checked Then
                ' Group mode sends guest number 0 plus the group name, with quotes doubled to stay
                ' inside the SQL literal.
                ExecuteSQL("exec codate '" & edate & "',0,'" & Replace(G_GrpName, "'", "''") & "'", 0, 999999999, "org")
            Else
                ExecuteSQL("exec codate '" & edate & "'," & G_CO_GNo, 0, 999999999, "org")
            End If
            ' Refreshes occupancy before closing so the new date shows there.
            Frm_Occupancy.CreateOCC()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
