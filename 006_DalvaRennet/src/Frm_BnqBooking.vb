' Books a banquet hall for a chosen time span and records the menu, guest or company details and
' any advance payment. UpdateData first checks that the span is positive and that no non-cancelled
' booking of the same hall overlaps it. It then asks the user to confirm any empty menu sections.
' Next it fills two per-host work tables from two grids and the checked items of four list views,
' and passes them with the other values to the stored procedure sptbbq. The returned control
' number goes into the shared G_BnqCtrlno and drives the report viewer. UpDateLV writes to the
' table named in M_Temp2, so it may run only after UpdateData has set that name and created the
' table.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_BnqBooking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the third tab of TabControl2 is selected, UpdateData takes the company values from
    ''' these labels' Text instead of from the guest text boxes.
    ''' </summary>
    Friend WithEvents LabelCOADD3 As System.Windows.Forms.Label
    Friend WithEvents LabelCOADD2 As System.Windows.Forms.Label
    Friend WithEvents LabelCOADD1 As System.Windows.Forms.Label
    Friend WithEvents LabelCONAME As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PBTBList1 As JalroDex.PBTBList

    ''' <summary>
    ''' SQL holds the overlap query and SQL1 the leading argument list for sptbbq.
    ''' </summary>
    Dim SQL As String
    Dim SQL1 As String
    ''' <summary>
    ''' M_Temp and M_Temp2 hold the work table names; UpdateData sets them and UpDateLV reads
    ''' M_Temp2.
    ''' </summary>
    Dim M_Temp As String
    Dim M_Temp2 As String
    Dim Temp1 As String

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal S As String) As String
        Return Replace(S, "'", "''")
    End Function

    ''' <summary>
    ''' Unchecks every item; a list view with no items loops zero times, and the result is True in
    ''' every case.
    ''' </summary>
    Public Function ClearLV(ByVal LV As ListView) As Boolean
        Dim X As Integer
        For X = 0 To LV.Items.Count - 1
            LV.Items(X).Checked = False
        Next
        Return True
    End Function

    ''' <summary>
    ''' For each checked item, inserts a row into M_Temp2. The second subitem's text goes in
    ''' unquoted as mode, so it must be numeric text. The first column goes in quoted as details,
    ''' and the 1-based position goes in as gridno, so the third item gets gridno 3. Always returns
    ''' 0.
    ''' </summary>
    Public Function UpDateLV(ByVal LV As ListView) As Integer
        Dim X As Integer
        For X = 0 To LV.Items.Count - 1
            If LV.Items(X).Checked Then
                Call ExecuteSQL("insert into " & M_Temp2 & "(mode,details,gridno) values (" & LV.Items(X).SubItems(1).Text & ",'" & SqlText(LV.Items(X).SubItems(0).Text) & "'," & X + 1 & ")", 0, 999999999, "org")
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Returns True at the first checked item; an empty list or one with nothing checked gives
    ''' False.
    ''' </summary>
    Public Function ChkLV(ByVal LV As ListView) As Boolean
        Dim X As Integer
        ChkLV = False
        For X = 0 To LV.Items.Count - 1
            If LV.Items(X).Checked Then
                ChkLV = True
                Exit Function
            End If
        Next
        Return ChkLV
    End Function
    Sub UpdateData()
        Dim _drtitle As DataRow
        Dim DelYN As Integer
        Dim TmpControls As String
        Dim Count1 As Integer
        Dim _cnt As Integer
        Dim _min As Integer
        Dim X, Y As String
        ' K and l are the start and end with seconds, used as literals in the overlap query.
        Dim K As String = Format(DateTimePicker1.Value, "dd MMM yyyy HH:mm:ss")
        Dim l As String = Format(DateTimePicker2.Value, "dd MMM yyyy HH:mm:ss")
        Try
            Count1 = 0
            ' The span is counted in whole minutes; an end equal to the start gives 0 and is
            ' rejected like an end before the start.
            _min = DateDiff(DateInterval.Minute, DateTimePicker1.Value, DateTimePicker2.Value)
            If _min <= 0 Then
                MsgBox("The Dates and Timings are not properly entered" & Chr(13) & "Please Check", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If
            ' A hall clashes when an existing start or end falls inside the new span, or the new
            ' start or end falls inside an existing span. All times are compared as minutes from a
            ' fixed base date. BETWEEN is inclusive, so a new 10:00–12:00 booking clashes with an
            ' existing one starting at 12:00.
            SQL = "select * from banquet where hall=" & ComboBoxHalls.SelectedValue & " and status <> 'C' and (" & _
            "datediff(n,'1/1/90',sdof) between datediff(n,'1/1/90','" & K & "') and datediff(n,'1/1/90','" & l & "') or " & _
            "datediff(n,'1/1/90',edof) between datediff(n,'1/1/90','" & K & "') and datediff(n,'1/1/90','" & l & "') or " & _
            "datediff(n,'1/1/90','" & K & "') between datediff(n,'1/1/90',sdof) and datediff(n,'1/1/90',edof) or " & _
            "datediff(n,'1/1/90','" & l & "') between datediff(n,'1/1/90',sdof) and datediff(n,'1/1/90',edof) " & _
            ")"
            Count1 = 1

            ' Any returned row means the hall is taken, and the method stops before anything is
            ' written.
            _drtitle = GetDR(SQL, 0, 1000000)
            If IsNothing(_drtitle) = False Then
                MsgBox("The Hall << " & ComboBoxHalls.Text & " >> is not free during the given period of time", MsgBoxStyle.Information, Nothing)
                Exit Sub
            End If

            'Starter

            If ChkLV(ListView1) = False Then
                ' Each empty menu section needs a Yes to go on; any other answer leaves without
                ' writing.
                If MsgBox("You have not selected any STARTER item" & Chr(13) & " Wish to continue?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            'APPETIZERS
            If ChkLV(ListView2) = False Then
                If MsgBox("You have not selected any APPETIZERS item" & Chr(13) & " Wish to continue?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            'MAIN COURSE
            If ChkLV(ListView3) = False Then
                If MsgBox("You have not selected any MAIN COURSE item" & Chr(13) & " Wish to continue?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            'DESSERT
            If ChkLV(ListView4) = False Then
                If MsgBox("You have not selected any DESSERT item" & Chr(13) & " Wish to continue?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If


            ' Nothing has been written to the database up to this confirmation.
            If MsgBox("Can this entry be updated", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Updation") <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            ' Guest values in the order sptbbq expects them. The food rate goes through Val
            ' unquoted, so non-numeric text becomes 0.
            TmpControls = "'" & SqlText(CBAddress.Text) & "',"
            TmpControls = TmpControls & "'" & SqlText(TBName.Text) & "',"
            TmpControls = TmpControls & "'" & SqlText(TBAdd1.Text) & "',"
            TmpControls = TmpControls & "'" & SqlText(TBAdd2.Text) & "',"
            TmpControls = TmpControls & "'" & SqlText(TBAdd3.Text) & "',"
            TmpControls = TmpControls & "'" & SqlText(TBCity.Text) & "',"
            TmpControls = TmpControls & "'" & SqlText(TBState.Text) & "',"
            TmpControls = TmpControls & "'" & SqlText(TBPin.Text) & "',"
            TmpControls = TmpControls & "'" & SqlText(TBPhone.Text) & "',"
            TmpControls = TmpControls & "'" & SqlText(TBFax.Text) & "',"
            TmpControls = TmpControls & "'" & SqlText(TBEmail.Text) & "',"
            TmpControls = TmpControls & Val(TBFoodRateperHead.Text) & ","
            TmpControls = TmpControls & "'" & SqlText(TBGSTIN.Text) & "'"

            'company

            If (TabControl2.SelectedIndex = 1) Then
                ' On the second tab DelYN comes from ComboBoxRG and the guest values stay. On the
                ' third tab the company labels replace them under the title 'M/S', and DelYN keeps
                ' its initial 0.
                DelYN = ComboBoxRG.SelectedValue
            ElseIf (TabControl2.SelectedIndex = 2) Then
                TmpControls = "'M/S',"
                TmpControls = TmpControls & "'" & SqlText(LabelCONAME.Text) & "',"
                TmpControls = TmpControls & "'" & SqlText(LabelCOADD1.Text) & "',"
                TmpControls = TmpControls & "'" & SqlText(LabelCOADD2.Text) & "',"
                TmpControls = TmpControls & "'" & SqlText(LabelCOADD3.Text) & "',"
                TmpControls = TmpControls & "'" & SqlText(LabelCOCITY.Text) & "',"
                TmpControls = TmpControls & "'" & SqlText(LabelCOSTATE.Text) & "',"
                TmpControls = TmpControls & "'" & SqlText(LabelCOPIN.Text) & "',"
                TmpControls = TmpControls & "'" & SqlText(LabelCOPHONE.Text) & "',"
                TmpControls = TmpControls & "'" & SqlText(LabelCOFAX.Text) & "',"
                TmpControls = TmpControls & "'" & SqlText(LabelCOEMAIL.Text) & "',"
                TmpControls = TmpControls & Val(TBFoodRateperHead.Text) & ","
                TmpControls = TmpControls & "'" & SqlText(LabelCOGSTIN.Text) & "'"
            Else
                DelYN = 0

            End If
            Count1 = 2
            ' Dates here drop the seconds. The trailing comma lets the table names follow directly
            ' in UpdCMD.
            SQL1 = ComboBox1.SelectedValue & "," & DelYN & ",'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy HH:mm") & "','" & FormatDate(DateTimePicker2.Value, "dd MMM yyyy HH:mm") & "'," & ComboBoxFunction.SelectedValue & "," & Val(TBMinPax.Text) & "," & Val(TBMaxPax.Text) & "," & Val(TBRatePerHEad.Text) & "," & ComboBoxHalls.SelectedValue & ",'" & SqlText(TBContactPerson.Text) & "','" & SqlText(TBContactPhone.Text) & "',"
            ' Each table is dropped before being recreated, so rows from an earlier run are
            ' removed first.
            M_Temp = "xxxBQ1" & HostID
            M_Temp2 = "xxxBQ2" & HostID
            DROPfile(M_Temp)
            TempTables(M_Temp)
            DROPfile(M_Temp2)
            TempTables(M_Temp2)
            ExecuteSQL("SELECT * INTO " & M_Temp & " FROM DUMMYBNQ1", 0, 999999999, "org")
            ExecuteSQL("SELECT * INTO " & M_Temp2 & " FROM DUMMYBNQ1", 0, 999999999, "org")
            Count1 = 3

            ' Reads exactly rows 0 to 4 of both grids, with mode 0 for DGV1 and 1 for DGV2, and a
            ' 0-based gridno, unlike UpDateLV. A grid with fewer than five rows throws, and the
            ' Catch handles it.
            For _cnt = 0 To 4
                Temp1 = DGV1.Rows(_cnt).Cells(0).Value

                ExecuteSQL("insert into " & M_Temp & " (details,mode,gridno) values ('" & SqlText(Temp1) & "',0, " & _cnt & ")", 0, 999999999, "org")
                Temp1 = DGV2.Rows(_cnt).Cells(0).Value

                ExecuteSQL("insert into " & M_Temp & " (details,mode,gridno) values ('" & SqlText(Temp1) & "',1," & _cnt & ")", 0, 999999999, "org")
            Next

            Count1 = 4
            ' The four menu lists go into M_Temp2 only after that table exists.
            Call UpDateLV(ListView1)
            Count1 = 5
            Call UpDateLV(ListView2)
            Count1 = 6
            Call UpDateLV(ListView3)
            Count1 = 7
            Call UpDateLV(ListView4)

            Dim TmpAdvMode As Short
            X = ""
            Y = ""
            Dim Z As String = ""
            TmpAdvMode = 0
            ' Payment details are gathered only for a positive advance; otherwise the mode stays 0
            ' and X, Y and Z stay empty. Tab 1 takes card number, holder and type; tab 2 takes
            ' cheque number, drawer and bank. Tab 3 takes the typed account text with X "0" when
            ' G_FinAccount is 0, or else the combo's value and text.
            If Val(TBAdvance.Text) > 0 Then
                Select Case TabControl4.SelectedIndex
                    Case 0
                        TmpAdvMode = 0
                    Case 1
                        TmpAdvMode = 1
                        X = CrCardNo.Text
                        Y = CrCardHolder.Text
                        Z = CrCardType.Text
                    Case 2
                        TmpAdvMode = 2
                        X = TbChqNumber.Text
                        Y = TbDrawer.Text
                        Z = TbChequeBank.Text
                    Case 3
                        TmpAdvMode = 3
                        If G_FinAccount = 0 Then
                            Y = TbGLACTEXT.Text
                            X = 0
                        Else
                            X = ComboBoxGL.SelectedValue
                            Y = ComboBoxGL.Text
                        End If
                End Select
            End If
            ' The amount and mode go unquoted, followed by the three quoted detail strings.
            Dim Tmp1 As String = Val(TBAdvance.Text) & "," &
             TmpAdvMode & ",'" &
             SqlText(X) & "','" &
             SqlText(Y) & "','" &
             SqlText(Z) & "'"
            Count1 = 8
            ' Declares two output variables and calls sptbbq with arguments in this order: SQL1,
            ' both table names, Tmp1, TmpControls, the outputs and the DateTimePicker3 date. It
            ' then selects both outputs as one row for GetDR to return.
            Dim UpdCMD As String = "declare @ctrlno numeric " &
                "Declare @cnt numeric " &
                "exec sptbbq " & _
                SQL1 & _
                M_Temp & "," & _
                M_Temp2 & "," & _
                Tmp1 & "," & _
                TmpControls & ",@ctrlno out," & _
                "@cnt out,'" & _
                FormatDate(DateTimePicker3.Value, "dd MMM yyyy") & "' " & _
                "select cnt=@cnt,ctrlno=@ctrlno "
            _drtitle = GetDR(UpdCMD, 0, 1000000)

            ' If GetDR returned no row, this line throws and the Catch reports it, so no report is
            ' shown.
            G_BnqCtrlno = _drtitle!Ctrlno

            Count1 = 9
            ' G_Cry is filled before ShowDialog, which blocks until the viewer closes.
            With G_Cry
                .CryNo = 88
                .CryPara1 = G_BnqCtrlno
                Frm_Cry_ReportViewer.ShowDialog()
            End With

            Count1 = 10
            ' With CheckBox1 ticked, the entries are kept for the next booking. Otherwise the text
            ' boxes, grid cells and checks are cleared and all tabs return to the first page; the
            ' combos, pickers and company labels keep their values.
            If CheckBox1.Checked = False Then
                TBName.Text = ""
                TBAdd1.Text = ""
                TBAdd2.Text = ""
                TBAdd3.Text = ""
                TBCity.Text = ""
                TBState.Text = ""
                TBPin.Text = ""
                TBPhone.Text = ""
                TBFax.Text = ""
                TBEmail.Text = ""
                TBRatePerHEad.Text = ""
                TBMaxPax.Text = ""
                TBMinPax.Text = ""
                TBContactPerson.Text = ""
                TBContactPhone.Text = ""
                CrCardHolder.Text = ""
                CrCardNo.Text = ""
                TbGLACTEXT.Text = ""
                TbChqNumber.Text = ""
                TbChequeBank.Text = ""
                TbDrawer.Text = ""
                TBFoodRateperHead.Text = ""
                Count1 = 11
                For _cnt = 0 To 4
                    DGV1.Rows(_cnt).Cells(0).Value = ""
                    DGV2.Rows(_cnt).Cells(0).Value = ""
                Next
                Call ClearLV(ListView1)
                Call ClearLV(ListView2)
                Call ClearLV(ListView3)
                Call ClearLV(ListView4)
                TabControl4.SelectedIndex = 0
                TabControl3.SelectedIndex = 0
                TabControl2.SelectedIndex = 0
                TabControl1.SelectedIndex = 0
            End If


        Catch ex As Exception
            ' A failure at any step ends here with only the message. Rows already placed in the
            ' work tables stay until the next run drops them.
            MsgBox(ex.Message)

        End Try
    End Sub
End Class
