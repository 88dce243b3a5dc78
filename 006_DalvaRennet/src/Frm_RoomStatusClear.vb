' Lists rooms whose status can be changed, shows each status code as a coloured label, and writes
' a new status with an expiry date to every ticked room. PopulateIT binds the room query to Grid1,
' and ColorIT must then pass over the bound rows to turn codes into labels, so each reload is
' followed by it and activation repaints too. Button2 checks the chosen code and date, updates the
' database row by row, reloads, and asks the occupancy form to refresh. Text comparison makes the
' Select Case code matching ignore case.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_RoomStatusClear

    ''' <summary>
    ''' Reapplies labels and colours each time the form gains focus, because PopulateIT only binds
    ''' the data and does not format it.
    ''' </summary>
    Private Sub Frm_RoomStatusClear_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

        Call ColorIT()

    End Sub

    Private Sub Frm_RoomStatusClear_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Starts at tomorrow so the first submit passes Button2's future-date check.
        DateTimePicker1.Value = Now.AddDays(1)
        Call PopulateIT()

    End Sub

    Sub PopulateIT()

        'Grid filling
        Using CN As New SqlConnection(CnString)
            ' Rooms with gno 0 appear for a blank or A to F status, while rooms with any other gno
            ' appear only while their status is G, so giving such a room another code drops it
            ' from the next reload.
            Dim Da As New SqlDataAdapter("select rno,status,rnoa from room where (gno=0 and status in (' ','A','B','C','D','E','F')) or (gno<>0 and status='G') order by status,rno", CN)
            Dim Ds As New DataSet
            Da.Fill(Ds, "ROOM")

            Grid1.DataSource = Ds.Tables("ROOM")
        End Using

        ' Column 3 holds the status code that ColorIT reads, so it stays hidden; only column 0,
        ' which CheckBox1 fills with True or False, is left editable.
        Grid1.Columns(3).Visible = False
        Grid1.Columns(0).ReadOnly = False
        Grid1.Columns(1).ReadOnly = True
        Grid1.Columns(2).ReadOnly = True

    End Sub

    Sub ColorIT()

        ' An empty grid gives -1 here and the loop does not run.
        Dim RowsFetched As Integer = Grid1.RowCount - 1
        For i As Integer = 0 To RowsFetched

            If Grid1(3, i).Value IsNot Nothing Then
                ' The code is trimmed, so a blank status stored as ' ' matches Case "" and shows
                ' as Ready; any code outside A to G or blank leaves column 1 unchanged.
                Select Case Grid1(3, i).Value.ToString.Trim
                    Case "A"
                        Grid1(1, i).Style.BackColor = Color.Blue
                        Grid1(1, i).Style.ForeColor = Color.White
                        Grid1(1, i).Value = "Uncleaned"
                    Case "B"
                        Grid1(1, i).Style.BackColor = Color.Green
                        Grid1(1, i).Style.ForeColor = Color.White
                        Grid1(1, i).Value = "Under Repair"
                    Case "C"
                        Grid1(1, i).Style.BackColor = Color.Yellow
                        Grid1(1, i).Style.ForeColor = Color.Black
                        Grid1(1, i).Value = "AC Repair"
                    Case "D"
                        Grid1(1, i).Style.BackColor = Color.DarkMagenta
                        Grid1(1, i).Style.ForeColor = Color.White
                        Grid1(1, i).Value = "Plumbing Repair"
                    Case "E"
                        Grid1(1, i).Style.BackColor = Color.Red
                        Grid1(1, i).Style.ForeColor = Color.White
                        Grid1(1, i).Value = "Electrical"
                    Case "F"
                        Grid1(1, i).Style.BackColor = Color.LightGray
                        Grid1(1, i).Style.ForeColor = Color.Black
                        Grid1(1, i).Value = "Fridge Repair"
                    Case "G"
                        Grid1(1, i).Style.BackColor = Color.Orange
                        Grid1(1, i).Style.ForeColor = Color.Black
                        Grid1(1, i).Value = "Make My Room"
                    Case ""
                        Grid1(1, i).Style.BackColor = Color.White
                        Grid1(1, i).Style.ForeColor = Color.Black
                        Grid1(1, i).Value = "Ready"
                End Select
            End If

        Next

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' Blank is the Ready code, the same value the clean radio button picks; it is used only
        ' once a button is checked, otherwise the handler exits below.
        Dim StatusType As String = " "

        If RadioButtonacrepair.Checked Then
            StatusType = "C"
        ElseIf RadioButtoncleanstatus.Checked Then
            StatusType = " "
        ElseIf RadioButtonelectrical.Checked Then
            StatusType = "E"
        ElseIf RadioButtonfridge.Checked Then
            StatusType = "F"
        ElseIf RadioButtonplumbing.Checked Then
            StatusType = "D"
        ElseIf RadioButtonunclean.Checked Then
            StatusType = "A"
        ElseIf RadioButtonunderrepair.Checked Then
            StatusType = "B"
        Else
            MsgBox("You have not selected any of the Status Type to Mark")
            Exit Sub
        End If

        'checks for a future day selection for Status till life

        If DateDiff(DateInterval.Day, DateTimePicker1.Value, Today) >= 0 Then
            ' DateDiff counts days from the picker to today, so tomorrow gives -1 and passes,
            ' while today gives 0 and a past date a positive count, both landing here.
            MsgBox("Enter a future date for Status Life")
            Exit Sub
        End If

        'Updation part
        Using CN As New SqlConnection(CnString)
            CN.Open()
            ' One command serves every ticked row; its parameters are cleared on each pass so the
            ' same names are not added twice.
            Dim CMD As New SqlCommand()
            CMD.Connection = CN

            Dim RowsFetched As Integer = Grid1.RowCount - 1

            For ctr As Integer = 0 To RowsFetched
                ' CBool turns an untouched tick cell holding Nothing into False, so only ticked
                ' rows are updated.
                If CBool(Grid1.Rows(ctr).Cells("check").Value) Then
                    CMD.CommandText = "update room set status=@status,statusupto=@statusupto where rno=@rno"
                    CMD.Parameters.Clear()
                    CMD.Parameters.AddWithValue("@status", StatusType)
                    ' The expiry is sent as the text FormatDate builds with the dd MMM yyyy
                    ' pattern.
                    CMD.Parameters.AddWithValue("@statusupto", FormatDate(DateTimePicker1.Value, "dd MMM yyyy"))
                    ' The room number for the WHERE clause comes from column 2 of the grid.
                    CMD.Parameters.AddWithValue("@rno", Grid1(2, ctr).Value)
                    CMD.ExecuteNonQuery()
                End If
            Next
        End Using

        ' Reloading rebinds the grid, so ColorIT has to follow to relabel the fresh rows.
        Call PopulateIT()
        Call ColorIT()

        RadioButtonacrepair.Checked = False
        RadioButtoncleanstatus.Checked = False
        RadioButtonelectrical.Checked = False
        RadioButtonfridge.Checked = False
        RadioButtonplumbing.Checked = False
        RadioButtonunclean.Checked = False
        RadioButtonunderrepair.Checked = False
        ' The picker returns to today, so the next submit is rejected until the date is moved
        ' forward.
        DateTimePicker1.Value = Now

        'Refresh the opended Forms

        Frm_Occupancy.Btn_Refresh_Click(Me, e)

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        Call PopulateIT()
        Call ColorIT()

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged

        Dim RowsFetched As Integer = Grid1.RowCount - 1
        For i As Integer = 0 To RowsFetched
            ' Copies the header tick box state into column 0 of every row, ticking or unticking
            ' all rooms at once.
            Grid1.Rows(i).Cells(0).Value = CheckBox1.Checked
        Next

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

        ' Steps the expiry date back one day; the future-date rule is checked only on submit.
        DateTimePicker1.Value = DateAdd(DateInterval.Day, -1, DateTimePicker1.Value)

    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        ' Steps the expiry date forward one day.
        DateTimePicker1.Value = DateAdd(DateInterval.Day, 1, DateTimePicker1.Value)

    End Sub

End Class
