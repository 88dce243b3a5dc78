' Lets the user block a number of rooms of one wing category over a date range, kept as rows of
' the blockrooms table. Load fills the combo with wings and their room counts. Update inserts a
' new block after checking for a matching existing block, or, while the title reads Edit Mode,
' updates the row whose ctrlno is held in M_Ctrlno. BEdit and UpdateDGV are the only places that
' load M_Ctrlno with a row's ctrlno, so Modify or the grid view must come before an edit or a
' delete.
Option Compare Text
Public Class Frm_BlockOnLine
  ''' <summary>
  ''' DS holds table "1" with the wings for the combo and table "2" with the blocks shown in DGV1.
  ''' </summary>
  Dim DS As New DataSet
  Dim DRV As DataRowView
  Dim RS1 As DataRow
  ''' <summary>
  ''' Ctrlno of the block that update and delete act on; 0 means no row is loaded.
  ''' </summary>
  Dim M_Ctrlno As Integer

  Private Sub Frm_BlockOnLine_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Me.Dispose()
  End Sub

  Private Sub Frm_BlockOnLine_Load(sender As Object, e As System.EventArgs) Handles Me.Load
    ' nor counts the room rows whose roomwing equals the wing's wingno, so a wing with 12 rooms
    ' gets nor = 12, the cap used when blocking.
    ExecuteSQLDs(DS, "select *,nor=(select count(*) from room where roomwing=wings.wingno) from wings ", "1", 10000000, 0, "org")
    With ComboBox1
      .DataSource = DS.Tables("1")
      .DisplayMember = "Description"
      ' The Description text is what gets stored as roomtype in blockrooms.
      .ValueMember = "Description"
    End With

    SetIndex(ComboBox1, 0)
  End Sub

  Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    DRV = ComboBox1.SelectedItem
    LabelNOR.Text = DRV("nor")
  End Sub

  Private Sub ButtonUpdate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUpdate.Click
    DRV = ComboBox1.SelectedItem

    If Val(TBNOR.Text) <= 0 Then
      MsgBox("No of rooms is invalid")
      Exit Sub
    End If
    ' A to date before the from date gives a negative day count; the same day gives 0 and passes.
    If DateDiff("d", ActiveDPNet1.DP1.Value, ActiveDPNet1.DP2.Value) < 0 Then
      MsgBox("Dates are invalid")
      Exit Sub
    End If
    ' With nor = 12, an entry of 15 is rejected and 12 is accepted.
    If Val(TBNOR.Text) > DRV("nor") Then
      MsgBox("You are trying to block more than the rooms available")
      Exit Sub
    End If
    ' Option Compare Text makes this comparison ignore case.
    If LabelTitle.Text <> "Edit Mode" Then
      ' Any block for this roomtype where findperiodvalid returns 1 for the chosen dates stops the
      ' insert.
      RS1 = GetDR("select FromDate,ToDate,[No of Rooms]=noofrooms from blockrooms where dbo.findperiodvalid('" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "',fromdate,todate)= 1 and roomtype='" & Replace(ComboBox1.Text, "'", "''") & "'", 0, 1000000)
      If Not IsNothing(RS1) Then
        ' Any answer other than Yes, Cancel included, leaves without saving.
        If MsgBox("The selected category room is already blocked during this period" + Chr(13) + "Press 'YES' to view the entry", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton2, "Duplicate Period") <> MsgBoxResult.Yes Then Exit Sub
        UpdateDGV()
        GroupBox1.Visible = True
        Exit Sub
      End If
      ' Val reads the leading number, so "5 rooms" stores 5.
      ExecuteSQL("insert into blockrooms (fromdate,todate,roomtype,noofrooms) values ('" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "','" & Replace(ComboBox1.Text, "'", "''") & "'," & Val(TBNOR.Text) & ")", 0, 999999999, "org")
    Else
      If M_Ctrlno = 0 Then
        MsgBox("Not selected any row in the Table")
        Exit Sub
      End If
      ' The row is chosen by M_Ctrlno; roomtype and dates may all change.
      ExecuteSQL("update blockrooms set fromdate='" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "',todate='" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "',Roomtype='" & Replace(ComboBox1.Text, "'", "''") & "',noofrooms=" & Val(TBNOR.Text) & " where ctrlno=" & M_Ctrlno, 0, 999999999, "org")
      ButtonCancel.Enabled = False
      ButtonDelete.Enabled = True
      ButtonModify.Enabled = True
      LabelTitle.Text = "New Entry"
    End If
    GroupBox1.Visible = False
    LabelTitle.Text = "New Entry"
    MsgBox("----D o n e----")
  End Sub

  Private Sub ButtonModify_Click(sender As System.Object, e As System.EventArgs) Handles ButtonModify.Click
    BEdit()
  End Sub
  Sub BEdit()
    ButtonCancel.Enabled = True
    ' GetDR yields a single row, so only that one matching block is loaded for editing.
    RS1 = GetDR("select * from blockrooms where dbo.findperiodvalid('" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "',fromdate,todate)= 1 and roomtype='" & Replace(ComboBox1.Text, "'", "''") & "'", 0, 1000000)
    If IsNothing(RS1) Then
      MsgBox("No block found for this category and period")
      ButtonCancel.Enabled = False
      Exit Sub
    End If
    M_Ctrlno = RS1("Ctrlno")
    ComboBox1.Text = RS1("roomtype")
    ActiveDPNet1.DP1.Value = RS1("fromdate")
    ActiveDPNet1.DP2.Value = RS1("todate")
    TBNOR.Text = RS1("noofrooms")
    LabelTitle.Text = "Edit Mode"
    ButtonModify.Enabled = False
    GroupBox1.Visible = False
    ComboBox1.Focus()
  End Sub

  Private Sub ButtonShut_Click(sender As System.Object, e As System.EventArgs) Handles ButtonShut.Click
    GroupBox1.Visible = False
    ComboBox1.Focus()
  End Sub

  Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
    Me.Close()
  End Sub

  Sub BCancel()
    GroupBox1.Visible = False
    LabelTitle.Text = "New Entry"
    ' Clears the room count for the next entry.
    TBNOR.Text = 0
    ButtonCancel.Enabled = False
    ButtonDelete.Enabled = True
    ButtonModify.Enabled = True
    ComboBox1.Focus()
  End Sub

  Private Sub ButtonCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCancel.Click
    BCancel()
  End Sub

  Private Sub ButtonDelete_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDelete.Click
    If MsgBox("Are you sure", MsgBoxStyle.YesNo, "Delete?") <> MsgBoxResult.Yes Then Exit Sub
    ' Removes the block whose ctrlno is in M_Ctrlno; UpdateDGV then reloads the grid and picks the
    ' next target.
    ExecuteSQL("delete from blockrooms where ctrlno=" & M_Ctrlno, 0, 999999999, "org")
    UpdateDGV()
  End Sub
  Sub UpdateDGV()
    ExecuteSQLDs(DS, "select FromDate,ToDate,[No of Rooms]=noofrooms,Ctrlno from blockrooms where dbo.findperiodvalid('" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "',fromdate,todate)= 1 and roomtype='" & Replace(ComboBox1.Text, "'", "''") & "'", "2", 10000000, 0, "org")
    DGV1.DataSource = DS.Tables("2")
    If DGV1.Rows.Count > 0 Then
      ' The first grid row becomes the target for Delete and Update in Edit Mode; an empty grid
      ' resets M_Ctrlno to 0.
      M_Ctrlno = DGV1.Rows(0).Cells("ctrlno").Value
    Else
      M_Ctrlno = 0
    End If
  End Sub
End Class
