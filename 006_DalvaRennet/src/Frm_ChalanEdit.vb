' Edits one travel slip (a chalan row chosen by TT_ChalanNo): it shows the slip's agent, rate
' category, room account and tariff, then writes the changes back. Load fills the controls from
' one joined query and keeps only one of the first two tabs. The tab that stays depends on whether
' the slip has a final date. Started stays False until Load ends, so the agent combo handler does
' not reload categories while the combos are first bound. ButtonUpdate1 rewrites the rate fields
' of an open slip, and ButtonUpdate2 rewrites the agent's final amounts of a closed one. Both
' refresh Frm_ChalanDP's grid and close the form.
Option Compare Text
Public Class Frm_ChalanEdit
    Dim DS As New DataSet
    Dim SQL As String
    Dim DRV As DataRowView
    Dim DR As DataRow

    ''' <summary>
    ''' Tariff type taken from tttype: 1 fixed, 2 timed, 3 per km. In manual rate mode it also picks
    ''' the TabControl3 page, which is the type minus 1.
    ''' </summary>
    Dim M_TTType As Integer

    Dim Rs As DataRow

    ''' <summary>
    ''' Guest-side rates. The matching _t fields hold the travel-agent side, as the TA text boxes
    ''' feed them.
    ''' </summary>
    Dim m_basicamt As Decimal
    Dim m_perkm As Decimal
    Dim m_perhour As Decimal
    Dim m_bata As Decimal
    Dim m_maxkm As Decimal
    Dim m_maxhrs As Decimal

    Dim m_basicamt_t As Decimal
    Dim m_perkm_t As Decimal
    Dim m_perhour_t As Decimal
    Dim m_bata_t As Decimal
    Dim m_maxkm_t As Decimal
    Dim m_maxhrs_T As Decimal
    Dim m_minkm As Decimal
    Dim m_minkm_t As Decimal
    ''' <summary>
    ''' Set only at the end of Load, so ComboBoxTA_SelectedIndexChanged ignores the events raised
    ''' while the combo is bound.
    ''' </summary>
    Dim Started As Boolean

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub Frm_ChalanEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub Frm_ChalanEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' famount is finalbasic + finaltax + otherchgs - discount. The left join keeps slips
        ' without a guest row, so rno can be null. Rows(0) expects the slip to exist.
        SQL = "select chalan.*,guest.rno as rno,chalan.finalbasic+chalan.finaltax+chalan.otherchgs-chalan.discount as famount from chalan left join guest on chalan.gno=guest.gno where chctrlno=" & TT_ChalanNo
        If ExecuteSQLDs(DS, SQL, "ch", 10000000, 0, "org") = True Then
            DR = DS.Tables("ch").Rows(0)
            ' Slips with stype 2 are not edited here, so the form is asked to close.
            If DR("stype") = 2 Then
                Me.Close()
            End If

            ' The agents of the slip's outlet are listed.
            SQL = "select * from travelagent where outlet=" & DR("Outlet") & " order by name"
            If ExecuteSQLDs(DS, SQL, "ta", 10000000, 0, "org") = True Then
                With ComboBoxTA
                    .DataSource = DS.Tables("ta")
                    .DisplayMember = "name"
                    .ValueMember = "code"
                End With
                ' notravelagent = 1 means the slip has an agent, so only then is the stored agent
                ' code preselected.
                If DR("notravelagent") = 1 Then
                    ComboBoxTA.SelectedValue = DR("travelagent")
                End If

                CBNOTA.Checked = (DR("notravelagent") = 0)
                ' Slips without an agent get their categories from ttmaster_nt. Slips with an
                ' agent get the ttmaster rows for that agent code.
                If DR("notravelagent") = 0 Then
                    SQL = "select * from ttmaster_nt order by description"
                Else
                    SQL = "select * from ttmaster where tacode = " & DR("travelagent") & " order by description"
                End If
                If ExecuteSQLDs(DS, SQL, "rates", 10000000, 0, "org") = True Then
                    With ComboBoxCAT
                        .DataSource = DS.Tables("rates")
                        .DisplayMember = "description"
                        ' Setting Text selects the category whose description matches the stored
                        ' destination. TBCurrentCAT below keeps the original, which is used on
                        ' save if the combo is empty.
                        .Text = DR("destination").ToString.Trim
                    End With
                End If
                TBCurrentCAT.Text = DR("destination")
            End If
            LBLGuestName.Text = DR("name")
            LBLRoomNumber.Text = GiveNull(DR("rno"), "", 0)
            If IsDBNull(DR("finaldate")) = True Then
                LBLCloseDate.Text = ""
            Else
                LBLCloseDate.Text = FormatDate(DR("finaldate"), "dd/MM/yy")
            End If
            LBLAmount.Text = Format(DR("amt"), "#0.00")

            DTP1.Value = DR("chldate")
        End If
        ' ValueMember is gno, so SelectedValue is a guest number, which is saved as ogno. An ogno
        ' of 0 means the slip is not charged to a room account.
        If ExecuteSQLDs(DS, "select * from room_guest order by rno", "room", 10000000, 0, "org") = True Then
            With ComboBoxRoom
                .DataSource = DS.Tables("room")
                .DisplayMember = "rno"
                .ValueMember = "gno"
            End With
            If DR("ogno") <> 0 Then
                ComboBoxRoom.SelectedValue = DR("ogno")
            End If
            CBRoomAccount.Checked = (DR("ogno") <> 0)
        End If

        ' An open slip, with no final date, keeps only the rate tab. A closed slip keeps only the
        ' final-amount tab. That tab shows the agent total minus bata, so finalamt_t 1500 with
        ' bata 200 displays 1300 and 200.
        If IsDBNull(DR("finaldate")) = True Then
            TabControl1.TabPages(1).Dispose()
        Else
            TabControl1.TabPages(0).Dispose()
            TB2FinalAMt.Text = Format(DR("finalamt_t") - DR("finalbata_t"), "#0.00")
            TB2Bata.Text = Format(DR("finalbata_t"), "#0.00")
        End If

        M_TTType = DR("tttype")

        ' With G_TTMaster zero, the rates are edited by hand on TabControl3. A tttype of 2, for
        ' example, opens page 1 with the timed fields.
        If G_TTMaster = 0 Then
            TabControl3.Visible = True
            TabControl3.SelectedIndex = M_TTType - 1
            If M_TTType = 1 Then
                TBFixed1GuestRate.Text = DR("basicamt")
                TBFixed1TARate.Text = DR("basicamt_t")
            ElseIf M_TTType = 2 Then 'timed tour
                TBTimed1MaxKMGuest.Text = DR("maxkm")
                TBTimed1MaxKMTA.Text = DR("maxkm_t")

                TBTimed1MaxHrsGuest.Text = DR("maxhours")
                TBTimed1MaxHrsTA.Text = DR("maxhours_t")

                TBTimed1AmountGuest.Text = DR("basicamt")
                TBTimed1AmountTA.Text = DR("basicamt_t")

                TBtimed1RateperKMGuest.Text = DR("perkm")
                TBTimed1RateperKMTA.Text = DR("perkm_t")

                TBTimed1RateperHourGuest.Text = DR("perhour")
                TBTimed1RateperHourTA.Text = DR("perhour_t")

                TBTimed1DriverBataGuest.Text = DR("bata")
                TBTimed1DriverBataTA.Text = DR("bata_t")
            Else
                TB3GuestMin.Text = DR("basicamt")
                TB3TAMin.Text = DR("basicamt_t")

                TB3RateperKMGuest.Text = DR("perkm")
                TB3RateperKMTA.Text = DR("perkm_t")

                TB3BataGuest.Text = DR("bata")
                TB3BataTA.Text = DR("bata_t")
            End If
        Else
            TabControl3.Visible = False
        End If
        ' The category combo is shown only when G_TTMaster is 1. The agent combo is shown only
        ' when the slip has an agent.
        CBNOTA.Checked = IIf(DR("notravelagent") = 0, True, False)
        ComboBoxTA.Visible = (DR("NOTRAVELAGENT") = 1)
        ComboBoxCAT.Visible = (G_TTMaster = 1)

        Started = True
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' After loading, picking another agent reloads that agent's categories into the same "rates"
    ''' table, which replaces the list the category combo shows.
    ''' </summary>
    Private Sub ComboBoxTA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTA.SelectedIndexChanged
        If Started = False Then Exit Sub
        SQL = "select * from ttmaster where tacode = " & ComboBoxTA.SelectedValue & " order by description"
        ExecuteSQLDs(DS, SQL, "rates", 10000000, 0, "org")
        ComboBoxCAT.DataSource = DS.Tables("rates")
        ComboBoxCAT.DisplayMember = "description"
    End Sub

    Private Sub CBRoomAccount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBRoomAccount.CheckedChanged
        ComboBoxRoom.Visible = CBRoomAccount.Checked

    End Sub

    ''' <summary>
    ''' Ticking "no agent" hides the agent combo and switches the categories to ttmaster_nt.
    ''' Unticking it loads the selected agent's ttmaster rows.
    ''' </summary>
    Private Sub CBNOTA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBNOTA.CheckedChanged
        ComboBoxTA.Visible = Not CBNOTA.Checked
        If CBNOTA.Checked Then
            SQL = "select * from ttmaster_nt order by description"
        Else
            SQL = "select * from ttmaster where tacode = " & ComboBoxTA.SelectedValue & " order by description"
        End If

        ExecuteSQLDs(DS, SQL, "rates", 10000000, 0, "org")
        ComboBoxCAT.DataSource = DS.Tables("rates")
        ComboBoxCAT.DisplayMember = "description"
    End Sub

    ''' <summary>
    ''' Every rate starts at zero, so fields that the chosen tariff type does not use are stored as
    ''' 0. A fixed-rate save, for example, writes only basicamt and basicamt_t.
    ''' </summary>
    Private Sub ButtonUpdate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate1.Click
        Try
            m_basicamt = 0
            m_perkm = 0
            m_perhour = 0
            m_bata = 0
            m_maxkm = 0
            m_maxhrs = 0

            m_basicamt_t = 0
            m_perkm_t = 0
            m_perhour_t = 0
            m_bata_t = 0
            m_maxkm_t = 0
            m_maxhrs_T = 0
            m_minkm = 0
            m_minkm_t = 0
            Dim M_SType As Short
            ' In category mode all rates, including minkm, come from the selected category row.
            ' M_TTType keeps the value loaded from the slip, so tttype is written back unchanged.
            If G_TTMaster <> 0 Then
                DRV = ComboBoxCAT.SelectedItem
                m_maxkm = Str(DRV("MAXKM"))
                m_maxkm_t = Str(DRV("MAXKM_t"))
                m_maxhrs = Str(DRV("Maxhrs"))
                m_maxhrs_T = Str(DRV("MAXhrs_t"))
                m_basicamt = Str(DRV("basic"))
                m_basicamt_t = Str(DRV("basic_t"))
                m_perkm = Str(DRV("PERKM"))
                m_perkm_t = Str(DRV("perkm_t"))
                m_perhour = Str(DRV("PERHOUR"))
                m_perhour_t = Str(DRV("perhour_t"))
                m_bata = Str(DRV("Bata"))
                m_bata_t = Str(DRV("bata_t"))
                m_minkm = Str(DRV("minkm"))
                m_minkm_t = Str(DRV("minkm_t"))
                M_SType = DRV("stype")
            Else
                ' In manual mode the selected TabControl3 page decides both the fields read and
                ' the tariff type saved: page 0 is type 1, page 1 is type 2, any other page is
                ' type 3.
                If TabControl3.SelectedIndex = 0 Then
                    m_basicamt = Val(TBFixed1GuestRate.Text)
                    m_basicamt_t = Val(TBFixed1TARate.Text)
                    M_TTType = 1
                ElseIf TabControl3.SelectedIndex = 1 Then

                    m_maxkm = Val(TBTimed1MaxKMGuest.Text)
                    m_maxkm_t = Val(TBTimed1MaxKMTA.Text)

                    m_maxhrs = Val(TBTimed1MaxHrsGuest.Text)
                    m_maxhrs_T = Val(TBTimed1MaxHrsTA.Text)

                    m_basicamt = Val(TBTimed1AmountGuest.Text)
                    m_basicamt_t = Val(TBTimed1AmountTA.Text)

                    m_perkm = Val(TBtimed1RateperKMGuest.Text)
                    m_perkm_t = Val(TBTimed1RateperKMTA.Text)

                    m_perhour = Val(TBTimed1RateperHourGuest.Text)
                    m_perhour_t = Val(TBTimed1RateperHourTA.Text)

                    m_bata = Val(TBTimed1DriverBataGuest.Text)
                    m_bata_t = Val(TBTimed1DriverBataTA.Text)
                    M_TTType = 2
                    ' A timed tariff needs nonzero km and hour limits for both guest and agent. If
                    ' any is zero, a message is shown and nothing is saved.
                    If Val(m_maxkm) = 0 Or Val(m_maxkm_t) = 0 Or Val(m_maxhrs) = 0 Or Val(m_maxhrs_T) = 0 Then
                        MsgBox("Min.Kms or Min Time limit not specified")
                        Exit Sub
                    End If
                Else 'Per KM TYpe
                    m_basicamt = Val(TB3GuestMin.Text)
                    m_basicamt_t = Val(TB3TAMin.Text)
                    m_perkm = Val(TB3RateperKMGuest.Text)
                    m_perkm_t = Val(TB3RateperKMTA.Text)
                    m_bata = Val(TB3BataGuest.Text)
                    m_bata_t = Val(TB3BataTA.Text)
                    M_TTType = 3
                End If
            End If

            Dim M_newgno As Integer
            ' The room account is recorded only while its box is ticked. Otherwise ogno is reset
            ' to 0.
            If CBRoomAccount.Checked = True Then
                M_newgno = ComboBoxRoom.SelectedValue
            Else
                M_newgno = 0
            End If
            ' The check box is written back inverted into notravelagent, so checked stores 0. The purpose is the
            ' category chosen, else the current one.
            SQL = "update chalan set destination = '" & Trim(IIf(G_TTMaster <> 0 And ComboBoxCAT.Text <> "", ComboBoxCAT.Text, TBCurrentCAT.Text)).Replace("'", "''") & "',notravelagent = " & IIf(CBNOTA.Checked = True, 0, 1) & _
                ",travelagent = " & GiveNull(ComboBoxTA.SelectedValue, 0, 0) & _
                ",MAXKM = " & m_maxkm & _
                ",maxkm_t = " & m_maxkm_t & _
                ",maxhours = " & m_maxhrs & _
                ",maxhours_t = " & m_maxhrs_T & _
                ",basicamt = " & m_basicamt & _
                ",basicamt_t=" & m_basicamt_t & _
                ",perkm=" & m_perkm & _
                ",perkm_t= " & m_perkm_t & _
                ",perhour =" & m_perhour & _
                ",perhour_t = " & m_perhour_t & _
                ",bata = " & m_bata & _
                ",bata_t=" & m_bata_t & _
                ",ogno = " & M_newgno & _
                ",chldate = '" & FormatDate(DTP1.Value, "dd MMM yyyy HH:mm:ss tt") & "'" & _
                ",minkm = " & m_minkm & _
                ",minkm_t = " & m_minkm_t & _
                ",tttype = " & M_TTType & _
                " where chctrlno = " & TT_ChalanNo

            ' A single update keyed by the slip number writes every field, including the date from
            ' DTP1 formatted as day, month name, year and time.
            ExecuteSQL(SQL, 0, 999999999, "org")

            ' Refreshes the list grid on Frm_ChalanDP so it shows the new values before this form
            ' closes.
            Frm_ChalanDP.UpdateDGV()

            MsgBox("New values updated successfully")
            Me.Close()
        Catch expr As Exception
            MsgBox(expr.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The current row is read first so the log can record the old agent amount next to the new
    ''' total.
    ''' </summary>
    Private Sub ButtonUpdate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate2.Click
        Try
            Dim R As DataRow = GetDR("select * from chalan where chctrlno=" & TT_ChalanNo, 0, 1000000)

            ' Log entry of type 17 for the slip's guest. The new amount is the sum of both text
            ' boxes, e.g. 1300 + 200 logs 1500.00.
            ArrSql = " insert into acclog (narration,txntype,gno) values ('" & "Travel Agent Amount Modified from " & Format(R("finalamt_t"), "#0.00") & " to " & Format(Val(TB2FinalAMt.Text) + Val(TB2Bata.Text), "#0.00") & "',17," & GiveNull(R("gno"), 0, 0) & ") "

            ' The amount update, the log insert and the sptt11 call run as one transaction.
            ' finalamt_t stores amount plus bata, and the two parts are stored separately. sptt11
            ' receives the slip number and the agent flag and code as read before the change.
            SQL = "begin transaction " & _
                  "UPDATE CHALAN SET finalamt_t=" & Val(TB2FinalAMt.Text) + Val(TB2Bata.Text) & _
                  ",FINALbasic_T = " & Val(TB2FinalAMt.Text) & _
                  " , FINALBATA_T = " & Val(TB2Bata.Text) & _
                  " WHERE CHCTRLNO = " & TT_ChalanNo & ArrSql & " " & _
                  " exec sptt11 " & TT_ChalanNo & "," & R("NOTRAVELAGENT") & "," & R("travelagent") & _
                  " commit transaction " & _
                  "return e_error: " & _
                  "rollback transaction " & _
                  "raiserror('Error in Chaning Travel Agent Amount',16,-1) return"

            ' Any error raised by the server batch surfaces as an exception and is shown by the
            ' Catch below.
            ExecuteSQL(SQL, 0, 999999999, "org")
            Frm_ChalanDP.UpdateDGV()

            MsgBox("Change in Travel Agent Amount effected successfully")
            Me.Close()
        Catch expr As Exception
            MsgBox(expr.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves from the amount to the bata box, and Escape closes the form without saving.
    ''' </summary>
    Private Sub TB2FinalAMt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TB2FinalAMt.KeyDown
        If e.KeyCode = Keys.Enter Then
            TB2Bata.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub TB2FinalAMt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB2FinalAMt.TextChanged

    End Sub

    ''' <summary>
    ''' Enter moves focus to the update button. Escape here only returns to the amount box, so it
    ''' does not close the form.
    ''' </summary>
    Private Sub TB2Bata_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TB2Bata.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonUpdate2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TB2FinalAMt.Focus()
        End If
    End Sub
End Class
