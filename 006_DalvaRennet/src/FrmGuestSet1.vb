' Lets a user view and edit rent settings for one guest, one food plan and one rent type, with one
' grid row for each wing holding rent, second rent, discount and service charge. Load fills the
' food-plan list, the rent-type list and the guest list. The edit button sets RentEdit and calls
' FillDGV, which reads saved guestset rows joined to wings. FillDGV does nothing while RentEdit is
' false, so food-plan changes reload the grid only during an edit. Save deletes the stored rows
' for the selected keys and inserts the grid rows in one batch, taking the wing number from the
' hidden sixth column.
Imports System.Data.SqlClient
Imports JalroDex
Public Class FrmGuestSet1
    Dim ComingFromEdit As Boolean
    Dim SQL As String
    ''' <summary>
    ''' Shared DataSet holding the "foodplan", "guest" and "rt" tables that the combo boxes are
    ''' bound to.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim EditMode As String
    ''' <summary>
    ''' True from the edit click until Cancel, and it gates FillDGV.
    ''' </summary>
    Dim RentEdit As Boolean
    Sub FillDGV()
        On Error GoTo ErrFillDGV
        ' Binding ComboBoxFoodPlan in Load can raise SelectedIndexChanged, and this guard keeps
        ' that from querying before an edit is started.
        If Not (RentEdit) Then Exit Sub
        Using CN = New System.Data.SqlClient.SqlConnection(CnString)
            CN.Open()
            ' Wings is the left side and the guest keys sit in the ON clause, so every wing gives
            ' a row. The guestset columns are null for wings with no saved setting, which is why
            ' each value passes through GiveNull.
            SQL = "select guestset.*,des=wings.description,wings.wingno wno  from " & _
                    " wings left join guestset on guestset.roomtype=wings.wingno and guestset.cno=" & _
                    "@cno  and fptype= @fptype and renttype1=" & _
                    "@renttype1" & _
                    " order by des "
            Dim CMD1 As New SqlClient.SqlCommand(SQL, CN)
            CMD1.Parameters.AddWithValue("@cno", Me.PbList1.LSTWords.SelectedValue)
            CMD1.Parameters.AddWithValue("@fptype", Me.ComboBoxFoodPlan.SelectedValue)
            ' When no rent type is selected, 0 is sent instead of Nothing.
            CMD1.Parameters.AddWithValue("@renttype1", IIf(IsNothing(ComboBoxRentType.SelectedValue), 0, ComboBoxRentType.SelectedValue))
            Dim rs As SqlClient.SqlDataReader = CMD1.ExecuteReader
            ' YesNo tells whether the last Read produced a row, and the loop reads the next row
            ' before testing it again.
            Dim YesNo As Boolean = rs.Read
            Dim I As Integer = 0
            DGV1.Rows.Clear()
            ' Only the first row decides Label4: "YES" if that wing already has a stored setting.
            If YesNo Then Me.Label4.Text = IIf(IsDBNull(rs("roomtype")), "NO", "YES")
            If YesNo Then
                ' The stored renttype is used as ComboBox1's index, matching the index that Save
                ' writes.
                ComboBox1.SelectedIndex = GiveNull(rs("renttype"), 0, 0)
                Do Until YesNo = False
                    With DGV1
                        .Rows.Add(1)
                        .Item(0, I).Value = rs("des")
                        ' "#0.00" shows 1250 as "1250.00" and 0.5 as "0.50".
                        .Item(1, I).Value = Format(GiveNull(rs("rent1"), 0, 0), "#0.00")
                        .Item(2, I).Value = Format(GiveNull(rs("rent2"), 0, 0), "#0.00")
                        .Item(3, I).Value = Format(GiveNull(rs("discount"), 0, 0), "#0.00")
                        .Item(4, I).Value = Format(GiveNull(rs("sc"), 0, 0), "#0.00")
                        ' The wing number goes into hidden column 5, and Save binds it as that
                        ' row's @roomtypeN.
                        .Item(5, I).Value = rs("wno")
                        I = I + 1
                    End With
                    YesNo = rs.Read
                Loop
            Else
                Me.Label4.Text = "NO"
                ' The first reader must be closed before the same connection runs another reader.
                rs.Close()
                ComboBox1.SelectedIndex = 0
                ' This fallback runs when the first query returns no rows, and it builds
                ' zero-valued rows from wings alone.
                SQL = "select  rent1=0,rent2=0,discount=0,sc=0,des=wings.description,wings.wingno wno  from " & _
                           " wings  order by des"
                CMD1.CommandText = SQL
                CMD1.Parameters.Clear()
                rs = CMD1.ExecuteReader
                I = 0

                Do While rs.Read
                    With DGV1
                        .Rows.Add(1)
                        .Item(0, I).Value = rs("des")
                        .Item(1, I).Value = Format(GiveNull(rs("rent1"), 0, 0), "#0.00")
                        .Item(2, I).Value = Format(GiveNull(rs("rent2"), 0, 0), "#0.00")
                        .Item(3, I).Value = Format(GiveNull(rs("discount"), 0, 0), "#0.00")
                        .Item(4, I).Value = Format(GiveNull(rs("sc"), 0, 0), "#0.00")
                        .Item(5, I).Value = rs("wno")
                        I = I + 1
                    End With

                Loop
                ' Selects the rent type whose ctrlno is 1.
                ComboBoxRentType.SelectedValue = 1
            End If

        End Using

        ' Widens the first column after filling, from the 100 set in Load to 200.
        DGV1.Columns(0).Width = 200
        Exit Sub
