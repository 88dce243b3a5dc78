' Takes a phone bill for an outlet. The user picks the outlet and the payment mode (a room too,
' when the mode is Room) and types particulars and amounts into DGV1. The tax and total refresh
' after each cell edit and each outlet change. ShowTotal and SaveBill both sum the Amount column
' of DT, apply TaxRate and round the tax to two places, so the label matches what is saved. Saving
' writes the bill and its lines in one transaction, clears the lines and prints the bill through
' PRINTPH.
Imports System.Data.SqlClient
Public Class Frm_Phone
    ''' <summary>
    ''' DS holds the outlet list "o" and the room list "r", loaded once at load. DT holds the bill
    ''' lines bound to DGV1 and is the only source SaveBill reads amounts from.
    ''' </summary>
    Dim DS As New DataSet
    Dim DT As New DataTable

    Private Sub Frm_Phone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select outlet,name,strate from phoutlet order by name", "o", 10000000, 0, "org")
        ComboBoxOutlet.DataSource = DS.Tables("o")
        ComboBoxOutlet.DisplayMember = "name"
        ComboBoxOutlet.ValueMember = "outlet"
        ' Only rooms with a nonzero gno are listed. The room's value is that gno, which SaveBill
        ' stores as the bill's guest number.
        ExecuteSQLDs(DS, "select room.rnoa,room.gno from room where room.gno<>0 order by room.rno", "r", 10000000, 0, "org")
        ComboBoxRoom.DataSource = DS.Tables("r")
        ComboBoxRoom.DisplayMember = "rnoa"
        ComboBoxRoom.ValueMember = "gno"
        ComboBoxMOP.Items.Add("Cash")
        ComboBoxMOP.Items.Add("Room")
        ' Setting index 0 fires SelectedIndexChanged, which disables the room box until Room is
        ' chosen.
        ComboBoxMOP.SelectedIndex = 0
        DT.Columns.Add("Particulars")
        DT.Columns.Add("Amount", GetType(Decimal))
        DGV1.DataSource = DT
        DGV1.Columns("Particulars").Width = 400
    End Sub

    Private Sub ComboBoxMOP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMOP.SelectedIndexChanged
        ' Index 1 is "Room", the only mode that needs a room.
        ComboBoxRoom.Enabled = ComboBoxMOP.SelectedIndex = 1
    End Sub

    Private Sub DGV1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        ShowTotal()
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        ShowTotal()
    End Sub

    ' The bill's tax at the chosen outlet's GST rate (phoutlet.strate, given when the outlet is opened or edited), and its total with the tax.
    Function TaxRate() As Decimal
        If IsNothing(ComboBoxOutlet.SelectedItem) Then Return 0
        ' The rate is the strate column of the outlet row bound to the combo. With no outlet
        ' selected the rate is 0, so the tax is 0.
        Return GiveNull(CType(ComboBoxOutlet.SelectedItem, DataRowView)("strate"), 0, 0)
    End Function

    Sub ShowTotal()
        ' Binding the outlet list at load fires the outlet change handler before the Amount column
        ' exists. This check skips that early call.
        If Not DT.Columns.Contains("Amount") Then Exit Sub
        ' An empty table sums to DBNull, which is passed through GiveNull. Lines of 100 and 250 at
        ' 18% give a tax of 63.00 and a total of 413.00.
        Dim Tot As Decimal = GiveNull(DT.Compute("sum(Amount)", ""), 0, 0)
        Dim Tax As Decimal = Math.Round(Tot * TaxRate() / 100, 2)
        LabelTotal.Text = "Tax " & Format(Tax, "#0.00") & "   Total " & Format(Tot + Tax, "#0.00")
    End Sub

    Private Sub ComboBoxOutlet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxOutlet.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxMOP.Focus()
    End Sub

    Private Sub ComboBoxMOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxMOP.KeyDown
        ' Enter goes to the room box only when Room mode has enabled it, and otherwise to the
        ' grid.
        If e.KeyCode = Keys.Enter Then If ComboBoxRoom.Enabled Then ComboBoxRoom.Focus() Else DGV1.Focus()
    End Sub

    Private Sub ComboBoxRoom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRoom.KeyDown
        If e.KeyCode = Keys.Enter Then DGV1.Focus()
    End Sub

    ''' <summary>
    ''' Saves the bill (phone) with its lines (phhist) and the outlet's tax on them under the outlet's next
    ''' bill number and returns its cno. Its amount (finalamt) includes the tax, as ph_room1 and Guest Dues read it.
    ''' </summary>
    Public Function SaveBill() As Integer
        DGV1.EndEdit()
        Dim Tot As Decimal = GiveNull(DT.Compute("sum(Amount)", ""), 0, 0)
        ' A zero total stops the save and returns 0, which the Save button reads as nothing saved.
        If Tot = 0 Then MsgBox("Enter the particulars and amounts") : Return 0
        If ComboBoxMOP.SelectedIndex = 1 And IsNothing(ComboBoxRoom.SelectedValue) Then MsgBox("Select the room") : Return 0
        Dim Rate As Decimal = TaxRate()
        Dim Tax As Decimal = Math.Round(Tot * Rate / 100, 2)
        Dim Cno As Integer
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim TR As SqlTransaction = CN.BeginTransaction
            Try
                ' The new sno is one more than the highest sno of the same outlet, worked out
                ' inside the insert and under the transaction. rno is looked up from guest by gno,
                ' and is 0 when no guest matches, as for cash bills, which pass gno 0. finalamt is
                ' amount plus tax, and @@identity returns the new cno.
                Dim CMD As New SqlCommand("insert into phone (outlet,sno,txndt,txntime,pmode,gno,rno,finalamt,stamt,strate,usernm,split) select @outlet,isnull(max(sno),0)+1,getdate(),convert(varchar(8),getdate(),108),@pmode,@gno,isnull((select rno from guest where gno=@gno),0),@amt+@tax,@tax,@rate,@user,'N' from phone where outlet=@outlet select cno=@@identity", CN, TR)
                CMD.Parameters.AddWithValue("@outlet", ComboBoxOutlet.SelectedValue)
                ' The stored payment mode is 2 for Room and 1 for Cash.
                CMD.Parameters.AddWithValue("@pmode", IIf(ComboBoxMOP.SelectedIndex = 1, 2, 1))
                CMD.Parameters.AddWithValue("@gno", IIf(ComboBoxMOP.SelectedIndex = 1, ComboBoxRoom.SelectedValue, 0))
                CMD.Parameters.AddWithValue("@amt", Tot)
                CMD.Parameters.AddWithValue("@tax", Tax)
                CMD.Parameters.AddWithValue("@rate", Rate)
                CMD.Parameters.AddWithValue("@user", User.Name)
                Cno = CMD.ExecuteScalar
                For Each R As DataRow In DT.Rows
                    ' Lines with a zero or empty amount are skipped, so blank grid rows never
                    ' reach phhist.
                    If GiveNull(R("Amount"), 0, 0) = 0 Then Continue For
                    CMD = New SqlCommand("insert into phhist (cno,partic,amount) values (@cno,@partic,@amount)", CN, TR)
                    CMD.Parameters.AddWithValue("@cno", Cno)
                    CMD.Parameters.AddWithValue("@partic", GiveNull(R("Particulars"), "", 0))
                    CMD.Parameters.AddWithValue("@amount", R("Amount"))
                    CMD.ExecuteNonQuery()
                Next
                TR.Commit()
            Catch ex As Exception
                ' A failure in any insert undoes the bill and all its lines together, and 0 is
                ' returned so nothing is printed.
                TR.Rollback()
                MsgBox(ex.Message)
                Return 0
            End Try
        End Using
        ' The lines are cleared only after the commit, so they stay on screen when the save fails.
        DT.Rows.Clear()
        ShowTotal()
        Return Cno
    End Function

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        Dim Cno As Integer = SaveBill()
        If Cno <> 0 Then PRINTPH(Cno)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Phone_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
