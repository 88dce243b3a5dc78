' Checks out a group of guests together. The group combo lists the group names of guests currently
' in a room, FillRooms shows those rooms all ticked, Calculate prices each ticked guest and totals
' them, and OK loads the total into CO_ARRAY before showing Frm_FinalPayment. Started stays False
' until the group combo is bound, so the binding's index changes do not fill the list early.
' co_Grpname preselects the last group used and is updated on each fill.
Imports System.Data.SqlClient
Public Class Frm_GrpCheckOut
    ''' <summary>
    ''' A public 21 by 17 grid that ButtonOK_Click fills just before Frm_FinalPayment is shown.
    ''' </summary>
    Public CO_ARRAY(20, 16) As Object
    Dim DS As New DataSet
    Dim Started As Boolean

    Private Sub Frm_GrpCheckOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        G_Cry.CryNo = 1
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("12 Noon Basis")
        ComboBox1.Items.Add("24 Hours Basis")
        ComboBox1.SelectedIndex = 0
        DateTimePicker1.Value = Now
        ListView1.Columns.Add("Room", 80)
        ListView1.Columns.Add("Gno", 60)
        ListView1.Columns.Add("Guest", 300)
        ListView1.Columns.Add("Amount", 120, HorizontalAlignment.Right)
        ' The join to room keeps only groups that have a guest occupying a room.
        ExecuteSQLDs(DS, "select distinct guest.grpname from guest join room on room.gno=guest.gno where isnull(guest.grpname,'')<>'' order by guest.grpname", "grp", 10000000, 0, "org")
        ComboBoxGroup.DataSource = DS.Tables("grp")
        ComboBoxGroup.DisplayMember = "grpname"
        ComboBoxGroup.ValueMember = "grpname"
        Started = True
        If Trim(co_Grpname) <> "" Then ComboBoxGroup.SelectedValue = Trim(co_Grpname)
        FillRooms()
    End Sub

    Public Sub FillRooms()
        If Not Started Then Exit Sub
        ListView1.Items.Clear()
        LabelGrpName.Text = ComboBoxGroup.Text
        co_Grpname = ComboBoxGroup.Text
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim CMD As New SqlCommand("select room.rnoa,guest.gno,guest.name from guest join room on room.gno=guest.gno where guest.grpname=@grp order by room.rno", CN)
            CMD.Parameters.AddWithValue("@grp", ComboBoxGroup.Text)
            Using RD As SqlDataReader = CMD.ExecuteReader
                While RD.Read
                    Dim LVI As ListViewItem = ListView1.Items.Add(Trim(RD("rnoa")))
                    LVI.SubItems.Add(RD("gno").ToString)
                    LVI.SubItems.Add(Trim(GiveNull(RD("name"), "", 0)))
                    ' The amount column stays blank until Calculate runs, and the total is reset
                    ' to match.
                    LVI.SubItems.Add("")
                    LVI.Checked = True
                End While
            End Using
        End Using
        LabelTotal.Text = "0.00"
    End Sub

    Private Sub ComboBoxGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxGroup.SelectedIndexChanged
        FillRooms()
    End Sub

    Public Function Calculate() As Decimal
        Dim Tot As Decimal = 0
        For Each LVI As ListViewItem In ListView1.Items
            ' Clearing first leaves unticked rooms without a stale amount.
            LVI.SubItems(3).Text = ""
            If LVI.Checked Then
                Dim Gno As Integer = CInt(LVI.SubItems(1).Text)
                Dim Amt As Decimal = 0
                Dim Arr As Object = ChkOut1by1(Gno, 1)
                If Not IsNothing(Arr) Then
                    ' The loop stops one short of the upper bound, so the last element of
                    ' ChkOut1by1's result is never added; empty entries are skipped.
                    For I As Integer = 0 To Arr.GetUpperBound(0) - 1
                        If Not IsNothing(Arr(I)) Then
                            Dim Taxes As Decimal() = GetDayTaxes(Gno, Arr(I))
                            ' Each entry adds columns 1, 2, 4 and 15, subtracts column 7, and adds
                            ' the four values GetDayTaxes returns for that entry; a null column
                            ' counts as 0.
                            Amt += Val(GiveNull(Arr(I)(1), 0, 0)) + Val(GiveNull(Arr(I)(2), 0, 0)) + Val(GiveNull(Arr(I)(4), 0, 0)) + Val(GiveNull(Arr(I)(15), 0, 0)) - Val(GiveNull(Arr(I)(7), 0, 0)) + Taxes(0) + Taxes(1) + Taxes(2) + Taxes(3)
                        End If
                    Next
                End If
                Using CN As New SqlConnection(CnString)
                    CN.Open()
                    Dim CMD As New SqlCommand("select isnull(sum(amount),0) from roomdues where gno=@gno", CN)
                    CMD.Parameters.AddWithValue("@gno", Gno)
                    ' Room dues add and advances subtract for each guest. For example, stays of
                    ' 4000, dues of 500, an advance of 2000 and restaurant or call charges of 300
                    ' give 2800; a large advance can make the amount negative.
                    Amt += CMD.ExecuteScalar
                    CMD.CommandText = "select isnull(sum(amount),0) from advance where gno=@gno"
                    Amt -= CMD.ExecuteScalar
                    ' The restaurant and Service B bills and the calls put on the room, as Frm_Checkout adds them.
                    CMD.CommandText = "select isnull((select sum(qtyrate+tax+scamt+roamt) from kit_room1 where gno=@gno and split not in ('F','C')),0)+isnull((select sum(amt) from ph_room1 where gno=@gno and split not in ('F','C')),0)"
                    Amt += CMD.ExecuteScalar
                End Using
                LVI.SubItems(3).Text = Format(Amt, "#0.00")
                Tot += Amt
            End If
        Next
        LabelTotal.Text = Format(Tot, "#0.00")
        Return Tot
    End Function

    Private Sub ButtonCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalc.Click
        Calculate()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' At least one room must be ticked; the total is recalculated here, so any change since
        ' the last Calc is included.
        If ListView1.CheckedItems.Count = 0 Then MsgBox("Select the rooms to check out") : Exit Sub
        Dim Tot As Decimal = Calculate()
        ' Every row of CO_ARRAY is reset: columns 1, 3, 4, 5, 13 and 14 become empty text, the
        ' rest become 0, and column 8 becomes "N".
        For I As Integer = 0 To 20
            For J As Integer = 0 To 16
                CO_ARRAY(I, J) = IIf(J = 1 Or (J >= 3 And J <= 5) Or J = 13 Or J = 14, "", 0)
            Next
            CO_ARRAY(I, 8) = "N"
        Next
        ' Only row 1 is then filled, with 1 in column 0, the name GetCOName(1) returns in column
        ' 1, the whole group total in column 6 and "Y" in column 8.
        CO_ARRAY(1, 0) = 1
        CO_ARRAY(1, 1) = GetCOName(1)
        CO_ARRAY(1, 6) = Tot
        CO_ARRAY(1, 8) = "Y"
        G_Cry.CryNo = 1
        ' ShowDialog blocks until the payment form closes, after which this form closes too.
        Frm_FinalPayment.ShowDialog()
        Me.Close()
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBox1.Focus()
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonCalc.Focus()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_GrpCheckOut_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
