' Handles the room-block part of the reservation form. Clicking a GridBlock row fills ListView1
' with the rooms of that row's type that are free between the two date pickers, and ticks the
' rooms already saved as a comma-separated list in the row's third cell. Ticking or unticking an
' item writes the ticked room numbers back into that cell, so the cell and the list stay in step.
' Both handlers show the ticked count over the listed count in LabelSelection.
Imports System.Data.SqlClient
Imports System.String
Imports System.Object
Imports System.Array
Imports System.Math
Imports System.Convert

Partial Public Class Frm_Reservation
    Inherits System.Windows.Forms.Form

    Private Sub GridBlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridBlock.Click
        Try
            'v2.9.46
            Dim rryIdsSel As String
            Dim rrySel() As String
            Dim strFrom As String
            Dim strTo As String
            Dim strSQL, strCriteria, strRno As String
            Dim GridRow As DataGridViewRow
            Dim itm As ListViewItem


            GridRow = GridBlock.CurrentRow

            If IsNothing(GridBlock.CurrentRow) Then
                Exit Sub
            End If


            ' A Nothing third cell is treated as an empty saved selection.
            If GridRow.Cells(2).Value Is Nothing Then
                rryIdsSel = ""
            Else
                rryIdsSel = GridRow.Cells(2).Value
            End If

            'populate list view of non arrived rooms
            rrySel = Microsoft.VisualBasic.Strings.Split(rryIdsSel, ",", , CompareMethod.Text)
            Dim SelectedCount As Integer = 0
            strFrom = FormatDate(DateTimePicker1.Value, "dd MMM yyyy HH:mm tt")

            strTo = FormatDate(DateTimePicker2.Value, "dd MMM yyyy " + ComboBoxHours.Text)

            Dim strRoomType As String = GridRow.Cells(0).Value.ToString

            ' Dates become seconds from a fixed base, so overlaps are compared as integers. An end
            ' is reduced by one second so that a stay ending exactly when the period starts is not
            ' a clash. For example, a reservation from 10:00 to 12:00 gives a last second of
            ' 11:59:59. Against @from of 12:00, none of the three tests match, so that room stays
            ' available. Only reservations with rooms not yet arrived or cancelled count.
            strCriteria = "rno not in (select rno from sptbrooms_v where noofrooms-(arrivedrooms+cancelledrooms)" &
            " > 0 and (" &
            "(roomtype=@roomtype and " &
            "datediff(s,'1/1/90',arrivaldate)" &
            " between " &
            "datediff(s,'1/1/90',@from) and datediff(s,'1/1/90',@to)-1" &
            " or " &
            "datediff(s,'1/1/90',departuredate)-1" &
            " between " &
            "datediff(s,'1/1/90',@from) and datediff(s,'1/1/90',@to)-1) "

            strCriteria = strCriteria & _
            " or (roomtype=@roomtype and " &
            "datediff(s,'1/1/90',@from)" &
            " between " &
            "datediff(s,'1/1/90',arrivaldate) and datediff(s,'1/1/90',departuredate)-1 )"

            strCriteria = strCriteria & _
                        " or (roomtype=@roomtype and " &
            "datediff(s,'1/1/90',@to)-1" &
            " between " &
            "datediff(s,'1/1/90',arrivaldate) and datediff(s,'1/1/90',departuredate)-1)) "

            ' The excluded set is the union of rooms held by clashing reservations and rooms whose
            ' current guest is expected to leave after @from. The closing bracket before the order
            ' by ends that not-in subquery.
            strSQL = "select * from room join wings on wings.wingno=room.roomwing where description=@roomtype and " & strCriteria & _
            " union select room.rno from room join guest on guest.gno=room.gno " & _
            "where roomtype=@roomtype and room.gno<>0 and datediff(s,'1/1/90',expecteddep) > datediff(s,'1/1/90',@from)  ) order by rno"
            Dim CN As New SqlConnection(CnString)
            ' The Finally block disposes the connection even when the read fails. The exception
            ' then reaches the outer Catch and is shown in a message box.
            Try
                CN.Open()
                Dim CMD As New SqlCommand(strSQL, CN)
                CMD.Parameters.AddWithValue("@roomtype", strRoomType)
                CMD.Parameters.AddWithValue("@from", strFrom)
                CMD.Parameters.AddWithValue("@to", strTo)
                ' execute query
                Dim DR As SqlDataReader = CMD.ExecuteReader()
                ' read results
                ListView1.Items.Clear()
                While DR.Read
                    itm = ListView1.Items.Add(DR("rno").ToString)

                    strRno = DR("rno").ToString
                    Dim isSelected As Boolean = False
                    For Each strSel As String In rrySel
                        ' Saved numbers are trimmed and matched without regard to case.
                        If String.Compare(strSel.Trim, strRno, True) = 0 Then isSelected = True
                    Next
                    If isSelected Then
                        ' Setting Checked raises ListView1_ItemChecked. That handler rewrites the
                        ' third cell during loading with only the listed rooms ticked so far.
                        itm.Checked = True
                        SelectedCount += 1
                    End If

                End While

                CN.Close()

            Finally
                If Not CN Is Nothing Then
                    CN.Dispose()
                End If
            End Try

            ' Three ticked rooms out of eight listed show as "3 / 8".
            LabelSelection.Text = SelectedCount & " / " & ListView1.Items.Count

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub CheckBoxPickUp_LostFocus(sender As System.Object, e As System.EventArgs) Handles CheckBoxPickUp.LostFocus

        ' Leaving the control clears its highlight back to transparent.
        CheckBoxPickUp.BackColor = Color.Transparent
    End Sub

    Private Sub Chk_Tent_LostFocus(sender As System.Object, e As System.EventArgs) Handles Chk_Tent.LostFocus

        Chk_Tent.BackColor = Color.Transparent
    End Sub

    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        'v2.9.27

        Dim strchecks As String = ""
        Dim SelectedCount As Integer = 0
        Dim I As Integer

        For I = 0 To ListView1.Items.Count - 1

            If ListView1.Items(I).Checked = True Then
                strchecks = strchecks & ListView1.Items(I).Text.Trim & ","
                SelectedCount += 1
            End If

        Next I

        If Len(strchecks) > 0 Then
            ' This drops the trailing comma, so "101,102," becomes "101,102". An empty string is
            ' left as it is.
            strchecks = Mid(strchecks, 1, Len(strchecks) - 1)

        End If

        LabelSelection.Text = SelectedCount & " / " & ListView1.Items.Count

        ' The list is saved into the current grid row, so clicking that row again re-ticks the
        ' same rooms.
        GridBlock.CurrentRow.Cells(2).Value = strchecks


    End Sub

End Class
