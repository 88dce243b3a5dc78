' Runs a banquet booking screen: on load it binds the banquet, address, hall, function and
' general-ledger lookups from the database into combo boxes. It also fills four food list views by
' category for the chosen veg flag. Most of the code is keyboard navigation, where Enter moves
' focus to the next field and Escape moves it back, jumping between TabControl1 pages at the ends
' of each chain. The handlers share the dataset DS, whose tables are reloaded under fixed names,
' and the Started flag, which stops ComboBox1's change handler until Load has bound every list.
Imports JalroDex.SharedModule
Imports System.Runtime.Serialization.Formatters.Binary
Partial Public Class Frm_BnqBooking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the four menu list views (Starter, Appetizers, Main Course, desserts) from banqfood
    ''' for one veg value. RBVeg passes 0 and RBNonVeg passes 1. Each category is queried into the
    ''' same "lv" table of DS and copied out before the next query runs, so the four loops must stay
    ''' in this order of query then copy.
    ''' </summary>
    Sub FillItems(ByVal VEG As Short)
        Dim LI As ListViewItem
        Dim D As DataRow
        Dim J As Integer
        ListView1.Items.Clear()
        ' VEG is a Short concatenated straight into the SQL text, so only numeric values reach the
        ' query.
        ExecuteSQLDs(DS, "select * from banqfood where veg=" & VEG & " and foodtype='Starter' order by name", "lv")

        For J = 0 To DS.Tables("lv").Rows.Count - 1
            D = DS.Tables("lv").Rows(J)
            ' The item text is the food name, and the control number is kept as the first subitem
            ' so other code can map a picked item back to its banqfood row.
            LI = ListView1.Items.Add(D("name"))
            LI.SubItems.Add(D("ctrlno"))
        Next
        ListView2.Items.Clear()
        ExecuteSQLDs(DS, "select * from banqfood where veg=" & VEG & " and foodtype='Appetizers' order by name", "lv")

        For J = 0 To DS.Tables("lv").Rows.Count - 1
            D = DS.Tables("lv").Rows(J)
            LI = ListView2.Items.Add(D("name"))
            LI.SubItems.Add(D("ctrlno"))
        Next
        ListView3.Items.Clear()
        ExecuteSQLDs(DS, "select * from banqfood where veg=" & VEG & " and foodtype='Main Course' order by name", "lv")

        For J = 0 To DS.Tables("lv").Rows.Count - 1
            D = DS.Tables("lv").Rows(J)
            LI = ListView3.Items.Add(D("name"))
            LI.SubItems.Add(D("ctrlno"))
        Next
        ListView4.Items.Clear()
        ExecuteSQLDs(DS, "select * from banqfood where veg=" & VEG & " and foodtype='desserts' order by name", "lv")

        For J = 0 To DS.Tables("lv").Rows.Count - 1
            D = DS.Tables("lv").Rows(J)
            LI = ListView4.Items.Add(D("name"))
            LI.SubItems.Add(D("ctrlno"))
        Next

    End Sub
    ''' <summary>
    ''' Painting of each tab header is handed to the shared TabHeader routine, with the control
    ''' passed so it can read that control's pages.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        TabHeader(sender, e, TabControl1)
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the window is maximized again even if
    ''' the user restored it in between.
    ''' </summary>
    Private Sub Frm_BnqBooking_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Releases the form's resources once it has closed, so a closed instance cannot be shown
    ''' again.
    ''' </summary>
    Private Sub Frm_BnqBooking_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub


    ''' <summary>
    ''' F9 steps TabControl1 through pages 0 to 3 and wraps back to 0, and F7 steps TabControl3
    ''' through 0 to 4. For example, F9 on page 2 goes to 3, and F9 on page 3 goes to 0. Any index
    ''' at or above the limit also wraps to 0.
    ''' </summary>
    Private Sub Frm_BnqBooking_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F9 Then
            If TabControl1.SelectedIndex < 3 Then
                TabControl1.SelectedIndex = TabControl1.SelectedIndex + 1
            Else
                TabControl1.SelectedIndex = 0
            End If
        End If
        If e.KeyCode = Keys.F7 Then
            If TabControl3.SelectedIndex < 4 Then
                TabControl3.SelectedIndex = TabControl3.SelectedIndex + 1
            Else
                TabControl3.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds every lookup before Started is set to True. Setting a combo's DataSource raises
    ''' SelectedIndexChanged, and the flag keeps ComboBox1's handler from saving a selection or
    ''' building the GL list while binding is still under way.
    ''' </summary>
    Private Sub Frm_BnqBooking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Started = False
        ' Sets up the company picker: NAME1 is the company name wrapped in dots and is what the
        ' list shows, COMNO is the value, and GetData loads it into ListBox1.
        With PBTBList1
            .LSTWords = ListBox1
            .SQL = "SELECT *,'.' + NAME + '.' NAME1 FROM GCOMPANY ORDER BY NAME"
            .DPMember = "NAME1"
            .VALMember = "COMNO"
            .CNSTR = ModuleJALLELIN.CnString
            .GetData()
        End With
        ' Only one of the two GL inputs is shown: the free-text box when G_FinAccount is 0, the
        ' account combo when it is 1. Any other value hides both. TBAdvance_KeyDown picks its
        ' focus target by the same test.
        TbGLACTEXT.Visible = G_FinAccount = 0
        ComboBoxGL.Visible = G_FinAccount = 1

        ' Gives each grid five empty rows ready for entry.
        DGV1.Rows.Add(5)
        DGV2.Rows.Add(5)
        ExecuteSQLDs(DS, "select * from banqmaster order by name", "cb")
        With Me.ComboBox1
            .DataSource = DS.Tables("cb")
            .DisplayMember = "name"
            .ValueMember = "bnqno"
        End With
        ' Restores the banquet selection saved under slot 1 for this form, the same slot
        ' ComboBox1_SelectedIndexChanged writes to.
        SetIndex(ComboBox1, GetCatelog(Me, 1))

        ExecuteSQLDs(DS, "select * from address order by addr", "add")
        With Me.CBAddress
            .DataSource = DS.Tables("add")
            .DisplayMember = "addr"
        End With
        SetIndex(CBAddress, 0)

        ExecuteSQLDs(DS, "select * from banqhall", "hall")
        With Me.ComboBoxHalls
            .DataSource = DS.Tables("hall")
            .DisplayMember = "name"
            .ValueMember = "ctrlno"
        End With
        SetIndex(ComboBoxHalls, 0)
        ExecuteSQLDs(DS, "select * from banqfunction", "function")
        With Me.ComboBoxFunction
            .DataSource = DS.Tables("function")
            .DisplayMember = "name"
            .ValueMember = "ctrlno"
        End With
        SetIndex(ComboBoxFunction, 0)
        ' MakeGL has to come after ComboBox1 is bound, because it reads the selected banquet row.
        Started = True
        MakeGL()
        ' Set after the address list was bound and indexed, so this text replaces whatever
        ' SetIndex put in the box.
        CBAddress.Text = "Mr  "

        Me.ActiveControl = CBAddress
    End Sub
    ''' <summary>
    ''' Loads the general-ledger accounts for the fiscal year that GetFY works out from the selected
    ''' banquet's company column and DateTimePicker3's date. It needs ComboBox1 to hold a selected
    ''' row, since DRV is read directly. The result replaces the "gl" table and is rebound to
    ''' ComboBoxGL, showing cgp_desc and returning cgp_actno.
    ''' </summary>
    Sub MakeGL()
        DRV = ComboBox1.SelectedItem
        ExecuteSQLDs(DS, "select * from glprimld where fy=" & GetFY(DRV("company"), DateTimePicker3.Value) & " order by cgp_Desc", "gl")
        With Me.ComboBoxGL
            .DataSource = DS.Tables("gl")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
        SetIndex(ComboBoxGL, 0)

    End Sub

    ''' <summary>
    ''' After start-up, each change of banquet saves the new index for next time and rebuilds the GL
    ''' list, because the company and so the fiscal year may differ.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Started Then
            SetCatelog(Me, 1, ComboBox1.SelectedIndex)
            MakeGL()
        End If
    End Sub


    Private Sub TabControl2_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl2.DrawItem
        TabHeader(sender, e, TabControl2)

    End Sub

    Private Sub TabControl3_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl3.DrawItem
        TabHeader(sender, e, TabControl3)
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when a radio button is unchecked, so the list views are reloaded
    ''' whenever either button changes state.
    ''' </summary>
    Private Sub RBVeg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBVeg.CheckedChanged
        FillItems(0)
    End Sub

    Private Sub RBNonVeg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBNonVeg.CheckedChanged
        FillItems(1)

    End Sub


    Private Sub TabPage10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage10.Click

    End Sub

    ''' <summary>
    ''' First link of the customer-details chain: Enter moves focus forward through name, three
    ''' address lines, city, state, PIN, phone, fax, email and GSTIN, and Escape in each field steps
    ''' back one.
    ''' </summary>
    Private Sub CBAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBAddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBName.Focus()
        End If
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBAdd1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            CBAddress.Focus()
        End If
    End Sub

    Private Sub TBAdd1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdd1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBAdd2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBName.Focus()
        End If
    End Sub

    Private Sub TBAdd2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdd2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBAdd3.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdd1.Focus()
        End If
    End Sub

    Private Sub TBAdd3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdd3.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBCity.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdd2.Focus()
        End If
    End Sub

    Private Sub TBCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBCity.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBState.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdd3.Focus()
        End If
    End Sub

    Private Sub TBState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBState.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBPin.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBCity.Focus()
        End If
    End Sub


    Private Sub TBPin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPin.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBPhone.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBState.Focus()
        End If
    End Sub

    Private Sub TBPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPhone.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBFax.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBPin.Focus()
        End If
    End Sub

    Private Sub TBFax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBFax.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBEmail.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBPhone.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Email is followed by GSTIN, whose Enter leaves the customer page for the hall page.
    ''' </summary>
    Private Sub TBEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBEmail.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBGSTIN.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBFax.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Puts focus on the first input of the page just selected. Page 0 holds two inner pages, so it
    ''' checks TabControl2 to choose between the address combo and ComboBoxRG. ActiveControl and
    ''' Focus are both set so the control is current even while the page is still being shown.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedIndex
            Case 0
                If TabControl2.SelectedIndex = 0 Then
                    Me.ActiveControl = CBAddress
                    CBAddress.Focus()
                Else
                    Me.ActiveControl = ComboBoxRG
                    ComboBoxRG.Focus()
                End If
            Case 1
                Me.ActiveControl = ComboBoxHalls
                ComboBoxHalls.Focus()
            Case 2
                Me.ActiveControl = DGV1
                DGV1.Focus()
            Case 3
                Me.ActiveControl = TBAdvance
                TBAdvance.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Switching the inner customer page moves focus to that page's first input, the same choice
    ''' TabControl1 makes for page 0.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        If TabControl2.SelectedIndex = 0 Then
            Me.ActiveControl = CBAddress
            CBAddress.Focus()
        Else
            Me.ActiveControl = ComboBoxRG
            ComboBoxRG.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Enter here ends the page-0 entry and moves on to the hall page, whose selection handler then
    ''' focuses ComboBoxHalls.
    ''' </summary>
    Private Sub ComboBoxRG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRG.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabControl1.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Start of the hall page chain: halls, function, two dates, rate per head, food rate, minimum
    ''' and maximum guests, contact person and contact phone. Escape from this first field goes back
    ''' to page 0.
    ''' </summary>
    Private Sub ComboBoxHalls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxHalls.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxFunction.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TabControl1.SelectedIndex = 0
        End If
    End Sub

    Private Sub ComboBoxFunction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxFunction.KeyDown
        If e.KeyCode = Keys.Enter Then
            DateTimePicker1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxHalls.Focus()
        End If
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then
            DateTimePicker2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxFunction.Focus()
        End If
    End Sub

    Private Sub DateTimePicker2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBRatePerHEad.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            DateTimePicker1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The rate box hands over to the food rate box, which then hands over to TBMinPax further
    ''' down.
    ''' </summary>
    Private Sub TBRatePerHEad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRatePerHEad.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBFoodRateperHead.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            DateTimePicker2.Focus()
        End If
    End Sub

    Private Sub TBMinPax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBMinPax.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBMaxPax.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBFoodRateperHead.Focus()
        End If
    End Sub

    Private Sub TBMaxPax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBMaxPax.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBContactPerson.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBMinPax.Focus()
        End If
    End Sub

    Private Sub TBContactPerson_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBContactPerson.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBContactPhone.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBMaxPax.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to whichever veg radio button is checked, so the user lands on the current
    ''' choice. If neither is checked, focus goes to RBNonVeg.
    ''' </summary>
    Private Sub TBContactPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBContactPhone.KeyDown
        If e.KeyCode = Keys.Enter Then
            If RBVeg.Checked Then
                RBVeg.Focus()
            Else
                RBNonVeg.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            TBContactPerson.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on either veg button moves to page 2, where the selection handler focuses DGV1.
    ''' </summary>
    Private Sub RBVeg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RBVeg.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabControl1.SelectedIndex = 2
        End If
    End Sub

    Private Sub RBNonVeg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RBNonVeg.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabControl1.SelectedIndex = 2
        End If
    End Sub

    ''' <summary>
    ''' Jumps straight to page 3, the advance and payment page.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TabControl1.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Escape goes back to page 2. Enter routes by the payment type page in TabControl4: page 0
    ''' goes straight to ButtonUpdate, page 1 starts the card fields, page 2 the cheque fields, and
    ''' page 3 the GL input that Load made visible for the current G_FinAccount.
    ''' </summary>
    Private Sub TBAdvance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdvance.KeyDown
        If e.KeyCode = Keys.Escape Then

            TabControl1.SelectedIndex = 2
        End If
        If e.KeyCode = Keys.Enter Then
            If TabControl4.SelectedIndex = 0 Then
                ButtonUpdate.Focus()
            ElseIf TabControl4.SelectedIndex = 1 Then
                CrCardNo.Focus()
            ElseIf TabControl4.SelectedIndex = 2 Then
                TbChqNumber.Focus()
            ElseIf TabControl4.SelectedIndex = 3 Then
                If G_FinAccount = 0 Then
                    TbGLACTEXT.Focus()
                Else
                    ComboBoxGL.Focus()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Card chain: number, holder, type, then ButtonUpdate. Escape from the number returns to
    ''' TBAdvance.
    ''' </summary>
    Private Sub CrCardNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            CrCardHolder.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdvance.Focus()
        End If
    End Sub

    Private Sub CrCardHolder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardHolder.KeyDown
        If e.KeyCode = Keys.Enter Then
            CrCardType.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            CrCardNo.Focus()
        End If

    End Sub

    Private Sub CrCardType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardType.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonUpdate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            CrCardHolder.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Cheque chain: number, bank, drawer, then ButtonUpdate. Escape from the number returns to
    ''' TBAdvance.
    ''' </summary>
    Private Sub TbChqNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbChqNumber.KeyDown
        If e.KeyCode = Keys.Enter Then
            TbChequeBank.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdvance.Focus()
        End If

    End Sub

    Private Sub TbChequeBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbChequeBank.KeyDown
        If e.KeyCode = Keys.Enter Then
            TbDrawer.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TbChqNumber.Focus()
        End If

    End Sub

    Private Sub TbDrawer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbDrawer.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonUpdate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TbChequeBank.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Both GL inputs end at ButtonUpdate and return to TBAdvance on Escape, whichever of the two
    ''' is visible.
    ''' </summary>
    Private Sub TbGLACTEXT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbGLACTEXT.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonUpdate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdvance.Focus()
        End If

    End Sub

    Private Sub ComboBoxGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonUpdate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBAdvance.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Saving is done entirely by UpdateData. The button only starts it, and the keyboard chains
    ''' above end here so Enter can save.
    ''' </summary>
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        UpdateData()
    End Sub

    Private Sub TabDDChq_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabDDChq.Click

    End Sub

    ''' <summary>
    ''' Same shared header painting as the other tab controls.
    ''' </summary>
    Private Sub TabControl4_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl4.DrawItem
        TabHeader(sender, e, TabControl4)

    End Sub

    Private Sub TBRatePerHEad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBRatePerHEad.TextChanged

    End Sub

    ''' <summary>
    ''' Food rate sits between the rate per head and the minimum guest count in the hall page chain.
    ''' </summary>
    Private Sub TBFoodRateperHead_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBFoodRateperHead.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBMinPax.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBRatePerHEad.Focus()
        End If

    End Sub

    Private Sub TBEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBEmail.TextChanged

    End Sub

    ''' <summary>
    ''' Enter leaves the customer page for the hall page, where focus goes to ComboBoxHalls.
    ''' </summary>
    Private Sub TBGSTIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBGSTIN.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabControl1.SelectedIndex = 1
        End If
        If e.KeyCode = Keys.Escape Then
            TBEmail.Focus()
        End If
    End Sub

    Private Sub ComboBoxRG_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRG.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Return copies the highlighted text of the picker's ListBox1 into the picker's own selection
    ''' text box.
    ''' </summary>
    Private Sub PBTBList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBTBList1.KeyDown1
        If e.KeyCode = Keys.Return Then
            DRV = DRV
            ' Setting this text can raise the picker's TextChanged1, which then refreshes the
            ' company labels below.
            PBTBList1.TXTSelection.Text = ListBox1.Text
        End If
    End Sub

    Private Sub PBTBList1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBTBList1.Load

    End Sub

    ''' <summary>
    ''' Shows the picked company's name, address, contact and GSTIN in the labels, after RefreshDRV
    ''' loads the row for the current selection.
    ''' </summary>
    Private Sub PBTBList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PBTBList1.TextChanged1


        ' If an assignment throws, for example when no row matches or a column value cannot become
        ' text, that label keeps its old text and the next one is still filled.
        On Error Resume Next
        PBTBList1.RefreshDRV()
        LabelCONAME.Text = PBTBList1.DRV("NAME")
        LabelCOADD1.Text = PBTBList1.DRV("ADD1")
        LabelCOADD2.Text = PBTBList1.DRV("ADD2")
        LabelCOADD3.Text = PBTBList1.DRV("ADD3")
        LabelCOCITY.Text = PBTBList1.DRV("CITY")
        LabelCOSTATE.Text = PBTBList1.DRV("STATE")
        LabelCOPIN.Text = PBTBList1.DRV("PIN")
        LabelCOPHONE.Text = PBTBList1.DRV("PHONE")
        LabelCOFAX.Text = PBTBList1.DRV("FAX")
        LabelCOEMAIL.Text = PBTBList1.DRV("EMAIL")
        LabelCOGSTIN.Text = PBTBList1.DRV("GSTIN")

    End Sub

End Class
