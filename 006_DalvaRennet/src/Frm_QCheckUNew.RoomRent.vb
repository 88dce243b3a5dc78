' Fills the check-in form's rent, discount, service charge, stay type and food plan from the room
' record, a reservation, a company's rates or a regular guest's rates, and fills a grid with the
' rooms of a group. FindRent and FindRentORG take the same path: they count guests from the male
' and female boxes, load the room row, and take everything from the reservation row when
' Yes_Reserved is nonzero. Otherwise the selected tab of TabControl2 picks the source: 0 for the
' room, 2 for a company and 1 for a regular guest. Errors are shown in message boxes, and fields
' set before an error keep their new values.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Frm_QCheckUNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Extra beds come from an on/off setting. Tab 0 takes its rent from GetTariff, and both
    ''' lookups also match the selected rent type. A regular guest with no stored rate gets a new
    ''' guestset row.
    ''' </summary>
    Sub FindRent()
        Dim X As Short
        ' Val reads an empty or non-numeric box as 0, so "2" and "" give 2 guests. The sum is
        ' stored in a Short, and a total above 32767 throws here, outside any Try.
        X = Val(TbNumber2Male.Text) + Val(TbNumber2Female.Text)
        If RSSETTING("AUTOBUNDLEEXBED") = 1 Then
            DR = GetDR("SELECT * FROM ROOM WHERE RNO=" & Q_RNo, 0, 1000000)
            If X > DR.Item("CAPACITY") Then
                ' An EVERYEX of zero or less counts as 1, so there is no division by zero. For
                ' example, 5 guests in a room of capacity 2 with EVERYEX 2 gives (5 - 2) / 2 = 1.5
                ' before it goes into m_HM.
                m_HM = Math.Abs((X - DR.Item("CAPACITY")) / IIf(DR.Item("EVERYEX") <= 0, 1, DR.Item("EVERYEX")))
                ' The EXBED charge is multiplied by that count, and a count of zero or less is
                ' charged as one.
                TBExtraBed.Text = DR.Item("EXBED") * IIf(m_HM <= 0, 1, m_HM)
            Else
                ' At or under capacity the room needs no extra bed.
                TBExtraBed.Text = 0
            End If
        End If
        Dim myrent As Long
        Try
            ' If GetTariff or the conversion throws, the error is ignored and myrent stays 0. The
            ' value is only written to the rent box on tab 0.
            myrent = Convert.ToInt64(GetTariff(ComboBoxRentType.SelectedValue, Q_RNo, X, DateTimePickerArrivalDate.Value, 0))
        Catch ex As Exception

        End Try

        Try
            Using CN As New SqlConnection(CnString)
                Dim DA As SqlDataAdapter
                Dim DS As New DataSet
                Dim CMD As New SqlCommand
                Dim DR As DataRow
                Dim PT As Short
                CN.Open()
                ' The adapter first loads the room row into "rs". Its SelectCommand is then
                ' swapped for CMD, so each later Fill runs whatever CommandText CMD holds at that
                ' moment, and the text must be set before each Fill.
                DA = New SqlDataAdapter("select * from room where rno=" & Q_RNo, CN)
                DA.Fill(DS, "rs")
                CMD.Connection = CN
                DA.SelectCommand = CMD
                ' A reservation overrides every tab. Exit Try skips the rest of the block, and
                ' leaving the Using block still closes the connection.
                If Yes_Reserved <> 0 Then
                    CMD.CommandText = "select * from sptbrs1 where myctrlno=" & Yes_Reserved
                    DSClear(DS, "rs2")
                    DA.Fill(DS, "rs2")
                    ' A missing reservation row makes Rows(0) throw, which the outer Catch
                    ' reports.
                    With DS.Tables("rs2").Rows(0)
                        TbNumber2Discount.Text = .Item("discount")
                        TbNumber2SC.Text = .Item("sc")
                        ' One guest or fewer uses Rent1, and two or more uses rent2. For example,
                        ' 0 or 1 guest gives Rent1 and 3 guests give rent2.
                        TbNumber2Rent.Text = Format(IIf(X <= 1, .Item("Rent1"), .Item("rent2")), "#0.00")
                        ' ORGReservedRent holds the rent as read back from the formatted box.
                        ORGReservedRent = Val(TbNumber2Rent.Text)
                        ComboBoxLT.SelectedIndex = .Item("lttype")
                        ' The food plan name is looked up from the reservation's fptype. If no
                        ' plan row is found, the combo keeps its current text.
                        CMD.CommandText = "select * from gfoodplan where plantype=" & .Item("fptype")
                        Dim CDR As SqlDataReader = CMD.ExecuteReader
                        If CDR.Read Then
                            ComboBoxFoodPlan.Text = CDR.Item("name")
                        End If
                        ' The reader must be closed before CMD runs anything else on this
                        ' connection, because a SqlConnection allows one open reader by default.
                        CDR.Close()
                        CDR.Dispose()
                    End With
                    Exit Try
                End If
                DR = DS.Tables("rs").Rows(0)
                DRV = ComboBoxFoodPlan.SelectedItem
                ' PT is the plan type of the selected food plan. It is matched against fptype in
                ' the company and guest lookups.
                PT = DRV("plantype")
                If TabControl2.SelectedIndex = 0 Then
                    TbNumber2Rent.Text = Format(myrent, "#0.00")
                End If
                If TabControl2.SelectedIndex = 2 Then
                    Dim DRV2 As DataRowView
                    DRV2 = ComboBoxCGCompanyName.SelectedItem
                    ' A company rate matches on company, room wing, food plan and rent type.
                    CMD.CommandText = "select * from gcomset where comno=" & DRV2("comno") & " and wingno=" & DR("roomwing") & " and fptype = " & PT & " and renttype1=" & ComboBoxRentType.SelectedValue
                    Dim DR2 As SqlDataReader = CMD.ExecuteReader
                    ' With no matching company rate, discount and service charge are zero, the
                    ' rent comes from the room row and the stay type comes from the company
                    ' record.
                    If Not DR2.Read Then
                        TbNumber2Discount.Text = 0
                        TbNumber2SC.Text = 0
                        If DRV2("renttype") = 0 Then
                            TbNumber2Rent.Text = Format(IIf(X <= 1, DR("Rent1"), DR("rent2")), "#0.00")
                        Else
                            TbNumber2Rent.Text = Format(IIf(X <= 1, DR("Rent1"), DR("rent2")), "#0.00")
                        End If
                        ComboBoxLT.SelectedIndex = DRV2("lttype")
                    Else
                        ' With a match, only discount and service charge come from the company
                        ' rate. The rent still comes from the room row.
                        TbNumber2Discount.Text = DR2("discount")
                        TbNumber2SC.Text = DR2("sc")
                        TbNumber2Rent.Text = Format(IIf(X <= 1, DR("Rent1"), DR("rent2")), "#0.00")
                    End If
                    DR2.Close()
                    DR2.Dispose()
                End If
                If TabControl2.SelectedIndex = 1 Then
                    DRV = ComboBoxRGGuestNames.SelectedItem
                    CMD.CommandText = "select * from guestad where cno=" & DRV("cno")
                    DSClear(DS, "rs11")
                    ' guestad gives the guest's default discount and service charge, which are
                    ' used when no specific rate exists.
                    DA.Fill(DS, "rs11")
                    ' A regular guest's rate matches on guest, room wing, food plan and rent type, as a company's does.
                    CMD.CommandText = "select * from guestset where cno=" & DRV("cno") & " and roomtype=" & DR("roomwing") & " and fptype=" & PT & " and renttype1=" & ComboBoxRentType.SelectedValue
                    DSClear(DS, "rs22")
                    DA.Fill(DS, "rs22")
                    If DS.Tables("rs22").Rows.Count <= 0 Then
                        Try
                            Dim tmpDR As DataRow = GetDR("select * from room where rno=" & Q_RNo, 0, 1000000)
                            ExecuteSQL(" insert into guestset (cno,roomtype,rent1,rent2,discount,sc,fptype,renttype1,renttype) values (" & DRV("cno") & "," & tmpDR("roomwing") & "," & GetTariff(ComboBoxRentType.SelectedValue, Q_RNo, 1, Now, 0) & "," & GetTariff(ComboBoxRentType.SelectedValue, Q_RNo, 2, Now, 0) & "," & Val(TbNumber2Discount.Text) & "," & Val(TbNumber2SC.Text) & "," & PT & "," & ComboBoxRentType.SelectedValue & "," & ComboBoxLT.SelectedIndex & ")", 0, 999999999, "org")
                        Catch ex As Exception
                            ' An insert failure is only reported, and the fields are still filled
                            ' below.
                            MsgBox(ex.Message & " Error in setting Regular Guest Rent..You can continue", MsgBoxStyle.Information)
                        End Try
                        TbNumber2Discount.Text = DS.Tables("rs11").Rows(0)("discount")
                        TbNumber2SC.Text = DS.Tables("rs11").Rows(0)("SC")
                        TbNumber2Rent.Text = Format(IIf(X <= 1, DR("Rent1"), DR("rent2")), "#0.00")
                    Else
                        TbNumber2Discount.Text = DS.Tables("rs22").Rows(0)("discount")
                        TbNumber2SC.Text = DS.Tables("rs22").Rows(0)("SC")
                        ' With a stored rate, the rent comes from the guestset row, not from the
                        ' room.
                        TbNumber2Rent.Text = Format(IIf(X <= 1, DS.Tables("rs22").Rows(0)("Rent1"), DS.Tables("rs22").Rows(0)("Rent2")), "#0.00")
                        ComboBoxLT.SelectedIndex = DS.Tables("rs22").Rows(0)("lttype")
                    End If
                End If
                CN.Close()
            End Using

        Catch ex As Exception
            ' Any failure, such as an empty selection or a missing row, ends up here.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike FindRent, this version sets no extra beds, and on tab 0 it takes the room's rent1 and
    ''' rent2 instead of a tariff. Its lookups ignore the rent type, and it stores no new guest
    ''' rate.
    ''' </summary>
    Sub FindRentORG()
        Dim X As Short
        X = Val(TbNumber2Male.Text) + Val(TbNumber2Female.Text)
        Try
            Using CN As New SqlConnection(CnString)
                Dim DA As SqlDataAdapter
                Dim DS As New DataSet
                Dim CMD As New SqlCommand
                Dim DR As DataRow
                Dim PT As Short
                CN.Open()
                DA = New SqlDataAdapter("select * from room where rno=" & Q_RNo, CN)
                DA.Fill(DS, "rs")
                CMD.Connection = CN
                DA.SelectCommand = CMD
                If Yes_Reserved <> 0 Then
                    CMD.CommandText = "select * from sptbrs1 where myctrlno=" & Yes_Reserved
                    DA.SelectCommand = CMD
                    DA.Fill(DS, "rs2")
                    With DS.Tables("rs2").Rows(0)
                        TbNumber2Discount.Text = .Item("discount")
                        TbNumber2SC.Text = .Item("sc")
                        TbNumber2Rent.Text = Format(IIf(X <= 1, .Item("Rent1"), .Item("rent2")), "#0.00")
                        ORGReservedRent = Val(TbNumber2Rent.Text)
                        ComboBoxLT.SelectedIndex = .Item("lttype")
                        CMD.CommandText = "select * from gfoodplan where plantype=" & .Item("fptype")
                        Dim CDR As SqlDataReader = CMD.ExecuteReader
                        If CDR.Read Then
                            ComboBoxFoodPlan.Text = CDR.Item("name")
                        End If
                        CDR.Close()
                        CDR.Dispose()
                    End With
                    Exit Try
                End If
                DR = DS.Tables("rs").Rows(0)
                DRV = ComboBoxFoodPlan.SelectedItem
                PT = DRV("plantype")
                If TabControl2.SelectedIndex = 0 Then
                    TbNumber2Rent.Text = Format(IIf(X <= 1, DR("rent1"), DR("rent2")), "#0.00")
                End If
                If TabControl2.SelectedIndex = 2 Then
                    Dim DRV2 As DataRowView
                    DRV2 = ComboBoxCGCompanyName.SelectedItem
                    CMD.CommandText = "select * from gcomset where comno=" & DRV2("comno") & " and wingno=" & DR("roomwing") & " and fptype = " & PT
                    Dim DR2 As SqlDataReader = CMD.ExecuteReader
                    If Not DR2.Read Then
                        TbNumber2Discount.Text = 0
                        TbNumber2SC.Text = 0
                        If DRV2("renttype") = 0 Then
                            TbNumber2Rent.Text = Format(IIf(X <= 1, DR("Rent1"), DR("rent2")), "#0.00")
                        Else
                            TbNumber2Rent.Text = Format(IIf(X <= 1, DR("Rent1"), DR("rent2")), "#0.00")
                        End If
                        ComboBoxLT.SelectedIndex = DRV2("lttype")
                    Else
                        TbNumber2Discount.Text = DR2("discount")
                        TbNumber2SC.Text = DR2("sc")
                        TbNumber2Rent.Text = Format(IIf(X <= 1, DR("Rent1"), DR("rent2")), "#0.00")
                    End If
                    DR2.Close()
                    DR2.Dispose()
                End If
                If TabControl2.SelectedIndex = 1 Then
                    DRV = ComboBoxRGGuestNames.SelectedItem
                    CMD.CommandText = "select * from guestad where cno=" & DRV("cno")
                    ' The tables are filled as "RS11" and "RS22" but read as "rs11" and "rs22". A
                    ' DataSet finds a table name case-insensitively when only one table matches.
                    DA.Fill(DS, "RS11")
                    CMD.CommandText = "select * from guestset where cno=" & DRV("cno") & " and roomtype=" & DR("roomwing") & " and fptype=" & PT
                    DA.Fill(DS, "RS22")
                    If DS.Tables("rs22").Rows.Count <= 0 Then
                        TbNumber2Discount.Text = DS.Tables("rs11").Rows(0)("discount")
                        TbNumber2SC.Text = DS.Tables("rs11").Rows(0)("SC")
                        TbNumber2Rent.Text = Format(IIf(X <= 1, DR("Rent1"), DR("rent2")), "#0.00")
                    Else
                        TbNumber2Discount.Text = DS.Tables("rs22").Rows(0)("discount")
                        TbNumber2SC.Text = DS.Tables("rs22").Rows(0)("SC")
                        ' A stored rate with Renttype 0 keeps the room's rent. Any other value
                        ' uses the stored rents. For example, 2 guests with Renttype 1 get the
                        ' stored Rent2.
                        If DS.Tables("rs22").Rows(0)("Renttype") = 0 Then
                            TbNumber2Rent.Text = Format(IIf(X <= 1, DR("Rent1"), DR("rent2")), "#0.00")
                        Else
                            TbNumber2Rent.Text = Format(IIf(X <= 1, DS.Tables("rs22").Rows(0)("Rent1"), DS.Tables("rs22").Rows(0)("Rent2")), "#0.00")
                        End If
                        ComboBoxLT.SelectedIndex = DS.Tables("rs22").Rows(0)("lttype")
                    End If
                End If
                CN.Close()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the rooms of group M_Grpname that have qcheck 'Y' in GGrid. Each row gets the form's
    ''' current extra-bed and food values.
    ''' </summary>
    Sub GroupUpdate()
        Try
            Dim DSR As New DataSet
            ' Doubling single quotes keeps a group name that contains an apostrophe inside the SQL
            ' string literal.
            ExecuteSQLDs(DS, "select * from room where grpname='" & Replace(M_Grpname, "'", "''") & "' and qcheck='Y'", "1", 10000000, 0, "org")
            GGrid.Rows.Clear()
            ' Rows.Add(count) adds all blank rows at once. It is skipped for zero rows because Add
            ' rejects a count below 1.
            If DS.Tables("1").Rows.Count > 0 Then GGrid.Rows.Add(DS.Tables("1").Rows.Count)
            Dim ROWNo As Short = 0
            For i As Long = 0 To DS.Tables("1").Rows.Count - 1
                ROWNo = i
                GGrid(0, ROWNo).Value = DS.Tables("1").Rows(i).Item("rnoA")
                ' Every row gets the same values, and Val turns an empty box into 0.
                GGrid.Rows.Item(ROWNo).Cells("extrabed").Value = Val(TBExtraBed.Text)
                GGrid.Rows.Item(ROWNo).Cells("food").Value = Val(TBFood.Text)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
