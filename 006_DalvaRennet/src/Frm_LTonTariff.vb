' Maintains the rows of the ltontariff table. A grid lists each row's start and end dates and two
' Y/N flags, and entering a row copies its values into two date pickers and two combo boxes. New
' or Edit unlocks those inputs and sets EMode, and OK then inserts or updates a row and reloads
' the grid through DGV1UpDate. Cancel, or any return of focus to the grid, locks the inputs again
' through CancelEdit. Option Compare Text makes string comparisons in this file case-insensitive,
' so the "Y" checks in CellEnter also match "y".
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_LTonTariff
    ''' <summary>
    ''' Holds the single table "tb1", which is reused on every reload rather than recreated.
    ''' </summary>
    Dim DS As New DataSet
    Dim SQL As String
    ''' <summary>
    ''' 0 means OK updates the selected row and 1 means OK inserts a new row. New and Edit set it,
    ''' and OK reads it.
    ''' </summary>
    Dim EMode As Integer
    Private Sub Frm_LTonTariff_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form as soon as it is closed, so a fresh instance is needed to show it
        ' again.
        MyBase.Dispose()
    End Sub
    Private Sub Frm_LTonTariff_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = G_LTNameSh & " On Tariff Settings"
        DGV1UpDate()
    End Sub
    Public Sub DGV1UpDate()
        Dim DA1 As SqlClient.SqlDataAdapter
        Using CnSql1 As SqlClient.SqlConnection = New SqlClient.SqlConnection(CnString)
            CnSql1.Open()
            SQL = "select ctrlno,[Starting From]=convert(varchar(20),sdt,106),[Upto]=convert(varchar(20),edt,106),[Tax on Tariff 'YES' or 'No']=ltontariff,LTRATEONTARIFF from ltontariff order by ctrlno"
            DA1 = New SqlClient.SqlDataAdapter(SQL, CnSql1)
            ' Fill appends into an existing table, so without this clear every reload would
            ' duplicate the rows.
            If DS.Tables.Contains("tb1") Then DS.Tables("tb1").Clear()
            DA1.Fill(DS, "tb1")
            DGV1.DataSource = DS.Tables("tb1")
            ' Column 0 is ctrlno; it stays hidden but is still read by OK as the key for updates.
            DGV1.Columns(0).Visible = False
            DGV1.Columns(1).Width = 100 'To set particular column width
            DGV1.Columns(2).Width = 100
            DGV1.Columns(3).Width = 120
            DGV1.Columns(4).Width = 120
        End Using
    End Sub

    Private Sub ButtonRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetrieve.Click
        DGV1UpDate()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEnter
        ' Cells 1 and 2 hold text from SQL date style 106, and VB converts that text implicitly
        ' when assigning it to Value.
        DateTimePicker1.Value = DGV1.CurrentRow.Cells(1).Value
        DateTimePicker2.Value = DGV1.CurrentRow.Cells(2).Value
        ' Combo index 0 stands for the yes choice, matching OK, which stores the first character
        ' of the selected item.
        If DGV1.CurrentRow.Cells(3).Value = "Y" Then
            ComboBox1.SelectedIndex = 0
        Else
            ComboBox1.SelectedIndex = 1
        End If
        If DGV1.CurrentRow.Cells(4).Value = "Y" Then
            ComboBox2.SelectedIndex = 0
        Else
            ComboBox2.SelectedIndex = 1
        End If
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        ' Leaves the grid's current row as the target, since OK reads ctrlno from it.
        EMode = 0
        DateTimePicker1.Enabled = True
        DateTimePicker2.Enabled = True
        ComboBox1.Enabled = True
        ComboBox2.Enabled = True
        ButtonOK.Enabled = True
        ButtonNew.Enabled = False
        ButtonEdit.Enabled = False
        ButtonRetrieve.Enabled = False
        ButtonCancel.Enabled = True
        DateTimePicker1.Focus()
    End Sub
    ''' <summary>
    ''' Returns the form to browse mode. It is also run whenever the grid gains focus, including the
    ''' focus OK sets at its end.
    ''' </summary>
    Public Sub CancelEdit()
        DateTimePicker1.Enabled = False
        DateTimePicker2.Enabled = False
        ComboBox1.Enabled = False
        ComboBox2.Enabled = False
        ButtonOK.Enabled = False
        ButtonNew.Enabled = True
        ButtonEdit.Enabled = True
        ButtonRetrieve.Enabled = True
        ButtonCancel.Enabled = False
    End Sub
    Private Sub DGV1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.GotFocus
        CancelEdit()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        EMode = 1
        DateTimePicker1.Enabled = True
        DateTimePicker2.Enabled = True
        ComboBox1.Enabled = True
        ComboBox2.Enabled = True
        ButtonOK.Enabled = True
        ButtonNew.Enabled = False
        ButtonEdit.Enabled = False
        ButtonRetrieve.Enabled = False
        ButtonCancel.Enabled = True
        DateTimePicker1.Focus()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Both flags may not be yes at once; on this message nothing is saved and edit mode stays
        ' open.
        If ComboBox1.SelectedIndex = 0 And ComboBox2.SelectedIndex = 0 Then
            MsgBox("You can not select both the options to 'YES' ")
            Exit Sub
        End If
        If EMode = 0 Then
            Using CnSql1 As SqlClient.SqlConnection = New SqlClient.SqlConnection(CnString)
                CnSql1.Open()
                SQL = "update ltontariff set sdt = @sdt, edt = @edt, ltontariff = @ltontariff, ltrateontariff = @ltrateontariff where ctrlno = @ctrlno"
                Dim CmSql1 As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQL, CnSql1)
                ' Dates go to the database as text in the same day, month-name, year shape the
                ' grid displays.
                CmSql1.Parameters.AddWithValue("@sdt", FormatDate(DateTimePicker1.Value, "dd MMM yyyy"))
                CmSql1.Parameters.AddWithValue("@edt", FormatDate(DateTimePicker2.Value, "dd MMM yyyy"))
                ' Only the first character is stored, so an item such as "Yes" saves "Y", which is
                ' the value CellEnter tests for.
                CmSql1.Parameters.AddWithValue("@ltontariff", ComboBox1.SelectedItem.ToString.Substring(0, 1))
                CmSql1.Parameters.AddWithValue("@ltrateontariff", ComboBox2.SelectedItem.ToString.Substring(0, 1))
                ' The hidden ctrlno of the current row selects the single row to change.
                CmSql1.Parameters.AddWithValue("@ctrlno", DGV1.CurrentRow.Cells(0).Value)
                CmSql1.ExecuteNonQuery()
                DGV1UpDate()
            End Using
        Else
            Using CnSql1 As SqlClient.SqlConnection = New SqlClient.SqlConnection(CnString)
                CnSql1.Open()
                ' ctrlno is not supplied by this insert.
                SQL = "insert into ltontariff (sdt,edt,ltontariff,ltrateontariff) values (@sdt,@edt,@ltontariff,@ltrateontariff)"
                Dim CmSql1 As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQL, CnSql1)
                CmSql1.Parameters.AddWithValue("@sdt", FormatDate(DateTimePicker1.Value, "dd MMM yyyy"))
                CmSql1.Parameters.AddWithValue("@edt", FormatDate(DateTimePicker2.Value, "dd MMM yyyy"))
                CmSql1.Parameters.AddWithValue("@ltontariff", ComboBox1.SelectedItem.ToString.Substring(0, 1))
                CmSql1.Parameters.AddWithValue("@ltrateontariff", ComboBox2.SelectedItem.ToString.Substring(0, 1))
                CmSql1.ExecuteNonQuery()
                DGV1UpDate()
            End Using
        End If
        ' Focusing the grid fires GotFocus, which calls CancelEdit and locks the inputs after a
        ' successful save.
        DGV1.Focus()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        CancelEdit()
    End Sub
End Class
