' Works out a checkout total for the guest in G_CO_GNo and opens the payment form. Load shows the
' room, the name and the check-in time, and builds the grid's columns. Calculate fills the grid
' from ChkOut1by1's day array with GetDayTaxes, adds room dues, subtracts advances, and adds the
' guest's restaurant and phone bills, then returns the total. OK turns that total into one filled
' row of CO_ARRAY before Frm_FinalPayment is shown.
Imports System.Data.SqlClient
Public Class Frm_Checkout
    ''' <summary>
    ''' CO_ARRAY is 21 by 17 (indexes 0 to 20 and 0 to 16). It is public, and ButtonOK_Click fills
    ''' it.
    ''' </summary>
    Public CO_ARRAY(20, 16) As Object
    Dim DT As New DataTable

    Private Sub Frm_Checkout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        G_Cry.CryNo = 0
        CO_Gno = G_CO_GNo
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("12 Noon Basis")
        ComboBox1.Items.Add("24 Hours Basis")
        ComboBox1.SelectedIndex = 0
        DateTimePicker1.Value = Now
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim CMD As New SqlCommand("select room.rnoa,guest.name,guest.ci_date from guest join room on guest.rno=room.rno where guest.gno=@gno", CN)
            CMD.Parameters.AddWithValue("@gno", G_CO_GNo)
            Using RD As SqlDataReader = CMD.ExecuteReader
                If RD.Read Then
                    Label4.Text = Trim(RD("rnoa"))
                    LabelName.Text = Trim(GiveNull(RD("name"), "", 0))
                    LabelCI.Text = Format(RD("ci_date"), "dd/MM/yyyy HH:mm")
                End If
            End Using
        End Using
        ' The Date column has no type, so it can hold both day values and labels such as "Room
        ' Dues" or an outlet name.
        DT.Columns.Add("Date")
        DT.Columns.Add("Rent", GetType(Decimal))
        DT.Columns.Add("Extra Bed", GetType(Decimal))
        DT.Columns.Add("Food", GetType(Decimal))
        DT.Columns.Add("Discount", GetType(Decimal))
        DT.Columns.Add("Service Charge", GetType(Decimal))
        DT.Columns.Add("Others", GetType(Decimal))
        DT.Columns.Add("Luxury Tax", GetType(Decimal))
        DT.Columns.Add("GST", GetType(Decimal))
        DT.Columns.Add("Cess", GetType(Decimal))
        DGV1.DataSource = DT
    End Sub

    Public Function Calculate() As Decimal
        DT.Rows.Clear()
        ' When ChkOut1by1 returns Nothing, the grid stays empty and the total is 0.
        Dim Arr As Object = ChkOut1by1(G_CO_GNo, 0)
        If IsNothing(Arr) Then Return 0
        Dim Tot As Decimal = 0
        ' The loop reads indexes 0 up to the upper bound minus 1 and skips empty entries.
        For I As Integer = 0 To Arr.GetUpperBound(0) - 1
            If Not IsNothing(Arr(I)) Then
                Dim R As DataRow = DT.NewRow
                ' Day entry layout used here: 0 is the date, 1 rent, 2 extra bed, 4 food, 7
                ' discount, 15 service charge.
                R("Date") = Arr(I)(0)
                R("Rent") = Val(GiveNull(Arr(I)(1), 0, 0))
                R("Extra Bed") = Val(GiveNull(Arr(I)(2), 0, 0))
                R("Food") = Val(GiveNull(Arr(I)(4), 0, 0))
                R("Discount") = Val(GiveNull(Arr(I)(7), 0, 0))
                R("Service Charge") = Val(GiveNull(Arr(I)(15), 0, 0))
                R("Others") = 0
                ' GetDayTaxes must return at least four values. The third and fourth are added
                ' together into Cess.
                Dim Taxes As Decimal() = GetDayTaxes(G_CO_GNo, Arr(I))
                R("Luxury Tax") = Taxes(0)
                R("GST") = Taxes(1)
                R("Cess") = Taxes(2) + Taxes(3)
                DT.Rows.Add(R)
                ' For example, rent 2000, food 500, discount 100 and GST 240 add 2640 to the
                ' total.
                Tot += R("Rent") + R("Extra Bed") + R("Food") + R("Service Charge") - R("Discount") + R("Luxury Tax") + R("GST") + R("Cess")
            End If
        Next
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim CMD As New SqlCommand("select isnull(sum(amount),0) from roomdues where gno=@gno", CN)
            CMD.Parameters.AddWithValue("@gno", G_CO_GNo)
            Dim Dues As Decimal = CMD.ExecuteScalar
            If Dues <> 0 Then
                ' Rows.Add fills columns by position, so the dues amount lands in Others, the
                ' seventh column, and the tax cells stay empty.
                DT.Rows.Add("Room Dues", 0, 0, 0, 0, 0, Dues)
                Tot += Dues
            End If
            CMD.CommandText = "select isnull(sum(amount),0) from advance where gno=@gno"
            Dim Adv As Decimal = CMD.ExecuteScalar
            If Adv <> 0 Then
                ' The advance is shown as a negative Others amount and subtracted from the total.
                DT.Rows.Add("Advance", 0, 0, 0, 0, 0, -Adv)
                Tot -= Adv
            End If
            ' The restaurant and Service B bills and the calls put on the room, by outlet.
            Dim DA As New SqlDataAdapter("select name,sum(qtyrate+tax+scamt+roamt) amt from kit_room1 where gno=@gno and split not in ('F','C') group by name " &
                "union all select name,sum(amt) from ph_room1 where gno=@gno and split not in ('F','C') group by name", CN)
            DA.SelectCommand.Parameters.AddWithValue("@gno", G_CO_GNo)
            Dim Bills As New DataTable
            DA.Fill(Bills)
            For Each B As DataRow In Bills.Rows
                DT.Rows.Add(Trim(GiveNull(B("name"), "", 0)), 0, 0, 0, 0, 0, B("amt"))
                Tot += B("amt")
            Next
        End Using
        LabelTotal.Text = Format(Tot, "#0.00")
        Return Tot
    End Function

    Private Sub ButtonCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalc.Click
        Calculate()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Dim Tot As Decimal = Calculate()
        ' The dues, advance and bill rows count too, so OK goes on whenever any charge or credit
        ' exists.
        If DT.Rows.Count = 0 Then Exit Sub
        For I As Integer = 0 To 20
            For J As Integer = 0 To 16
                ' Columns 1, 3 to 5, 13 and 14 start as empty strings and all other columns as 0.
                ' Column 8 is then set to "N" for every row.
                CO_ARRAY(I, J) = IIf(J = 1 Or (J >= 3 And J <= 5) Or J = 13 Or J = 14, "", 0)
            Next
            CO_ARRAY(I, 8) = "N"
        Next
        ' Only row 1 is filled: index 1, the name from GetCOName(1), the total in column 6, and
        ' column 8 flagged "Y".
        CO_ARRAY(1, 0) = 1
        CO_ARRAY(1, 1) = GetCOName(1)
        CO_ARRAY(1, 6) = Tot
        CO_ARRAY(1, 8) = "Y"
        G_Cry.CryNo = 0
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

    Private Sub Frm_Checkout_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