ErrFillDGV:
        ' A failed query leaves the grid unread, so the edit is closed before a save can write it.
        MsgBox(Err.Description)
        ButtonCancelEdit_Click(ButtonCancelEdit, EventArgs.Empty)
    End Sub


    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub FrmGuestSet1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' This runs on every activation: any width other than 822 maximizes the form.
        If Not (Me.Width = 822) Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub FrmGuestSet1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub FrmGuestSet1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With DGV1
            .ColumnCount = 6
            .Columns(0).HeaderText = "Room Type"
            .Columns(1).HeaderText = "Rent"
            .Columns(2).HeaderText = "Rent2"
            .Columns(3).HeaderText = "Discount"
            .Columns(4).HeaderText = "Service Chgs"
            .Columns(5).HeaderText = "Wing No."
            .Columns(0).Width = 100
            .Columns(1).Width = 60
            .Columns(2).Width = 65
            .Columns(3).Width = 65
            .Columns(4).Width = 65
            .Columns(5).Width = 65
            ' The frozen room-type column stays visible while the user scrolls the amount columns.
            ' Column 5 is hidden but still read by Save.
            .Columns(0).Frozen = True
            .Columns(0).ReadOnly = True
            .Columns(5).ReadOnly = True
            .Columns(5).Visible = False
        End With
        Dim CMD As SqlClient.SqlCommand
        Dim DA As SqlClient.SqlDataAdapter
        Using CN = New System.Data.SqlClient.SqlConnection(CnString)
            CN.Open()
            SQL = "select * from gfoodplan order by name"
            DA = New SqlClient.SqlDataAdapter(SQL, CN)
            DA.Fill(DS, "foodplan")
            ComboBoxFoodPlan.DataSource = DS.Tables("foodplan")
            ComboBoxFoodPlan.DisplayMember = "name"
            ComboBoxFoodPlan.ValueMember = "plantype"
            CMD = New SqlClient.SqlCommand()
            CMD.Connection = CN
            CMD.CommandText = "select name,cno from guestad order by name"
            ' The adapter is reused with a new command on the same open connection to fill
            ' "guest".
            DA.SelectCommand = CMD
            DA.Fill(DS, "guest")
            ' PbList1 loads its own list from the same guest query. Its SelectedValue supplies cno
            ' to FillDGV and Save.
            PbList1.CNSTR = CnString
            PbList1.SQL = CMD.CommandText
            PbList1.DPMember = "name"
            PbList1.VALMember = "cno"
            PbList1.GetData()
        End Using
        ExecuteSQLDs(DS, "select * from renttype order by name", "rt", 10000000, 0, "org")
        With ComboBoxRentType
            .DataSource = DS.Tables("rt")
            .DisplayMember = "name"
            .ValueMember = "ctrlno"
        End With
        SetIndex(ComboBoxRentType, 0)
    End Sub


    Private Sub ButtonEditRentSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditRentSetting.Click
        ' RentEdit is set before FillDGV runs so that its guard lets the query through.
        RentEdit = True
        FillDGV()
        ' FillDGV clears it again, through Cancel, when its query fails.
        If Not (RentEdit) Then Exit Sub
        ' Locking the guest list keeps cno equal to the guest the grid was loaded for until Save
        ' or Cancel.
        PbList1.Enabled = False
        ButtonEditRentSetting.Enabled = False
        GroupBox3.Text = "Rent Setting : " & PbList1.LSTWords.Text.Trim
        GroupBox3.Visible = True
        ComboBoxFoodPlan.Focus()
    End Sub

    Private Sub ButtonSaveToDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSaveToDatabase.Click
        If (MsgBox("Can these changes be effected?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Updation") = MsgBoxResult.No) Then Exit Sub
        Dim SQLITEMS As String = ""
        For I As Integer = 0 To DGV1.Rows.Count - 1
            For J As Integer = 0 To 5
                ' Empty cells are set to 0, including column 5, so a row with no wing number is
                ' saved with roomtype 0.
                If (IsNothing(DGV1.Item(J, I).Value)) Then DGV1.Item(J, I).Value = 0
            Next
            ' Each row gets its own parameter name from its index, so row 2 uses @roomtype2. The
            ' cno, fptype and renttype1 parameters are shared by all rows. Amounts are written as
            ' literals through Val, so "1250.00" becomes 1250 and text not starting with a number
            ' becomes 0.
            SQLITEMS = SQLITEMS & " insert into guestset (cno,roomtype,rent1,rent2,discount,sc,fptype,renttype1,renttype) values (" & _
                "@cno" & "," & _
                "@roomtype" & I & "," & _
                Val(GiveNull(DGV1.Rows(I).Cells(1).Value, 0, 0)) & "," & _
                Val(GiveNull(DGV1.Rows(I).Cells(2).Value, 0, 0)) & "," & _
                Val(GiveNull(DGV1.Rows(I).Cells(3).Value, 0, 0)) & "," & _
                Val(GiveNull(DGV1.Rows(I).Cells(4).Value, 0, 0)) & "," & _
                "@fptype" & "," & _
                "@renttype1" & "," & _
                Me.ComboBox1.SelectedIndex & ") if @@error<>0 goto e_error "
        Next
        ' The whole save runs as one batch: rows for this guest, food plan and rent type are
        ' deleted. Then one insert per grid row runs, and any failed insert jumps to e_error,
        ' which rolls back and raises an error.
        SQL = "begin transaction " & _
              " delete from guestset where cno=@cno and fptype=@fptype and renttype1=@renttype1" & SQLITEMS & _
            " commit transaction return e_error: rollback transaction raiserror('Error',16,-1)"
        Using CN = New System.Data.SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim CMD1 As New SqlClient.SqlCommand(SQL, CN)
            CMD1.Parameters.AddWithValue("@cno", Me.PbList1.LSTWords.SelectedValue)
            CMD1.Parameters.AddWithValue("@fptype", Me.ComboBoxFoodPlan.SelectedValue)
            CMD1.Parameters.AddWithValue("@renttype1", Me.ComboBoxRentType.SelectedValue)
            ' This loop must cover the same rows as the loop above, so that every @roomtypeN in
            ' the batch is declared.
            For I As Integer = 0 To DGV1.Rows.Count - 1
                CMD1.Parameters.AddWithValue("@roomtype" & I, DGV1.Rows(I).Cells(5).Value)
            Next
            ' The raiserror in e_error, with severity 16, surfaces here as a SqlException.
            CMD1.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub ButtonCancelEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelEdit.Click
        ' Cancel hides the editor and unlocks the guest list but leaves the grid contents in
        ' place.
        RentEdit = False
        PbList1.Enabled = True
        ButtonEditRentSetting.Enabled = True
        GroupBox3.Visible = False

    End Sub

    Private Sub ComboBoxFoodPlan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFoodPlan.SelectedIndexChanged
        ' Changing the food plan reloads the grid for the new plan, but only while an edit is
        ' open.
        FillDGV()
    End Sub

    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        Dim CurrCell As DataGridViewCell
        ' On Enter, a cell in columns 0–3 moves one column right on the row above the current
        ' index. From column 4 it goes to column 1 of the same row index, unless the row is the
        ' last one: with 5 rows, row 3 jumps (3 ≤ 3) and row 4 beeps.
        If Asc(e.KeyChar) = 13 Then
            CurrCell = DGV1.CurrentCell
            If CurrCell.ColumnIndex < 4 Then
                DGV1.CurrentCell = DGV1.Item(CurrCell.ColumnIndex + 1, CurrCell.RowIndex - 1)
            Else
                If (DGV1.CurrentCell.RowIndex <= DGV1.Rows.Count - 2) Then
                    DGV1.CurrentCell = DGV1.Item(1, CurrCell.RowIndex)
                Else
                    Beep()
                End If
            End If
        End If

    End Sub

    Private Sub pblist1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


End Class
