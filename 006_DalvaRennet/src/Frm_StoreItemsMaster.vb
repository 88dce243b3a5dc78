' Maintains the item master of the store picked in ComboBoxStores: a grid lists that store's
' items, and a row of edit controls over it is used to add, change or delete one item. Load fills
' the store list and sets Started, and each change of store sets the store, company and year
' fields and calls FillItems, which reloads all lookups and the grid into the shared DS. Entering
' a grid cell copies that row into the edit controls, and EditItem or NewItem opens them for
' input. The Update and Save handlers validate, write to the database and then patch the grid's
' DataTable in place; BCancel returns the form to browse mode.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Public Class Frm_StoreItemsMaster
    ''' <summary>
    ''' Holds every table this form loads, keyed by name: "store", "gl", "dept" and "dgv". FillItems
    ''' refills the last three for the current store.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    ''' <summary>
    ''' Stays False until Load has bound the store list, so any FillItems call raised while the
    ''' combo is being filled returns at once and the grid is loaded only once.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Set from the selected store row in ComboBoxStores_SelectedIndexChanged. It filters the
    ''' department, item and delete queries and is the STORENO of new items.
    ''' </summary>
    Dim m_StoreNo As Integer
    Dim m_Company As Integer
    ''' <summary>
    ''' Year number from GetFY for the store's company and today's date. It picks the GL accounts
    ''' shown and feeds BOFYFY for ACTODT on insert.
    ''' </summary>
    Dim m_FY As Integer
    ''' <summary>
    ''' Browse mode: the grid and the Edit and New buttons are live, and every edit control is
    ''' locked. It is the common exit after a successful update or save, Cancel, or Escape in
    ''' TBName.
    ''' </summary>
    Public Sub BCancel()
        DGV1.Enabled = True
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonCancel.Enabled = False
        TBName.ReadOnly = True
        TBLUName.ReadOnly = True
        TBHUName.ReadOnly = True
        TBLUperHU.ReadOnly = True
        TBSTRate.ReadOnly = True
        TBLStock.ReadOnly = True
        TBLocation.ReadOnly = True
        TBHSN.ReadOnly = True
        ComboBoxDept.Enabled = False
        ComboboxGLAC.Enabled = False
        PBCBITC.Enabled = False
        DGV1.Focus()
    End Sub
    ''' <summary>
    ''' Edit mode for the current grid row. Only Update is enabled, not Save, and PBCBITC_KeyDown
    ''' relies on that to decide where Enter goes. The grid is disabled so the current row, whose
    ''' ctrlno the update uses, cannot change during editing.
    ''' </summary>
    Public Sub EditItem()
        DGV1.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonCancel.Enabled = True
        ComboBoxDept.Enabled = True
        ComboboxGLAC.Enabled = True
        TBName.ReadOnly = False
        TBLUName.ReadOnly = False
        TBHUName.ReadOnly = False
        TBLUperHU.ReadOnly = False
        TBSTRate.ReadOnly = False
        TBLStock.ReadOnly = False
        TBLocation.ReadOnly = False
        TBHSN.ReadOnly = False
        PBCBITC.Enabled = True
        TBName.Focus()
    End Sub
    ''' <summary>
    ''' New-item mode: the same as EditItem except that Save replaces Update and every field is
    ''' cleared. PBCBITC is reset through SetIndex.
    ''' </summary>
    Public Sub NewItem()
        DGV1.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonCancel.Enabled = True
        ComboBoxDept.Enabled = True
        ComboboxGLAC.Enabled = True
        TBName.ReadOnly = False
        TBLUName.ReadOnly = False
        TBHUName.ReadOnly = False
        TBLUperHU.ReadOnly = False
        TBSTRate.ReadOnly = False
        TBLStock.ReadOnly = False
        TBLocation.ReadOnly = False
        TBHSN.ReadOnly = False
        PBCBITC.Enabled = True
        SetIndex(PBCBITC, 0)
        TBName.Text = ""
        TBLUName.Text = ""
        TBHUName.Text = ""
        TBLUperHU.Text = ""
        TBSTRate.Text = ""
        TBLStock.Text = ""
        TBLocation.Text = ""
        TBHSN.Text = ""
        TBName.Focus()
    End Sub
    ''' <summary>
    ''' Reloads the GL account and department lookups and the item grid for m_StoreNo, m_Company and
    ''' m_FY, then lines the edit controls up under the grid columns. Any exception is shown in a
    ''' message box, and the wait cursor is restored in both cases.
    ''' </summary>
    Public Sub FillItems()
        If Started = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Try
            Using l_con As New SqlConnection(CnString)
                l_con.Open()
                ' Only GL accounts of this company and year are offered. cgp_actno is the value
                ' stored in storeitems.glactno.
                SQL = "SELECT * FROM GLPRIMLD WHERE COMPANY = " & m_Company & " AND FY = " & m_FY & " order by cgp_desc"
                ExecuteSQLDs(DS, SQL, "gl", 10000000, 0, "org")
                ComboboxGLAC.DataSource = DS.Tables("gl")
                ComboboxGLAC.DisplayMember = "cgp_desc"
                ComboboxGLAC.ValueMember = "cgp_actno"
                SQL = "SELECT * FROM storedept where storeno = " & m_StoreNo & " order by name"
                ExecuteSQLDs(DS, SQL, "dept", 10000000, 0, "org")
                ComboBoxDept.DataSource = DS.Tables("dept")
                ComboBoxDept.DisplayMember = "name"
                ComboBoxDept.ValueMember = "ctrlno"
                SETDGVPOS(DGV1, Me.Name)
                ' Detaches the grid before the "dgv" table is refilled, so it rebinds to the new
                ' columns below.
                DGV1.DataSource = Nothing
                ' The grid column order matters to the rest of the form: 0-7 are the visible item
                ' fields, 8 is the GL account number, 9 is the item ctrlno, 10 is the department
                ' ctrlno, and 11-13 are Location, HSN and ITCEligible. The update and save code
                ' write to these positions by index. Both joins are outer joins, so an item with
                ' no matching account or department still appears, with nulls in those columns.
                SQL = "select [Item Name]=iname,[Lower Unit]=luname,[Higher Unit]=huname,[Lower Unit per Higher Unit]=luperhu,[ST Rate]=convert(varchar(20),strate),[Lower Stock Limit for Indent]=lstock,[Store Department]=storedept.name" & _
                        ",[GL A/C to debit the Purchases]=cgp_Desc,cgp_actno,storeitems.ctrlno,storedept.ctrlno Dctrlno,Location=loc,HSN,ITCEligible" & _
                        " from storeitems left outer join glprimld on glprimld.company = " & m_Company & " and glprimld.fy = " & m_FY & " and cgp_actno = storeitems.glactno" & _
                        " left outer join storedept on storeitems.storedept = storedept.ctrlno " & _
                        " where storeitems.storeno= " & m_StoreNo & " order by iname"
                ExecuteSQLDs(DS, SQL, "dgv", 10000000, 0, "org")
                DGV1.DataSource = DS.Tables("dgv")
                DGV1.Columns(0).Width = 206
                DGV1.Columns(1).Width = 64
                DGV1.Columns(2).Width = 64
                DGV1.Columns(3).Width = 40
                DGV1.Columns(4).Width = 40
                DGV1.Columns(5).Width = 40
                DGV1.Columns(6).Width = 144
                DGV1.Columns(7).Width = 209
                ' Columns 8-10 hold keys only, so they are hidden.
                DGV1.Columns(8).Visible = False
                DGV1.Columns(9).Visible = False
                DGV1.Columns(10).Visible = False
                DGV1.Columns(11).Width = 30
                DGV1.Columns(12).Width = 70
                DGV1.Columns("ITCEligible").HeaderText = "ITC  ELI GIB LE"
                ' Each edit control takes the width of the column it sits over. With the widths
                ' above and a grid at X = 0, TBLUName starts at 206, TBHUName at 270, TBLUperHU at
                ' 334 and TBSTRate at 374. TBLStock starts at 414, ComboBoxDept at 454,
                ' ComboboxGLAC at 598 and TBLocation at 807.
                TBName.Width = DGV1.Columns("Item Name").Width
                TBLUName.Width = DGV1.Columns("Lower Unit").Width
                TBHUName.Width = DGV1.Columns("Higher Unit").Width
                TBLUperHU.Width = DGV1.Columns("Lower Unit per Higher Unit").Width
                TBSTRate.Width = DGV1.Columns("ST Rate").Width
                TBLStock.Width = DGV1.Columns("Lower Stock Limit for Indent").Width
                ComboBoxDept.Width = DGV1.Columns("Store Department").Width
                ComboboxGLAC.Width = DGV1.Columns("GL A/C to debit the Purchases").Width
                TBLocation.Width = 100
                TBName.Location = New Point(DGV1.Location.X, TBName.Location.Y)
                TBLUName.Location = New Point(DGV1.Location.X + TBName.Width, TBName.Location.Y)
                TBHUName.Location = New Point(TBLUName.Location.X + TBLUName.Width, TBName.Location.Y)
                TBLUperHU.Location = New Point(TBHUName.Location.X + TBHUName.Width, TBName.Location.Y)
                TBSTRate.Location = New Point(TBLUperHU.Location.X + TBLUperHU.Width, TBName.Location.Y)
                TBLStock.Location = New Point(TBSTRate.Location.X + TBSTRate.Width, TBName.Location.Y)
                ComboBoxDept.Location = New Point(TBLStock.Location.X + TBLStock.Width, TBName.Location.Y)
                ' The rectangles are drawn 10 pixels above the department and GL combos, at the
                ' same widths. They are made visible only while the matching combo has focus.
                RectangleShape2.Location = New Point(TBLStock.Location.X + TBLStock.Width, TBName.Location.Y - 10)
                RectangleShape2.Width = ComboBoxDept.Width
                ComboboxGLAC.Location = New Point(ComboBoxDept.Location.X + ComboBoxDept.Width, TBName.Location.Y)
                RectangleShape3.Width = ComboboxGLAC.Width
                RectangleShape3.Location = New Point(ComboBoxDept.Location.X + ComboBoxDept.Width, TBName.Location.Y - 10)
                TBLocation.Location = New Point(ComboboxGLAC.Location.X + ComboboxGLAC.Width, TBName.Location.Y)
                GetDGVPOS(DGV1, Me.Name)
                l_con.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Frm_StoreItemsMaster_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_StoreItemsMaster_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Binds the store list before setting Started, so the selection events fired during binding
    ''' only set the store fields. The FillItems call after Started = True then does the single grid
    ''' load.
    ''' </summary>
    Private Sub Frm_StoreItemsMaster_Load(sender As Object, e As EventArgs) Handles Me.Load
        SQL = "select * from store"
        ExecuteSQLDs(DS, SQL, "store", 10000000, 0, "org")
        ComboBoxStores.DataSource = DS.Tables("store")
        ComboBoxStores.DisplayMember = "storename"
        ComboBoxStores.ValueMember = "storeno"
        SetIndex(ComboBoxStores, 0)
        Started = True
        Call FillItems()
        DGV1.Focus()
    End Sub

    ''' <summary>
    ''' Each store change sets the store, company and year and then reloads, so the lookups and the
    ''' grid always belong to the store shown.
    ''' </summary>
    Private Sub ComboBoxStores_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxStores.SelectedIndexChanged
        DRV = ComboBoxStores.SelectedItem
        m_StoreNo = DRV("storeno")
        m_Company = DRV("company")
        m_FY = GetFY(m_Company, Now, "")
        Call FillItems()
    End Sub

    ''' <summary>
    ''' Copies the entered row into the edit controls, by index for most columns. The department and
    ''' GL names come from outer joins and can be DBNull, so those cells, like Location, go through
    ''' GiveNull before reaching Text.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellEnter
        TBName.Text = DGV1.CurrentRow.Cells("Item Name").Value
        TBLUName.Text = DGV1.CurrentRow.Cells(1).Value
        TBHUName.Text = DGV1.CurrentRow.Cells(2).Value
        TBLUperHU.Text = DGV1.CurrentRow.Cells(3).Value
        TBSTRate.Text = DGV1.CurrentRow.Cells(4).Value
        TBLStock.Text = DGV1.CurrentRow.Cells(5).Value
        ComboBoxDept.Text = GiveNull(DGV1.CurrentRow.Cells(6).Value, "", 0)
        ComboboxGLAC.Text = GiveNull(DGV1.CurrentRow.Cells(7).Value, 1, 0)
        TBLocation.Text = GiveNull(DGV1.CurrentRow.Cells("location").Value, "", 0)
        TBHSN.Text = DGV1.CurrentRow.Cells("hsn").Value
        PBCBITC.Text = DGV1.CurrentRow.Cells("itceligible").Value
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonEdit_Click(sender As Object, e As EventArgs) Handles ButtonEdit.Click
        Call EditItem()
    End Sub

    Private Sub ButtonNew_Click(sender As Object, e As EventArgs) Handles ButtonNew.Click
        Call NewItem()
    End Sub
    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Call BCancel()
    End Sub

    ''' <summary>
    ''' Saves the edited row. It validates, rejects names contained in another item's name, updates
    ''' the row by ctrlno, updates the bound DataRow so the grid matches without a reload, and
    ''' writes the before and after values to acclog. On any failure the form stays in edit mode.
    ''' </summary>
    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Dim DR As DataRow
        If TBName.Text = "" Or TBLUName.Text = "" Or TBHUName.Text = "" Then
            MsgBox("Please enter valid data in the fields Items Name, Lower Unit Name, Higer Unit Name")
            Exit Sub
        End If
        ' Val reads only the leading number, so "12 kg" counts as 12 and "abc" as 0, and 0 is
        ' rejected here.
        If Val(TBLUperHU.Text) <= 0 Then
            MsgBox("The Lower Unit Per Higher Unit can not be Zero or Less than Zero")
            Exit Sub
        End If
        If Val(TBLStock.Text) < 0 Or Val(TBSTRate.Text) < 0 Then
            MsgBox("The Negative Values are not allowed")
            Exit Sub
        End If
        ' LIKE '%name%' finds any other item of this store whose name contains the typed name. For
        ' example, "Salt" is refused while "Rock Salt" exists. The item's own ctrlno is excluded
        ' so that keeping its name unchanged passes.
        DR = GetDR("select iname from storeitems where iname like '%" & Replace(TBName.Text, "'", "''") & "%' and storeno=" & m_StoreNo & " and ctrlno <> " & DGV1.CurrentRow.Cells("ctrlno").Value, 0, 1000000)
        If Not IsNothing(DR) Then
            MsgBox("This name is found embedded in name of some other Item of this Outlet which is not allowed...make it 'UNIQUE by adding '.' or Changing Spelling")
            Exit Sub
        End If
        ' The DataRow behind the current grid row. It is read for the log text before the update
        ' and overwritten after the update succeeds.
        Dim l_row As DataRow = CType(DGV1.CurrentRow.DataBoundItem, DataRowView).Row
        ' Old values are captured before the update: the store name, the old item name, then
        ' columns 1 to 13 joined by commas, with no comma after the last.
        Dim l_str As String = ComboBoxStores.Text.Trim & "-Item " & l_row(0).ToString.Trim & " Edited" & _
                             " -PREV->"
        For i = 1 To 13
            l_str = l_str & l_row(i).ToString.Trim
            If i <> 13 Then
                l_str = l_str & ","
            End If
        Next
        Try
            ExecuteSQL("update storeitems set iname = '" & Replace(TBName.Text, "'", "''") & "',luname='" & Replace(TBLUName.Text, "'", "''") & "',huname='" & Replace(TBHUName.Text, "'", "''") & "'" & _
                       ",luperhu=" & Val(TBLUperHU.Text) & ",glactno=" & ComboboxGLAC.SelectedValue.ToString & ",storedept=" & ComboBoxDept.SelectedValue.ToString & _
                       ",lstock=" & Val(TBLStock.Text) & _
                       ",strate=" & Val(TBSTRate.Text) & ",loc='" & MkSQLStr(TBLocation.Text) & "',hsn='" & Replace(TBHSN.Text, "'", "''") & "',itceligible='" & Replace(PBCBITC.Text, "'", "''") & _
                       "' where ctrlno = " & DGV1.CurrentRow.Cells("ctrlno").Value, 0, 999999999, "org")
            ' Runs only if the UPDATE did not throw, so the grid keeps its old values when the
            ' database write fails. Column 9, the item ctrlno, is left as it is because the key
            ' does not change.
            l_row(0) = TBName.Text
            l_row(1) = TBLUName.Text
            l_row(2) = TBHUName.Text
            l_row(3) = TBLUperHU.Text
            l_row(4) = TBSTRate.Text
            l_row(5) = TBLStock.Text
            l_row(6) = ComboBoxDept.Text
            l_row(7) = ComboboxGLAC.Text
            l_row(8) = ComboboxGLAC.SelectedValue
            l_row(10) = ComboBoxDept.SelectedValue
            l_row(11) = TBLocation.Text
            l_row(12) = TBHSN.Text
            l_row(13) = PBCBITC.Text
            ' The new values are appended with a comma after each one, including the last. The
            ' whole string is then quote-escaped into acclog as a single narration.
            l_str = l_str & " Current->"
            For k = 1 To 13
                l_str = l_str & l_row(k).ToString.Trim & ","
            Next
            ExecuteSQL("insert into acclog (narration,txntype) values ('" & Replace(l_str, "'", "''") & "',155)", 0, 999999999, "org")
            Call BCancel()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new item for m_StoreNo and appends it to the grid's DataTable with the ctrlno
    ''' returned by the database. The form then reopens for the next new item.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Dim DR As DataRow
        ' Blank stock limit and rate default to 0 before the checks below. Blank unit names and
        ' item name are still refused.
        If TBLStock.Text = "" Then
            TBLStock.Text = 0
        End If
        If TBSTRate.Text = "" Then
            TBSTRate.Text = 0
        End If
        If TBName.Text = "" Or TBLUName.Text = "" Or TBHUName.Text = "" Then
            MsgBox("Please enter valid data in the fields Items Name, Lower Unit Name, Higer Unit Name")
            Exit Sub
        End If

        If Val(TBLUperHU.Text) <= 0 Then
            MsgBox("The Lower Unit Per Higher Unit can not be Zero or Less than Zero")
            Exit Sub
        End If
        If Val(TBLStock.Text) < 0 Or Val(TBSTRate.Text) < 0 Then
            MsgBox("The Negative Values are not allowed")
            Exit Sub
        End If
        ' The exact-match check runs first so a plain duplicate gets its own message. The LIKE
        ' check after it would also catch that case and rejects any existing name that contains
        ' the new one.
        DR = GetDR("select iname from storeitems where iname='" & Replace(TBName.Text, "'", "''") & "' and storeno=" & m_StoreNo, 0, 1000000)
        If Not IsNothing(DR) Then
            MsgBox("Duplicate Item name in this Outlet")
            Exit Sub
        End If
        DR = GetDR("select iname from storeitems where iname like '%" & Replace(TBName.Text, "'", "''") & "%' and storeno=" & m_StoreNo, 0, 1000000)
        If Not IsNothing(DR) Then
            MsgBox("This name is found embedded in name of some other Item of this Outlet which is not allowed...make it 'UNIQUE by adding '.' or Changing Spelling")
            Exit Sub
        End If
        Try
            ' ACTODT is the first day of the financial year, written as "dd MMM yyyy". After the
            ' insert, scope_identity gives the identity of the row just inserted, which is passed to
            ' storecreateac and returned as cnt for the reader below.
            SQL = "declare @ctrlno numeric set nocount on INSERT INTO STOREITEMS (STORENO,storedept,INAME,LUNAME,HUNAME,LUPERHU,GLACTNO,ACTODT,strate,lstock,loc,hsn,itceligible)" & _
                   " VALUES (" & m_StoreNo & "," & ComboBoxDept.SelectedValue.ToString & _
                   ",'" & Replace(TBName.Text, "'", "''") & "','" & Replace(TBLUName.Text, "'", "''") & "','" & Replace(TBHUName.Text, "'", "''") & "'," & Val(TBLUperHU.Text) & "," & ComboboxGLAC.SelectedValue.ToString & _
                   ",'" & Format(BOFYFY(m_FY), "dd MMM yyyy") & "', " & Val(TBSTRate.Text) & ", " & Val(TBLStock.Text) & _
                   ",'" & MkSQLStr(TBLocation.Text) & "','" & Replace(TBHSN.Text, "'", "''") & "','" & Replace(PBCBITC.Text, "'", "''") & "')" & _
                   " set nocount off select @ctrlno=scope_identity() exec storecreateac @ctrlno set nocount off select cnt =@ctrlno"
            Using l_con As New SqlConnection(CnString)
                l_con.Open()
                Dim l_sqlDR As SqlDataReader
                Dim Cmd As New SqlCommand(SQL, l_con)
                l_sqlDR = Cmd.ExecuteReader
                ' The batch's last result set carries cnt, the new ctrlno. It is kept in G_BCtrlno
                ' and stored in column 9 so that a later Update or Delete of this new row targets
                ' it.
                If l_sqlDR.Read Then
                    G_BCtrlno = l_sqlDR("cnt")
                    ' Rows.Add with a one-element array fills only column 0. The remaining columns
                    ' are set by index in the grid's column order.
                    DR = DS.Tables("dgv").Rows.Add(New Object() {TBName.Text})
                    DR(1) = TBLUName.Text
                    DR(2) = TBHUName.Text
                    DR(3) = TBLUperHU.Text
                    DR(4) = TBSTRate.Text
                    DR(5) = TBLStock.Text
                    DR(6) = ComboBoxDept.Text
                    DR(7) = ComboboxGLAC.Text
                    DR(8) = ComboboxGLAC.SelectedValue
                    DR(9) = G_BCtrlno
                    DR(10) = ComboBoxDept.SelectedValue
                    DR(11) = TBLocation.Text
                    DR(12) = TBHSN.Text
                    DR(13) = PBCBITC.Text
                End If
                l_con.Close()
                ' BCancel followed by NewItem leaves the fields cleared and Save enabled, ready
                ' for the next entry.
                Call BCancel()
                NewItem()
            End Using
        Catch ex As Exception
            ' Any error text containing "UNIQUE", as a unique-constraint or unique-index violation
            ' reports, is shown as a duplicate name. The form stays in new mode with focus on the
            ' name.
            If ex.Message.Contains("UNIQUE") Then
                MsgBox("Duplicate Item Name")
            Else
                MsgBox(ex.Message)
            End If
            TBName.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Escape step through the fields in grid order: name, units, ratio, rate, stock,
    ''' department, GL, location, HSN and PBCBITC. Enter moves to the next field and Escape to the
    ''' previous one. In the first field, Escape leaves edit mode instead.
    ''' </summary>
    Private Sub TBName_KeyDown(sender As Object, e As KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBLUName.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Call BCancel()
        End If
    End Sub

    Private Sub TBName_TextChanged(sender As Object, e As EventArgs) Handles TBName.TextChanged

    End Sub

    Private Sub TBLUName_KeyDown(sender As Object, e As KeyEventArgs) Handles TBLUName.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBHUName.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBName.Focus()
        End If
    End Sub

    Private Sub TBHUName_KeyDown(sender As Object, e As KeyEventArgs) Handles TBHUName.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBLUperHU.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBLUName.Focus()
        End If

    End Sub

    Private Sub TBSTRate_KeyDown(sender As Object, e As KeyEventArgs) Handles TBSTRate.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBLStock.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBLUperHU.Focus()
        End If

    End Sub

    Private Sub TBLUperHU_KeyDown(sender As Object, e As KeyEventArgs) Handles TBLUperHU.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBSTRate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBHUName.Focus()
        End If

    End Sub

    Private Sub TBLStock_KeyDown(sender As Object, e As KeyEventArgs) Handles TBLStock.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxDept.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBSTRate.Focus()
        End If

    End Sub

    Private Sub ComboBoxDept_GotFocus(sender As Object, e As EventArgs) Handles ComboBoxDept.GotFocus
        RectangleShape2.Visible = True
    End Sub

    Private Sub ComboBoxDept_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxDept.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboboxGLAC.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBLStock.Focus()
        End If
    End Sub

    Private Sub ComboboxGLAC_GotFocus(sender As Object, e As EventArgs) Handles ComboboxGLAC.GotFocus
        RectangleShape3.Visible = True
    End Sub

    Private Sub ComboBoxGLAC_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboboxGLAC.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBLocation.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxDept.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the grid opens the current row for editing and marks the key as handled.
    ''' </summary>
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            EditItem()
        End If
    End Sub

    ''' <summary>
    ''' The row colours show whether the grid is usable: yellow in browse mode and grey while
    ''' EditItem or NewItem has it disabled.
    ''' </summary>
    Private Sub DGV1_EnabledChanged(sender As Object, e As EventArgs) Handles DGV1.EnabledChanged
        If DGV1.Enabled Then
            DGV1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightYellow
            DGV1.RowsDefaultCellStyle.BackColor = Color.Yellow
        Else
            DGV1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            DGV1.RowsDefaultCellStyle.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub TBLocation_KeyDown(sender As Object, e As KeyEventArgs) Handles TBLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBHSN.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboboxGLAC.Focus()
        End If
    End Sub

    Private Sub TBHSN_KeyDown(sender As Object, e As KeyEventArgs) Handles TBHSN.KeyDown
        If e.KeyCode = Keys.Enter Then
            PBCBITC.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBLocation.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only one of Save and Update is enabled in each mode, so Enter on the last field goes to the
    ''' button that applies.
    ''' </summary>
    Private Sub PBCBITC_KeyDown(sender As Object, e As KeyEventArgs) Handles PBCBITC.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ButtonSave.Enabled Then
                ButtonSave.Focus()
            Else
                ButtonUpdate.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            TBHSN.Focus()
        End If
    End Sub

    Private Sub ComboBoxDept_LostFocus(sender As Object, e As EventArgs) Handles ComboBoxDept.LostFocus
        RectangleShape2.Visible = False
    End Sub

    Private Sub ComboboxGLAC_LostFocus(sender As Object, e As EventArgs) Handles ComboboxGLAC.LostFocus
        RectangleShape3.Visible = False
    End Sub

    Private Sub ComboboxGLAC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboboxGLAC.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Deletes the current item only if storehist has no row with its ctrlno. If the check returns
    ''' no row, deletion goes ahead after the confirmation prompt. After the delete, the whole grid
    ''' is reloaded from the database instead of the row being removed locally.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        Dim l_ctrlno As Integer = DGV1.CurrentRow.Cells("ctrlno").Value
        Dim DR As DataRow = GetDR("if exists(select * from storehist where ctrlno=" & l_ctrlno & ") select cnt=1 else select cnt=0", 0, 1000000)
        If Not IsNothing(DR) Then
            If DR("cnt") = 1 Then
                MsgBox("there are transaction in this intem... Deletion not allowed")
                Exit Sub
            End If
        End If
        If MsgBox("Are you sure to delete " & DGV1.CurrentRow.Cells("Item name").Value & "?", vbQuestion + vbYesNo) = vbYes Then
            ExecuteSQL("delete from storeitems where ctrlno=" & l_ctrlno, 0, 999999999, "org")
            FillItems()
        End If
    End Sub
End Class
