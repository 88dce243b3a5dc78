' Records the form's control values so that changed settings can be found and logged. MakeARRAY(0)
' must run first: it builds SettingsARR, a jagged array with one row per value holding a key, a
' description, the original value and the current value. MakeARRAY(1) then writes only current
' values into the rows found by key, logs each row whose values differ to the acclog table and
' lists it in LV1. The other members set name tooltips, look up a control's Tag by name, and
' preview the company-name label font.
Option Compare Text

Partial Class Frm_Settings
    Inherits System.Windows.Forms.Form

    Public Function MakeARRAY(opt As Integer) As Object
        ' Option 0 starts a fresh snapshot; the array starts with one empty slot, and UPARR always
        ' keeps one trailing slot empty.
        If opt = 0 Then SettingsARR = New Object(0)() {}

        oList1 = Me.FindAllChildren()

        For i As Integer = 0 To oList1.Count - 1
            If TypeOf oList1(i) Is TextBox Then UPARR(oList1(i).Name, oList1(i).Text, CStr(oList1(i).Tag), opt)
            If TypeOf oList1(i) Is Label Then UPARR(oList1(i).Name, oList1(i).Text, CStr(oList1(i).Tag), opt)
            If TypeOf oList1(i) Is CheckBox Then UPARR(oList1(i).Name, CType(oList1(i), CheckBox).Checked, oList1(i).Text, opt)
            If TypeOf oList1(i) Is ComboBox Then
                ' The printer list combo is left out of the snapshot.
                If oList1(i).Name.ToUpper() <> "CBPRINTERLIST" Then
                    UPARR(oList1(i).Name, oList1(i).Text, CStr(oList1(i).Tag), opt)
                End If
            End If
            If TypeOf oList1(i) Is RadioButton Then UPARR(oList1(i).Name, CType(oList1(i), RadioButton).Checked, oList1(i).Text, opt)
            If TypeOf oList1(i) Is DataGridView Then
                Dim DGV As DataGridView = CType(oList1(i), DataGridView)
                For R As Integer = 0 To DGV.Rows.Count - 1
                    For C As Integer = 0 To DGV.Columns.Count - 1
                        ' The key joins the grid name, the trimmed first cell of the row, and the
                        ' row and column numbers with no separator. For example, grid "DG", row 2,
                        ' column 3 with first cell "Tax" gives "DG-Tax23".
                        UPARR(DGV.Name.Trim() & "-" & Convert.ToString(DGV.Rows(R).Cells(0).Value).Trim() & R & C, DGV.Rows(R).Cells(C).Value, DGV.Columns(C).HeaderText, opt)
                    Next
                Next
            End If

            If TypeOf oList1(i) Is ListView Then
                Dim LVX As ListView = CType(oList1(i), ListView)
                ' LV1 is skipped because it is the list this method fills with results.
                If LVX.Name <> "LV1" Then
                    For Item As Integer = 0 To LVX.Items.Count - 1
                        UPARR(LVX.Name.Trim() & LVX.Items(Item).Text.Trim(), LVX.Items(Item).Checked, LVX.Items(Item).SubItems(0).Text, opt)
                    Next
                End If
            End If
        Next

        Try
            LV1.Items.Clear()
            ' The bound stops one short because the last slot is the empty one left by UPARR.
            For R As Integer = 0 To SettingsARR.GetUpperBound(0) - 1
                Debug.Print(CStr(SettingsARR(R)(0)))
                If opt = 1 Then
                    SettingsARR(R)(2) = ModuleJALLELIN.Givenothing(SettingsARR(R)(2), "")
                    SettingsARR(R)(3) = ModuleJALLELIN.Givenothing(SettingsARR(R)(3), "")
                    ' Option Compare Text makes this comparison case-insensitive, so a change only
                    ' in letter case is not logged.
                    If CStr(ModuleJALLELIN.GiveNull(SettingsARR(R)(2), "", 0)).Trim() <> CStr(ModuleJALLELIN.GiveNull(SettingsARR(R)(3), "", 0)).Trim() Then
                        ' Str gives a leading space for a non-negative number, and PadLeft widens
                        ' it to four characters. For example, 7 becomes "   7".
                        Dim S As String = Str(R).PadLeft(4) + " " + SettingsARR(R)(0) + " " + SettingsARR(R)(1) + " " + SettingsARR(R)(2).ToString() + " " + SettingsARR(R)(3).ToString()
                        ' Single quotes are doubled so that the text stays inside the SQL string
                        ' literals.
                        ModuleJALLELIN.ExecuteSQL("insert into acclog (narration,txntype,txntrace) values ('Configuration Settings Changed - " & Replace(S, "'", "''") & "',253,'" & Replace(CStr(SettingsARR(R)(0)), "'", "''") & "')", 0, 999999999, "org")
                        Dim LI As ListViewItem = LV1.Items.Add(SettingsARR(R)(0))
                        LI.SubItems.Add(SettingsARR(R)(1))
                        LI.SubItems.Add(ModuleJALLELIN.GiveNull(SettingsARR(R)(2), "", 0))
                        LI.SubItems.Add(ModuleJALLELIN.GiveNull(SettingsARR(R)(3), "", 0))
                        ' The row index is kept so that a listed change can be traced back to its
                        ' SettingsARR row.
                        LI.SubItems.Add(R)
                    End If
                Else
                    Dim LI As ListViewItem = LV1.Items.Add(SettingsARR(R)(0))
                    LI.SubItems.Add(SettingsARR(R)(1))
                    LI.SubItems.Add(ModuleJALLELIN.GiveNull(SettingsARR(R)(2), "", 0))
                    LI.SubItems.Add(ModuleJALLELIN.GiveNull(SettingsARR(R)(3), "", 0))
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return Nothing
    End Function

    Public Function SetToolTip() As Object
        Dim oList As List(Of Control) = Me.FindAllChildren()
        For i As Integer = 0 To oList.Count - 1
            ToolTip1.SetToolTip(oList(i), oList(i).Name)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Matching ignores case because of Option Compare Text. The method returns "" when the
    ''' matching control has no Tag, and Nothing when no control matches.
    ''' </summary>
    Public Function Gettag(aname As Object) As Object
        Dim oList As List(Of Control) = Me.FindAllChildren()
        For i As Integer = 0 To oList.Count - 1
            If oList(i).Name.ToUpper().Trim() = aname Then
                If oList(i).Tag Is Nothing Then
                    Return ""
                Else
                    Return oList(i).Tag
                End If
            End If
        Next

        Return Nothing
    End Function

    Public Sub UPARR(aname As String, avalue As Object, DESC As String, Optional aopt As Integer = 0)
        Try
            ' The outer array grows by one on every call, then the slot that was last gets a
            ' five-element row, so the new last slot stays empty.
            ReDim Preserve SettingsARR(SettingsARR.GetUpperBound(0) + 1)
            ReDim Preserve SettingsARR(SettingsARR.GetUpperBound(0) - 1)(4)
            If aopt = 0 Then
                SettingsARR(SettingsARR.GetUpperBound(0) - 1)(0) = aname
                SettingsARR(SettingsARR.GetUpperBound(0) - 1)(2) = avalue
                SettingsARR(SettingsARR.GetUpperBound(0) - 1)(3) = avalue
                If DESC = "" Then
                    SettingsARR(SettingsARR.GetUpperBound(0) - 1)(1) = aname
                Else
                    SettingsARR(SettingsARR.GetUpperBound(0) - 1)(1) = DESC
                End If
            Else
                ' If the key is not found, -1 is returned, the index then throws, and the empty
                ' Catch discards the value.
                Dim R As Integer = Getindex(aname)
                SettingsARR(R)(3) = avalue
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first row whose key matches after trimming, ignoring case.
    ''' </summary>
    Public Function Getindex(aname As String) As Integer
        For R As Integer = 0 To SettingsARR.GetUpperBound(0) - 1
            If SettingsARR(R)(0).ToString().ToUpper().Trim() = aname.ToUpper().Trim() Then
                Return R
            End If
        Next

        Return -1
    End Function

    Public Sub MakeCoName()
        Dim FS As FontStyle
        ' A checked bold box adds 1 and italics adds 2, so checking both gives 3, which is Bold
        ' plus Italic.
        FS = CType(CheckBoxBold.CheckState + IIf(CheckBoxItalics.CheckState = CheckState.Checked, 2, 0), FontStyle)
        Dim FB As New Font(LabelFBFName.Text, CInt(Val(LabelFBFSize.Text)), FS)
        LabelCOName.Font = FB
        LabelCOName.ForeColor = Color.FromName(LabelFBFColor.Text)

    End Sub
End Class
