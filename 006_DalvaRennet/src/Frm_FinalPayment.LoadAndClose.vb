' Loads and tears down the final-payment form of a check-out, for either one guest or a group of
' guests. When the checkvalidation setting is on, Load refuses the check-out with a message and a
' close if it finds pending channel bills, open travel chalans or unbilled service C entries, and
' for groups also pending quick check-ins or future check-in dates. It then builds a 20-row
' payment grid from the CO_ARRAY taken from the calling check-out form, moves split advances onto
' row 0, and applies an automatic round-off where enabled. Each active row is written into a
' per-host work table TFile, which LVFILL and GETARRAY then read. Cancel and FormClosed drop the
' work tables again, and Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports PowerReports.ReportClass
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_FinalPayment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancel drops the two per-host work tables before closing, and FormClosed then drops them
    ''' again together with m_TEMP.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        DROPfile(TFile)
        DROPfile(TEMP)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every way the form closes, including the Me.Close calls inside Load, so the
    ''' print-type reset and the table drops happen however the form ends.
    ''' </summary>
    Private Sub Frm_FinalPayment_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        VBBillPrintType = 0
        DROPfile(TFile)
        DROPfile(TEMP)
        DROPfile(m_TEMP)
        Me.Dispose()
    End Sub


    Private Sub Frm_FinalPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Validation runs only when checkvalidation is 1; otherwise loading goes straight to
        ' building the payment grid.
        If RSSETTING("checkvalidation") = 1 Then
            If G_Cry.CryNo = 0 Then
                Dim DR1 As DataRow
                Dim Str As String
                Using CNN As New SqlConnection(CnString)
                    Dim CMDC As SqlCommand
                    Dim READX As SqlDataReader
                    CNN.Open()
                    CMDC = New SqlCommand
                    CMDC.Connection = CNN

                    ' A channel bill is a currentkot row with pend_type 2 whose pend_code is the
                    ' guest number, and a single such row blocks the check-out.
                    CMDC.CommandText = "select * from currentkot where pend_type=2 and pend_code=" & CO_Gno
                    READX = CMDC.ExecuteReader
                    If READX.Read Then
                        MsgBox("There are Channel Bill(s) Pending for this Room...Finalise it and then try checkout")
                        ' Me.Close does not leave this handler, so Load is left explicitly after
                        ' the message.
                        Me.Close()
                        Exit Sub
                    End If
                    READX.Close()

                    Str = ""
                    ' The subquery fetches each chalan's outlet name, and GiveNull puts "Not
                    ' Known" where none matches; every unfinalised chalan adds one line to the
                    ' message.
                    CMDC.CommandText = "select *,(select name from toutlet where outlet=chalan.outlet) olname from chalan where ogno =  " & CO_Gno & " and finaldate is null"
                    READX = CMDC.ExecuteReader
                    While READX.Read
                        Str &= Trim(GiveNull(READX("olname"), "Not Known", 0)) & "- Chl.No: " & READX("chlno") & " Dated : " & Format(READX("chldate"), "dd/MM/yyyy") & vbCr
                    End While
                End Using

                If Str <> "" Then
                    MsgBox(Str & vbCr & "These TT Chalans are pending for this customer")
                    Me.Close()
                    Exit Sub
                End If

                ' A status of a single space marks an unbilled service C entry, and any row GetDR
                ' returns blocks the check-out.
                DR1 = GetDR("select * from servicecbill where status=' 'and gno=" & CO_Gno, 0, 1000000)
                If Not IsNothing(DR1) Then
                    MsgBox("There are outstanding entries in service 'C' for this guest...first make bill for these entries and try check out")
                    Me.Close()
                    Exit Sub
                End If

            Else

                ' Group mode checks every room carrying the group name and collects room numbers
                ' for each kind of failure, so a single message reports all of them.
                G_Grp_Name = co_Grpname.ToString.Trim

                Dim B1 As Boolean = False
                Dim B2 As Boolean = False
                Dim B3 As Boolean = False
                Dim B4 As Boolean = False
                Dim B5 As Boolean = False
                Dim Str1 As String = "Travel Chalan(s) outstanding for the following Room(s) " & vbCr
                Dim Str2 As String = "KOT(s) are pending for the following Room(s) : " & vbCr
                Dim Str3 As String = "There Quick-Check-In process is pending for the following Room(s) : " & vbCr
                Dim Str4 As String = "The Chqck-In Date is inconsistant for the following Room(s) : " & vbCr
                Dim Str5 As String = "There Service C bill pending for these Room(s)"


                Using CNN As New SqlConnection(CnString)
                    Dim DR1 As DataRow
                    Dim DA As SqlDataAdapter
                    Dim CMDC As SqlCommand
                    CNN.Open()
                    DA = New SqlDataAdapter("select * from room_guest where grpname='" & MkSQLStr(G_Grp_Name) & "' order by rno", CNN)
                    If DS.Tables.Contains("grprooms") Then DS.Tables("grprooms").Clear()
                    DA.Fill(DS, "grprooms")
                    CMDC = New SqlCommand
                    CMDC.Connection = CNN
                    ' The one adapter is reused with CMDC as its select command, and grpcheck is
                    ' cleared before each fill so its row count reflects only the current query.
                    For I = 0 To DS.Tables("grprooms").Rows.Count - 1
                        m_Gno = DS.Tables("grprooms").Rows(I)("gno")
                        CMDC.CommandText = "select * from chalan where ogno =  " & m_Gno & " and finaldate is null"
                        DA.SelectCommand = CMDC
                        If DS.Tables.Contains("grpcheck") Then DS.Tables("grpcheck").Clear()
                        DA.Fill(DS, "grpcheck")
                        If DS.Tables("grpcheck").Rows.Count > 0 Then
                            B1 = True
                            Str1 &= vbCr & "#" & DS.Tables("grprooms").Rows(I)("rno")
                        End If

                        CMDC.CommandText = "select * from currentkot where pend_type=2 and pend_code=" & m_Gno
                        DA.SelectCommand = CMDC
                        If DS.Tables.Contains("grpcheck") Then DS.Tables("grpcheck").Clear()
                        DA.Fill(DS, "grpcheck")
                        If DS.Tables("grpcheck").Rows.Count > 0 Then
                            B2 = True
                            Str2 &= vbCr & "#" & DS.Tables("grprooms").Rows(I)("rno")
                        End If

                        CMDC.CommandText = "SELECT * FROM ROOM_GUEST WHERE GNO=" & m_Gno
                        DA.SelectCommand = CMDC
                        If DS.Tables.Contains("grpcheck") Then DS.Tables("grpcheck").Clear()
                        DA.Fill(DS, "grpcheck")
                        ' Rows(0) requires the guest to still have a room_guest row, and under
                        ' Option Compare Text a "y" also counts as a pending quick check-in.
                        If DS.Tables("grpcheck").Rows(0)("QCHECK") = "Y" Then
                            B3 = True
                            Str3 &= vbCr & "#" & DS.Tables("grprooms").Rows(I)("rno")
                        End If

                        ' A negative number of seconds from CI_DATE to now means the check-in lies
                        ' in the future; a check-in stamped for tomorrow flags the room.
                        If DateDiff(DateInterval.Second, (DS.Tables("grpcheck").Rows(0)("CI_DATE")), Now) < 0 Then
                            B4 = True
                            Str4 &= vbCr & "#" & DS.Tables("grprooms").Rows(I)("rno")
                        End If

                        DR1 = GetDR("select * from servicecbill where status=' ' and gno=" & m_Gno, 0, 1000000)
                        If Not IsNothing(DR1) Then
                            B5 = True
                            Str5 &= vbCr & "#" & DS.Tables("grprooms").Rows(I)("rno")
                        End If


                    Next

                End Using

                ' Categories are appended in the fixed order 1 to 5, each only when at least one
                ' room failed it.
                Dim ErrString As String = ""
                Dim Cont As Boolean = False
                If B1 Then
                    Cont = True
                    ErrString &= Str1
                End If
                If B2 Then
                    Cont = True
                    ErrString &= Str2
                End If
                If B3 Then
                    Cont = True
                    ErrString &= Str3
                End If
                If B4 Then
                    Cont = True
                    ErrString &= Str4
                End If
                If B5 Then
                    Cont = True
                    ErrString &= Str5
                End If
                If Cont Then
                    MsgBox(ErrString)
                    Me.Close()
                End If
            End If
        End If

        ' Permission checks through PWCheck1 decide which buttons are enabled.
        ButtonOpen.Enabled = PWCheck1(843, 0, 0, 0)


        ' MMM stays at 100 as a sentinel until the first active row with a non-zero amount is
        ' found, and the grid focus moves to that row at the end of Load.
        Dim MMM As Integer = 100
        Dim Gno_Str As String = ""
        Dim Fg As Integer = 0
        ' The 20 rows match rows 0 to 19 of CO_ARRAY, and every cell starts as an empty string.
        GridMOP.Rows.Add(20)


        For I = 0 To GridMOP.ColumnCount - 1
            GridMOP.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        For IJ = 0 To 19
            For I = 0 To GridMOP.ColumnCount - 1
                GridMOP.Rows(IJ).Cells(I).Value = ""
            Next
        Next

        Call updateCrCards(CrcardType)
        ButtonWIN.Enabled = PWCheck1(821, 0, 0, 0)
        ButtonDMP.Enabled = PWCheck1(821, 0, 0, 0)


        Using CNN As New SqlConnection(CnString)

            CNN.Open()
            If DS.Tables.Contains("rno") Then DS.Tables("rno").Clear()
            ' The rno table lists every room_guest row except the guest or guests being checked
            ' out; ComboBoxRno shows rnoa and returns gno.
            If G_Cry.CryNo = 0 Then
                Gno_Str = "select * from " & Room_guest & " where  gno <> " & G_CO_GNo & " order by rno"
                Dim DR As DataRow = GetDR("select * from guest where gno=" & G_CO_GNo, 0, 1000000)
                mSTOPEXTRA = DR("stopextra")
            Else

                ' m_GNOS gathers the checked guests' numbers from each ListView item's second
                ' sub-item and m_RNOs gathers their room texts, while Fg makes the stop-extra flag
                ' come from the first checked guest only.
                m_GNOS = ""
                With Frm_GrpCheckOut.ListView1
                    For I = 0 To .Items.Count - 1
                        If .Items(I).Checked Then
                            Dim ItemGno As Integer = CInt(.Items(I).SubItems(1).Text)
                            m_GNOS &= ItemGno.ToString() & ","
                            m_RNOs &= .Items(I).Text & ","
                            If Fg = 0 Then
                                Dim DR As DataRow = GetDR("select stopextra from guest where gno=" & ItemGno.ToString(), 0, 1000000)
                                mSTOPEXTRA = DR("stopextra")
                                Fg = 1
                            End If
                        End If
                    Next
                End With

                ' Strips the trailing comma, so "101,102," becomes "101,102" for the NOT IN list.
                If m_GNOS <> "" Then m_GNOS = m_GNOS.Substring(0, m_GNOS.Length - 1)
                If m_RNOs <> "" Then m_RNOs = m_RNOs.Substring(0, m_RNOs.Length - 1)
                Gno_Str = "select * from " & Room_guest & " where  gno not in (" & m_GNOS & ") order by rno"
            End If

            Dim DA As New SqlDataAdapter(Gno_Str, CNN)

            DA.Fill(DS, "rno")
            ComboBoxRno.DataSource = DS.Tables("rno")
            ComboBoxRno.DisplayMember = "rnoa"
            ComboBoxRno.ValueMember = "gno"
            If ComboBoxRno.Items.Count > 0 Then
                ComboBoxRno.SelectedIndex = 0
            End If
        End Using


        If G_Cry.CryNo = 0 Then
            LabelRno.Text = Frm_Checkout.Label4.Text
        Else : LabelRno.Text = Frm_GrpCheckOut.LabelGrpName.Text
        End If
        Panel2.Location = New Point(3, 3)
        Panel2.Size = New System.Drawing.Size(361, 261)
        Panel3.Location = New Point(3, 3)
        Panel3.Size = New System.Drawing.Size(361, 261)

        ' Both panels share one position and size, and G_FinAccount picks which one is visible.
        Panel2.Visible = G_FinAccount = 1
        Panel3.Visible = G_FinAccount = 0

        ' Suffixing HostID gives each host its own work-table names, so check-outs running on
        ' other hosts use separate tables.
        TFile = "XXxtf" & HostID
        TEMP = "XXxFBPM" & HostID

        Call TempTables(TFile)
        Call TempTables(TEMP)

        LabelCRCardHold.Visible = False
        Dim CrCrd As Boolean = False
        Using CNN As New SqlConnection(CnString)
            Dim CMDC As SqlCommand
            Dim READX As SqlDataReader
            Dim DA As SqlDataAdapter
            CNN.Open()
            CMDC = New SqlCommand
            CMDC.Connection = CNN
            If G_Cry.CryNo = 0 Then
                ' Only the single-guest path looks up holds, summing open (blank status) holdtype
                ' 1 holds, so CrCrd stays False in group mode.
                CMDC.CommandText = "select amount=sum(amount) from crcardhold where gno=" & G_CO_GNo & " and status=' ' and holdtype=1"
                READX = CMDC.ExecuteReader
                If READX.Read Then
                    If GiveNull(READX("Amount"), 0, 0) <> 0 Then
                        CrCrd = True
                        LabelCRCardHold.Visible = True
                        LabelCRCardHold.Text = "Credit Card Hold. :" & Format(READX("Amount"), "#0.00")
                        MsgBox("A sum of " & G_ShortCurrency & "." & Format(READX("Amount"), "#0.00") & " is on Credit Card Hold")
                    End If
                End If
                READX.Close()
            End If

            ' SELECT INTO fails when the target already exists, so the table is dropped first and
            ' then recreated from DUMMYCO's columns and rows.
            DROPfile(TFile)
            CMDC.CommandText = "SELECT * INTO " & TFile & " FROM DUMMYCO"
            CMDC.ExecuteNonQuery()
            If G_Cry.CryNo = 0 Then
                CO_ARRAY = Frm_Checkout.CO_ARRAY
            Else
                CO_ARRAY = Frm_GrpCheckOut.CO_ARRAY
            End If
            ' The receipts on the split side are settled on the Split row (row 0), off the Main row the check-out filled.
            Dim SplitAdv As Decimal = 0
            ' The split advances are summed over the one guest or over every checked guest, with
            ' one scalar query per guest number.
            CMDC.CommandText = "select isnull(sum(amount),0) from advance where gno=@gno and company=1 and split='Y'"
            For Each Gno As String In IIf(G_Cry.CryNo = 0, G_CO_GNo.ToString, m_GNOS).Split(",")
                CMDC.Parameters.Clear()
                CMDC.Parameters.AddWithValue("@gno", CInt(Gno))
                SplitAdv += CMDC.ExecuteScalar
            Next
            If SplitAdv <> 0 Then
                ' With 500 of split advances and a Main amount of 2000, row 1 becomes 2500 and row
                ' 0 becomes -500, so the total stays 2000; the Split row takes its name from row
                ' 1.
                CO_ARRAY(0, 0) = 1 : CO_ARRAY(0, 1) = CO_ARRAY(1, 1) : CO_ARRAY(0, 6) = -SplitAdv : CO_ARRAY(0, 8) = "Y"
                CO_ARRAY(1, 6) += SplitAdv
            End If

            Dim IJ As Integer

            For IJ = 0 To 19
                ' Column 8 set to "Y" marks an active row, and only active rows are shown, written
                ' to TFile and totalled.
                If CO_ARRAY(IJ, 8) = "Y" Then
                    ' With an open card hold, the payment mode is set to 1 and the bank, number
                    ' and holder from the first open hold go both into the on-screen fields and
                    ' into columns 3 to 5.
                    If CrCrd Then
                        CO_ARRAY(IJ, 2) = 1
                        If G_Cry.CryNo = 0 Then
                            CMDC.CommandText = "select top 1 * from crcardhold where gno=" & G_CO_GNo & " and holdtype=1 and status=' '"
                        Else
                            CMDC.CommandText = "select top 1 * from crcardhold where gno in (" & m_GNOS & ") and holdtype=1 and status=' '"
                        End If


                        READX = CMDC.ExecuteReader
                        READX.Read()
                        CrcardType.Text = READX("crbank")
                        CrCardNum.Text = READX("crnum")
                        CrCardHolder.Text = READX("crname")
                        CO_ARRAY(IJ, 3) = READX("crname")
                        CO_ARRAY(IJ, 4) = READX("crnum")
                        CO_ARRAY(IJ, 5) = READX("crbank")
                        READX.Close()
                    End If


                    GridMOP(0, IJ).Value = IIf(IJ = 0, "Split", "Main")
                    GridMOP(1, IJ).Value = CO_ARRAY(IJ, 1)
                    ' The net is column 6 plus column 11 less column 10, the same expression
                    ' m1_Tot uses below once any round-off has been stored in column 10.
                    GridMOP(2, IJ).Value = Format((CO_ARRAY(IJ, 6) + CO_ARRAY(IJ, 11)) - CO_ARRAY(IJ, 10), "#0.00")
                    If Val(GridMOP(2, IJ).Value) <> 0 Then If MMM = 100 Then MMM = IJ
                    GridMOP(3, IJ).Value = MOPF(CO_ARRAY(IJ, 2), IIf(IJ = 0, "Y", "N"))
                    GridMOP(4, IJ).Value = mopdetails(CO_ARRAY(IJ, 2))

                    If G_AutoSplDisc And mSTOPEXTRA = False Then

                        ' The net is rounded down and the fraction is booked as a discount:
                        ' 1234.56 gives 123456 - 123400 = 56, so column 10 becomes 0.56 and the
                        ' grid shows 1234.00. Because Int floors, -500.25 gives 0.75 and -501.00.
                        ' The step is skipped when column 10 already holds an amount or stop-extra
                        ' is set.
                        Dim decamount As Decimal = Val(GridMOP(2, IJ).Value) * 100
                        Dim roundamount As Decimal = Int(Val(GridMOP(2, IJ).Value)) * 100
                        Dim diffamount As Decimal = decamount - roundamount


                        If diffamount > 0 And (Val(CO_ARRAY(IJ, 10)) = 0) Then

                            CO_ARRAY(IJ, 10) = diffamount / 100
                            CO_ARRAY(IJ, 13) = "Auto Round Off Discount"
                            CO_ARRAY(IJ, 14) = "SYS"
                            CO_ARRAY(IJ, 15) = CO_ARRAY(IJ, 10)
                            GridMOP(2, IJ).Value = Format(Int(Val(GridMOP(2, IJ).Value)), "#0.00")
                        End If

                    End If

                    ' The company goes into the SQL text through Str and the name goes in as a
                    ' parameter; SUPP is "Y" only for the Split row.
                    CMDC.CommandText = "insert into " + TFile + " (company,name,SUPP) values (" + Str(CO_ARRAY(IJ, 0)) + " , @name ,'" + IIf(IJ = 0, "Y", "N") + "')"
                    CMDC.Parameters.Clear()
                    CMDC.Parameters.AddWithValue("@name", Convert.ToString(CO_ARRAY(IJ, 1)))
                    CMDC.ExecuteNonQuery()
                    ' m1_Tot is added to here and is not reset in this method.
                    m1_Tot = m1_Tot + CO_ARRAY(IJ, 6) + CO_ARRAY(IJ, 11) - CO_ARRAY(IJ, 10)
                End If
            Next

            ' The check-out date is read from Frm_Checkout in both single and group mode.
            m_CO_Date = Frm_Checkout.DateTimePicker1.Value

            Cur_ROW = 0
            m_CO = 1

            Call LVFILL()

            DA = New SqlDataAdapter
            CMDC.CommandText = "select * from " & TFile
            ' Clears the @name parameter left by the last insert before the adapter runs the plain
            ' select.
            CMDC.Parameters.Clear()
            DA.SelectCommand = CMDC

            ' TFile's rows are loaded into the tfile table after LVFILL, and GETARRAY runs here
            ' and again at the end of Load.
            DA.Fill(DS, "tfile")
            Call GETARRAY()

            If G_Cry.CryNo = 0 Then
                CMDC.CommandText = "select * from gm_master where gno=" & G_CO_GNo
                READX = CMDC.ExecuteReader
                ' The memo dialog opens modally only when gm_master has a row for the guest, and
                ' GSTSBILL_GNO is set before it opens.
                If READX.Read Then
                    GSTSBILL_GNO = G_CO_GNo
                    Frm_GuestMemo.ShowDialog()
                End If
            Else


                Dim listitems As ListView.ListViewItemCollection = Frm_GrpCheckOut.ListView1.Items

                Gno_Str = ""
                Dim mgno As Integer
                Dim mline As Boolean

                For i As Integer = 0 To listitems.Count - 1

                    If listitems(i).Checked Then


                        mgno = listitems(i).SubItems(1).Text

                        ' For each checked guest with a gm_master record, a select is appended for
                        ' the memo details of that guest's highest ctrlno, labelled with the room
                        ' number and followed by " union ".
                        Dim drm As DataRow = GetDR("if exists (select * from gm_master where gno=" & mgno & ") select cnt=1 else select cnt=0", 0, 1000000)

                        If drm("cnt") = 1 Then
                            mline = True
                            Gno_Str &= " select '" & MkSQLStr(listitems(i).Text.Trim) & "' as [Room No.],[Details]=details from guest_memo where ctrlno_ref = (select top 1 ctrlno from gm_master where gno =" & mgno & " order by ctrlno desc ) union "
                        End If


                    End If

                Next


                If mline = True Then
                    ' Cutting the last 6 characters removes the trailing "union ", so the final
                    ' select ends in ") ".
                    Gno_Str = Gno_Str.Substring(0, Gno_Str.Length - 6)
                    ExecuteSQLDs(DS, Gno_Str, "1", 10000000, 0, "org")
                    DataGridView1.DataSource = DS.Tables("1")
                    DataGridView1.Columns(1).Width = 400
                    ' GroupBox2 is stretched over the whole form to show the memo grid.
                    GroupBox2.Location = New System.Drawing.Point(0, 0)
                    GroupBox2.Size = Me.Size
                    GroupBox2.Visible = True

                End If

            End If

            GridMOP.Select()


        End Using


        Initialized = True
        ' If no active row had a non-zero amount, MMM is still 100, which exceeds the grid's row
        ' count, so the current cell is left unchanged.
        If GridMOP.Rows.Count > MMM Then GridMOP.CurrentCell = GridMOP(0, MMM)
        GETARRAY()
        ' The special-discount box is enabled only when G_DisableSplDiscount is 0.
        TBSplDiscount.Enabled = G_DisableSplDiscount = 0
    End Sub

End Class
