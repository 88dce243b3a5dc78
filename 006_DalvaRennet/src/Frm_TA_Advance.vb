''' <summary>
''' Takes an advance payment for tour G_TACtrlno, in cash or by credit card. Load shows the tour's
''' name and starts in cash mode. Enter walks from the amount through the payment mode to the card
''' fields, or straight to Save. Save inserts one ta_advance row, closes the form and passes the new
''' row's number to PrintTAAdvance.
''' </summary>
Public Class Frm_TA_Advance

    Private Sub Frm_TA_Advance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TA_Advance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select name from ta_itinerary where ctrlno=@ctrlno", New SqlClient.SqlParameter("@ctrlno", G_TACtrlno))
        ' If the tour does not exist, the form closes before any field is set up.
        If IsNothing(DR) Then Me.Close() : Exit Sub
        LabelTour.Text = "Tour No. " & G_TACtrlno & " : " & GiveNull(DR("name"), "")
        ComboBoxMOP.Items.AddRange(New Object() {"Cash", "Credit Card"})
        ' Setting index 0 raises SelectedIndexChanged, which disables the card boxes for cash.
        ComboBoxMOP.SelectedIndex = 0
        ActiveControl = TBAmount
    End Sub

    Private Sub ComboBoxMOP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMOP.SelectedIndexChanged
        ' The three card boxes are editable only while Credit Card (index 1) is chosen.
        TBCrNum.Enabled = ComboBoxMOP.SelectedIndex = 1
        TBCrName.Enabled = ComboBoxMOP.SelectedIndex = 1
        TBCrBank.Enabled = ComboBoxMOP.SelectedIndex = 1
    End Sub

    Private Sub TBAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAmount.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxMOP.Focus()
    End Sub

    Private Sub ComboBoxMOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxMOP.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' A card payment moves on to the card number, while cash skips the card boxes.
        If ComboBoxMOP.SelectedIndex = 1 Then TBCrNum.Focus() Else ButtonSave.Focus()
    End Sub

    Private Sub TBCrNum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBCrNum.KeyDown
        If e.KeyCode = Keys.Enter Then TBCrName.Focus()
    End Sub

    Private Sub TBCrName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBCrName.KeyDown
        If e.KeyCode = Keys.Enter Then TBCrBank.Focus()
    End Sub

    Private Sub TBCrBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBCrBank.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Val(TBAmount.Text) <= 0 Then MsgBox("Enter the amount of advance") : TBAmount.Focus() : Exit Sub
        ' For a card, only the number is required; the name and bank may be blank.
        If ComboBoxMOP.SelectedIndex = 1 And Trim(TBCrNum.Text) = "" Then MsgBox("Enter the Card No.") : TBCrNum.Focus() : Exit Sub
        If MsgBox("Save this Advance?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        Dim DR As DataRow
        ' mop 1 is cash and 5 a credit card, as PrintTAAdvance prints them.
        Try
            ' The insert and the select run as one batch, so scope_identity returns the ctrlno
            ' just created, and it comes back as the row's ctrlno column. The card boxes are saved
            ' exactly as they read, even for cash, and glac is stored empty.
            DR = GetDRParams("insert into ta_advance (ictrlno,amt,mop,crnum,crname,crbank,glac,txndt,usernm) values (@ictrlno,@amt,@mop,@crnum,@crname,@crbank,'',getdate(),@usernm) select cast(scope_identity() as int) ctrlno", _
                New SqlClient.SqlParameter("@ictrlno", G_TACtrlno), New SqlClient.SqlParameter("@amt", Val(TBAmount.Text)), New SqlClient.SqlParameter("@mop", IIf(ComboBoxMOP.SelectedIndex = 1, 5, 1)), _
                New SqlClient.SqlParameter("@crnum", TBCrNum.Text), New SqlClient.SqlParameter("@crname", TBCrName.Text), New SqlClient.SqlParameter("@crbank", TBCrBank.Text), _
                New SqlClient.SqlParameter("@usernm", User.Name))
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Me.Close()
        ' DR still holds the new number read before Close, so the receipt is for the row just
        ' inserted.
        PrintTAAdvance(DR("ctrlno"))
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
