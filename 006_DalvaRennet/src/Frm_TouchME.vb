' Shows a full-screen touch picker that lists the rows of the restco table in a centered list
' view, with three labels acting as a mode switch stored in G_TouchMode. On load, the form fills
' the primary screen's working area and places the close button and labels 200 pixels from the
' right edge. It then centers and fills the list through UpDtLV and highlights the label for the
' current mode. Clicking a row copies that row's channel and company into globals, disposes this
' form and opens Frm_TouchTable modally.
Imports System.Data.DataSet
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class Frm_TouchME
    Public Sub UpDtLV()
        Dim rs As New DataSet
        ListView1.Items.Clear()
        ' Rows come back sorted by name, so list positions follow name order.
        Call ExecuteSQLDs(rs, "select * from restco order by name", "rest", 10000000, 0, "org")
        Dim itm As ListViewItem
        For j As Integer = 0 To rs.Tables("rest").Rows.Count - 1
            ' The second argument makes row j use image index j from the list's image list.
            itm = ListView1.Items.Add(rs.Tables("rest").Rows(j).Item("name").ToString.Trim, j)
            ' Channel and company become sub-items 1 and 2, the positions ListView1_Click reads
            ' back.
            itm.SubItems.Add(rs.Tables("rest").Rows(j).Item("channel"))
            itm.SubItems.Add(rs.Tables("rest").Rows(j).Item("company"))
        Next j
    End Sub
    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click
    End Sub

    Private Sub Frm_TouchME_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim pnt As New Point(0, 0)
        Dim sizeform As New System.Drawing.Size
        Dim sizectrl As New System.Drawing.Size
        Dim itm As ListViewItem
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Location = pnt
        Me.ButtonClose.Location = New System.Drawing.Point(Screen.PrimaryScreen.WorkingArea.Width - 200, Me.ButtonClose.Location.Y)
        Me.Label2.Location = New System.Drawing.Point(Screen.PrimaryScreen.WorkingArea.Width - 200, Me.Label2.Location.Y)
        Me.Label3.Location = New System.Drawing.Point(Screen.PrimaryScreen.WorkingArea.Width - 200, Me.Label3.Location.Y)
        Me.Label4.Location = New System.Drawing.Point(Screen.PrimaryScreen.WorkingArea.Width - 200, Me.Label4.Location.Y)
        sizeform = New System.Drawing.Size
        sizectrl = New System.Drawing.Size
        sizectrl = Me.ListView1.Size
        ' The division yields a Double that is rounded when stored as an Integer. For example,
        ' width 1366 minus list width 801 gives 282.5, which banker's rounding turns into 282.
        Dim x As Integer = (Screen.PrimaryScreen.WorkingArea.Width - sizectrl.Width) / 2
        Dim y As Integer = (Screen.PrimaryScreen.WorkingArea.Height - sizectrl.Height) / 2
        Dim pnt2 As New Point(x, y)
        Me.ListView1.Location = pnt2
        Call UpDtLV()
        For i As Integer = 0 To Me.ListView1.Items.Count - 1
            ' Sub-items must keep their own style, so the Cyan set next colours only the name
            ' column.
            Me.ListView1.Items(i).UseItemStyleForSubItems = False
        Next i
        For i As Integer = 0 To Me.ListView1.Items.Count - 1
            Me.ListView1.Items(i).BackColor = Drawing.Color.Cyan
        Next i
        ' A mode outside 1 to 3 leaves every label uncoloured.
        If G_TouchMode = 1 Then
            Me.Label2.BackColor = System.Drawing.Color.Goldenrod
        Else
            If G_TouchMode = 2 Then
                Me.Label3.BackColor = System.Drawing.Color.Goldenrod
            Else
                If G_TouchMode = 3 Then
                    Me.Label4.BackColor = System.Drawing.Color.Goldenrod
                End If
            End If
        End If
    End Sub

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each label handler marks its own label Goldenrod and the other two Gold, so one label is
    ''' highlighted at a time.
    ''' </summary>
    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click
        Me.Label2.BackColor = System.Drawing.Color.Goldenrod
        Me.Label3.BackColor = System.Drawing.Color.Gold
        Me.Label4.BackColor = System.Drawing.Color.Gold
        G_TouchMode = 1
    End Sub

    Private Sub Label3_Click(sender As System.Object, e As System.EventArgs) Handles Label3.Click
        Me.Label2.BackColor = System.Drawing.Color.Gold
        Me.Label3.BackColor = System.Drawing.Color.Goldenrod
        Me.Label4.BackColor = System.Drawing.Color.Gold
        G_TouchMode = 2
    End Sub

    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs) Handles Label4.Click
        Me.Label2.BackColor = System.Drawing.Color.Gold
        Me.Label3.BackColor = System.Drawing.Color.Gold
        Me.Label4.BackColor = System.Drawing.Color.Goldenrod
        G_TouchMode = 3
    End Sub

    Private Sub ListView1_Click(sender As Object, e As System.EventArgs) Handles ListView1.Click
        ' CInt requires the channel and company text to be numeric; these values are what
        ' Frm_TouchTable gets through the globals.
        G_TouchRest = CInt(Me.ListView1.SelectedItems.Item(0).SubItems(1).Text)
        G_TouchCompany = CInt(Me.ListView1.SelectedItems.Item(0).SubItems(2).Text)
        Me.Dispose()
        ' ShowDialog blocks here until Frm_TouchTable closes.
        Frm_TouchTable.ShowDialog()
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub
End Class
