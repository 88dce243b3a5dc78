' Works out package rent and food cost for a stay, and builds the per-person grids for a single
' room or a group of rooms. MakePax sets the shared M_Pax count, and the package button handler
' needs it before splitting the package amount. In group mode every routine reads room numbers and
' male, female and child counts from GGrid. Otherwise they read the single-room text boxes and
' Q_RNo. FindRent1 sets the rent for the current GGrid row: a reserved rate, company rates or
' guest rates, falling back to the tariff.
Imports System.Math
Imports System.Data.SqlClient

Partial Public Class Frm_QCheckUNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets M_Pax to males plus females only, so children are not counted as paying persons. In
    ''' group mode it sums grid columns 1 and 2 over all rows, read by index rather than by name.
    ''' </summary>
    Sub MakePax()
        Try
            LabelPackageDays.Text = TbNumber2StayPeriodinDays.Text
            ' Reset first so a second call does not add to the earlier total.
            M_Pax = 0
            If IsGroup = True Then
                For j As Int16 = 0 To GGrid.Rows.Count - 1
                    M_Pax = M_Pax + Val(GGrid.Rows(j).Cells(1).Value) + Val(GGrid.Rows(j).Cells(2).Value)
                Next
            Else
                M_Pax = Val(TbNumber2Male.Text) + Val(TbNumber2Female.Text)
            End If
            LabelPackPax.Text = M_Pax
        Catch ex As Exception
            MsgBox(ex.Message & vbLf & ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' W records how far the calculation got, so the error box can report the stage that failed.
    ''' </summary>
    Private Sub Cmd_Pack_Click() Handles ButtonPack.Click
        Dim W As String
        Try
            W = "Error 1"
            ' M_Pax must be current, because the food cost below is divided per person.
            MakePax()
            If M_Pax = 0 Then
                MsgBox("Please enter number of PAXs and then click for Package Calculation")
                Exit Sub
            End If
            Dim DailyRent As Long = CDbl(TbNumberPackAmount.Text) / Val(TbNumber2StayPeriodinDays.Text)
            W = "Error 2"
            Dim LFCost As Long
            ' Example: a package of 10000 with a food percentage of 20 gives LFCost = 2000, which
            ' leaves LRent = 8000.
            If Val(TbNumberFoodCost.Text) > 0 Then
                LFCost = Val(TbNumberPackAmount.Text) * (Val(TbNumberFoodCost.Text) / 100)
            Else
                LFCost = 0
            End If
            W = "Error 3"
            Dim LRent As Long = Val(TbNumberPackAmount.Text) - LFCost
            ' For a single room with a stay of 4 days and 2 persons, the rent becomes 8000 / 4 =
            ' 2000 per day. The food becomes 2000 / 4 / 2 = 250 per person per day.
            If IsGroup = False Then
                LRent = LRent / Val(TbNumber2StayPeriodinDays.Text)
                If LFCost > 0 Then
                    LFCost = LFCost / Val(TbNumber2StayPeriodinDays.Text) / M_Pax
                Else
                    LFCost = 0
                End If
                TbNumber2Rent.Text = LRent
                ' Discount and service charge are zeroed because the package price already covers
                ' the full rent.
                TbNumber2Discount.Text = 0
                TbNumber2SC.Text = 0
                TbNumberAutoBillAmount.Text = LFCost
                TbNumberAutoBillQuantity.Text = M_Pax
            Else
                W = "Error 4"
                ' The rent is shared equally across every grid row and then per day. For example,
                ' 8000 over 2 rooms and 4 days gives 1000 per room per day. Because the target is
                ' a Long, the fraction left by Round is dropped.
                Dim GLRent As Long = Round((LRent / (GGrid.Rows.Count) / Val(TbNumber2StayPeriodinDays.Text)), 2)
                Dim GLFCost As Long
                If LFCost > 0 Then
                    ' Food is split per person across the whole group, so each room row gets the
                    ' same per-person daily amount.
                    GLFCost = Round(LFCost / Val(TbNumber2StayPeriodinDays.Text) / M_Pax, 2)
                Else
                    GLFCost = 0
                End If
                W = "Error 5"
                For j As Long = 0 To GGrid.Rows.Count - 1
                    GGrid.Rows(j).Cells("rent").Value = GLRent

                    ' The net rent for each row comes from NettRent, using that room's persons and
                    ' room number; the remaining arguments are fixed.
                    GGrid.Rows(j).Cells("nett").Value = NettRent(GLRent, Val(GGrid.Rows(j).Cells("male").Value) + Val(GGrid.Rows(j).Cells("female").Value), Val(GGrid.Rows(j).Cells("rno").Value), 0, "", 0, 1, 1, 0)
                    GGrid.Rows(j).Cells("autoqty").Value = Val(GGrid.Rows(j).Cells("male").Value) + Val(GGrid.Rows(j).Cells("female").Value)
                    GGrid.Rows(j).Cells("autoamt").Value = GLFCost
                Next
            End If

            ' Ticking auto-bill makes the per-person food amount set above take effect.
            CheckBoxAutoBill.Checked = True
        Catch ex As Exception
            MsgBox(W & " :" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds Grid1 with one blank row per person, children included, each tagged with its room
    ''' number in grid1rno.
    ''' </summary>
    Sub FillGrid1()
        Dim Rows As Long
        Dim I As Long
        If IsGroup = True Then
            Dim P As Long = 0
            Grid1.Rows.Clear()
            For j As Long = 0 To GGrid.Rows.Count - 1
                ' P is the total head count of the group; when it is zero, Grid1 stays empty after
                ' the clear.
                P = P + Val(GGrid.Rows(j).Cells("male").Value) + Val(GGrid.Rows(j).Cells("female").Value) + Val(GGrid.Rows(j).Cells("child").Value)
            Next
            If P > 0 Then
                For j As Int16 = 0 To GGrid.Rows.Count - 1
                    ' Rooms with nobody in them add no rows.
                    If Val(GGrid.Rows(j).Cells("male").Value) + Val(GGrid.Rows(j).Cells("female").Value) + Val(GGrid.Rows(j).Cells("child").Value) > 0 Then
                        Dim upper As Long = Val(GGrid.Rows(j).Cells("male").Value) + Val(GGrid.Rows(j).Cells("female").Value) + Val(GGrid.Rows(j).Cells("child").Value)
                        For x As Long = 1 To upper
                            Rows = Grid1.Rows.Add(1)
                            Grid1.Rows(Rows).Cells("grid1rno").Value = GGrid.Rows(j).Cells("rno").Value
                        Next
                    End If
                Next
            End If
        Else
            Grid1.Rows.Clear()
            ' In single-room mode the head count comes from the text boxes, and each row gets
            ' Q_RNo and a default sex of Male.
            Rows = Val(TbNumber2Male.Text) + Val(TbNumber2Female.Text) + Val(TbNumber2Child.Text)
            For j As Long = 1 To Rows
                I = Grid1.Rows.Add(1)
                Grid1.Rows(I).Cells("grid1rno").Value = Q_RNo
                Grid1.Rows(I).Cells("sex").Value = "Male"
            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds Grid2 the same way as FillGrid1, one row per person, with the room number in the
    ''' first column.
    ''' </summary>
    Sub FillGrid2()
        Dim Rows As Long
        If IsGroup = True Then
            Try
                Dim P As Long
                Grid2.Rows.Clear()
                P = 0
                For j As Long = 0 To GGrid.Rows.Count - 1
                    P = P + Val(GGrid.Rows(j).Cells("male").Value) + Val(GGrid.Rows(j).Cells("female").Value) + Val(GGrid.Rows(j).Cells("child").Value)
                Next
                Dim I As Long
                I = 0
                For j As Long = 0 To GGrid.Rows.Count - 1
                    Dim upper As Long = Val(GGrid.Rows(j).Cells("male").Value) + Val(GGrid.Rows(j).Cells("female").Value) + Val(GGrid.Rows(j).Cells("child").Value)
                    For X As Long = 1 To upper
                        I = Grid2.Rows.Add(1)
                        Grid2.Rows(I).Cells(0).Value = GGrid.Rows(j).Cells("rno").Value
                    Next
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            ' The data source is detached first, because Rows.Clear and Rows.Add work only on an
            ' unbound grid.
            Grid2.DataSource = Nothing
            Grid2.Rows.Clear()
            Rows = Val(TbNumber2Male.Text) + Val(TbNumber2Female.Text) + Val(TbNumber2Child.Text)
            For j As Long = 1 To Rows
                Dim I As Long = Grid2.Rows.Add(1)
                Grid2.Rows(I).Cells(0).Value = Q_RNo
            Next
        End If

    End Sub

    ''' <summary>
    ''' Works on GGrid.CurrentRow, so it must be called while the row being edited is current.
    ''' </summary>
    Friend Sub FindRent1()
        Try
            Using CN2 As New SqlConnection(CnString)
                CN2.Open()
                Dim Cmd As New SqlCommand
                Dim pax As Int16
                Dim R1 As SqlDataReader
                Dim Rent As Decimal

                ' Pax counts males plus females. One person selects the first rate column (rent1,
                ' Res_Rent1) and two or more select the second.
                pax = Val(GGrid.CurrentRow.Cells("male").Value) + Val(GGrid.CurrentRow.Cells("female").Value)
                Dim Ctrl As Object

                Ctrl = GGrid.EditingControl

                Cmd.Connection = CN2
                Cmd.CommandText = "select * from room where rno=@rno"
                Cmd.Parameters.AddWithValue("@rno", Val(GGrid.CurrentRow.Cells("rno").Value))
                ' R1 holds the room record; its roomwing value is used as the lookup key for the
                ' rate tables below.
                R1 = Cmd.ExecuteReader

                R1.Read()
                ' The base tariff for the selected rent type and arrival date is kept in Rent as
                ' the fallback net rent.
                Rent = GetTariff(ComboBoxRentType.SelectedValue, Val(GGrid.CurrentRow.Cells("rno").Value), pax, DateTimePickerArrivalDate.Value, 0)
                ' The tariff goes into the rent cell only when the first tab is selected.
                If TabControl2.SelectedIndex = 0 Then GGrid.CurrentRow.Cells("rent").Value = Format(GetTariff(ComboBoxRentType.SelectedValue, GGrid.CurrentRow.Cells("rno").Value, pax, DateTimePickerArrivalDate.Value, 0), "#0.00")
                DRV = ComboBoxFoodPlan.SelectedItem
                ' The food plan type is part of the key in both rate-table lookups.
                Dim FPT As String = DRV.Item("plantype")
                ' A reserved rate overrides everything else. The rent and ORGrent cells get the
                ' reservation rate, then SetRent updates the row, and the routine leaves early.
                ' The Using block still closes CN2 on the way out.
                If Yes_Reserved Then
                    GGrid.CurrentRow.Cells("rent").Value = Format(IIf(pax <= 1, Res_Rent1, Res_Rent2), "#0.00")
                    GGrid.CurrentRow.Cells("ORGrent").Value = GGrid.CurrentRow.Cells("rent").Value
                    SetRent(GGrid.CurrentCell.RowIndex)
                    Exit Sub
                End If
                ' On the company tab, rates come from gcomset for this company, room wing and plan
                ' type. The company's rent type is applied whether or not a rate row is found.
                If TabControl2.SelectedIndex = 2 Then
                    Using CN As New SqlClient.SqlConnection(CnString)
                        Dim R As SqlDataReader
                        Dim DRV As DataRowView
                        CN.Open()
                        Dim CMDrates As New SqlCommand
                        DRV = ComboBoxCGCompanyName.SelectedItem
                        CMDrates.CommandText = "select * from gcomset where comno=@comno and wingno=@wingno and fptype=@fptype"
                        CMDrates.Parameters.AddWithValue("@comno", DRV.Item("comno"))
                        CMDrates.Parameters.AddWithValue("@wingno", R1.Item("roomwing"))
                        CMDrates.Parameters.AddWithValue("@fptype", FPT)
                        CMDrates.Connection = CN
                        R = CMDrates.ExecuteReader
                        ComboBoxRentType.SelectedValue = DRV.Item("renttype1")
                        If R.Read = True Then
                            TbNumber2Discount.Text = R.Item("discount")
                            TbNumber2SC.Text = R.Item("sc")
                            GGrid.CurrentRow.Cells("nett").Value = Format(IIf(pax <= 1, R.Item("rent1"), R.Item("rent2")), "#0.00")
                            ' The lttype value is used directly as a list index, so it must be in
                            ' range for ComboBoxLT.
                            ComboBoxLT.SelectedIndex = DRV.Item("lttype")
                        Else
                            GGrid.CurrentRow.Cells("nett").Value = Format(Rent, "#0.00")
                        End If
                        CN.Close()
                    End Using
                End If
                ' On the guest tab, rates come from guestset. Here the rent type is applied only
                ' when a matching row exists.
                If TabControl2.SelectedIndex = 1 Then
                    Using CN As New SqlConnection(CnString)
                        Dim R As SqlDataReader
                        CN.Open()
                        Dim CMDrates As New SqlCommand
                        DRV = ComboBoxRGGuestNames.SelectedItem
                        CMDrates.Connection = CN
                        CMDrates.CommandText = "select * from guestset where cno=@cno and roomtype=@roomtype and fptype=@fptype"
                        CMDrates.Parameters.AddWithValue("@cno", DRV.Item("cno"))
                        CMDrates.Parameters.AddWithValue("@roomtype", R1.Item("roomwing"))
                        CMDrates.Parameters.AddWithValue("@fptype", FPT)
                        R = CMDrates.ExecuteReader
                        If (R.Read) Then
                            ComboBoxRentType.SelectedValue = R.Item("renttype1")
                            TbNumber2Discount.Text = R.Item("discount")
                            TbNumber2SC.Text = R.Item("sc")
                            GGrid.CurrentRow.Cells("nett").Value = Format(IIf(pax <= 1, R.Item("rent1"), R.Item("rent2")), "#0.00")
                            ComboBoxLT.SelectedIndex = R.Item("lttype")
                        Else
                            GGrid.CurrentRow.Cells("nett").Value = Format(Rent, "#0.00")
                        End If
                        CN.Close()
                    End Using
                End If
                CN2.Close()
                ' A new row below the first with no grno inherits the group number from the row
                ' above. This keeps consecutive rooms in the same group.
                If GGrid.CurrentRow.Index > 0 Then
                    If Val(GGrid.CurrentRow.Cells("grno").Value) = 0 Then
                        GGrid.CurrentRow.Cells("grno").Value = GGrid.Rows(GGrid.CurrentRow.Index - 1).Cells("grno").Value
                    End If
                End If


            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_QCheckUNew_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub Frm_QCheckUNew_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed as soon as it closes, so it cannot be shown again; a new instance
        ' is needed.
        Me.Dispose()
    End Sub
End Class
