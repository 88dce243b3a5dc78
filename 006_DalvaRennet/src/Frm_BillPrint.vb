' Selects bill history rows for one company, a date range, a split flag and a mode filter, then
' either prints each bill or exports each one to a temporary PDF and merges them into one dated
' file in a chosen folder. ButtonPrint_Click builds the query, walks the rows, fills SourceFiles
' and the first half of FinalFile, then DoPDFProcess appends the last date and merges, after which
' the temporary files are deleted. All queries load into the shared DataSet DS under different
' table names ("co", "gl", "BH", "1"). Control values are saved to My.Settings as they change and
' restored in Load.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO.Compression
Public Class Frm_BillPrint
    Dim mFile As String
    Dim m_FY As Integer
    Dim DRV As DataRowView
    Dim DS As New DataSet
    Dim SQL As String
    Dim Result As String
    Dim DestinationFile As String
    ''' <summary>
    ''' Temporary PDF paths handed to MergePDFs; resized with ReDim to the row count before each
    ''' run.
    ''' </summary>
    Dim SourceFiles(1) As String
    ''' <summary>
    ''' Makes the FinalFile prefix get built only once, from the first row processed.
    ''' </summary>
    Dim FirstEntry As Boolean
    ''' <summary>
    ''' Built in two steps: "folder\Bills-&lt;first date&gt;-TO-" during the loop, then DoPDFProcess
    ''' appends the last date and ".pdf".
    ''' </summary>
    Dim FinalFile As String
    Dim FileInt As String
    ''' <summary>
    ''' Overwritten for each row, so after a loop it holds the last row's date; with "order by
    ''' txndt" that is the latest date.
    ''' </summary>
    Dim m_Txndt As Date
    ''' <summary>
    ''' J indexes SourceFiles. Z is only ever assigned 0 at form level, so the "Z = 0" checks pass.
    ''' </summary>
    Dim Z, Y, J As Integer
    ''' <summary>
    ''' Set by Button1_Click and polled at the top of each row in the print loop; the click only
    ''' gets handled because the loop calls Application.DoEvents.
    ''' </summary>
    Dim bCancelled As Boolean
    ''' <summary>
    ''' False until Load has restored the saved values, so UpdateGLCombo ignores events fired while
    ''' the form is being filled.
    ''' </summary>
    Dim Started As Boolean
    Dim S1 As Integer

    ''' <summary>
    ''' Builds the same filter as ButtonPrint_Click and shows only the row count, loading the rows
    ''' into table "1".
    ''' </summary>
    Public Sub GETNOOFRECORDS()
        Dim SQLText As String

        ' Index 0 means no mode filter. Any other index maps to mop = index - 1, so index 3 gives
        ' "mop = 2". Index 4 (mop = 3) may also add a glactno filter.
        If ComboBox1.SelectedIndex = 0 Then
            SQLText = " 1=1 "
        Else
            SQLText = " mop = " & (ComboBox1.SelectedIndex - 1)
            If ComboBox1.SelectedIndex = 4 Then
                If CheckBoxGL1.Checked Then
                    SQLText = SQLText & " and glactno=" & ComboBoxGL.SelectedValue
                End If
            End If
        End If

        ' Dates are compared as whole-day counts since 1 Jan 1990, so the time part of txndt is
        ' ignored and both ends of the range are inclusive. Ordering by txndt first is what puts
        ' the earliest date on the first row.
        SQL = "select * from billhist1 where company = " & ComboBoxCO.SelectedValue & " and  split " & IIf(CheckBoxSplit.Checked, "= 'Y'", "='N'") & " and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and " & SQLText & " order by txndt,brno,company"

        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        Label7.Text = "No.of Records : " & DS.Tables("1").Rows.Count

    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_BillPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Me.WindowState = FormWindowState.Maximized


    End Sub


    Private Sub Frm_BillPrint_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dispose()

    End Sub

    Private Sub Frm_BillPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VBBillPrintType = 0
        ComboBox1.SelectedIndex = 0

        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim da As New SqlDataAdapter("select * from company order by company", cn)
            da.Fill(DS, "co")
            With ComboBoxCO
                .DataSource = DS.Tables("co")
                .DisplayMember = "name"
                .ValueMember = "company"
            End With
        End Using

        ' The caption is chosen from the stored consolidation setting, while the checkbox state is
        ' restored from My.Settings further down.
        If RSSETTING!g_billconsolidation = "Y" Then
            CheckBoxConsolidation.Text = "Stop Consolidation"

        Else
            CheckBoxConsolidation.Text = "Consolidation Required"

        End If
        ' Setting ComboBoxCO's index fires its SelectedIndexChanged handler, which calls
        ' UpdateGLCombo; it returns early here because Started is still False.
        SetIndex(ComboBoxPDF, My.Settings.ContPrintPDF)
        SetIndex(ComboBoxCO, My.Settings.ContPrintCo)
        ActiveDPNet1.DP1.Value = My.Settings.ContPrintdt1
        ActiveDPNet1.DP2.Value = My.Settings.ContPrintdt2
        CheckBoxSplit.Checked = My.Settings.ContPrintSplit
        CheckBoxConsolidation.Checked = My.Settings.ContPrintCons
        TBPDF.Text = My.Settings.ContPrintFolder
        GroupBox3.Visible = G_BillFormat = 0
        LTFormat.Checked = RSSETTING!g_gstbillformat = 0
        GSTFormat.Checked = RSSETTING!g_gstbillformat <> 0
        ' Started is set only after all saved values are restored, then one explicit UpdateGLCombo
        ' loads the GL list for the restored company and start date.
        Started = True
        UpdateGLCombo()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Dim DR As DataRow
        Dim Y As Integer
        Dim bPDFCreated As Boolean
        Dim FV As String
        Dim GLC As Object

        ' PDF mode (index 1) needs a destination folder, because FinalFile is built from
        ' TBPDF.Text.
        If ComboBoxPDF.SelectedIndex = 1 Then
            If TBPDF.Text = "" Then
                MsgBox("Please Enter Destination File Name/Path")
                Exit Sub

            End If
        End If
        ' Holds the checkbox state for the length of the job and is cleared to Nothing at the end
        ' or on cancel.
        ConsolidationSetting = CheckBoxConsolidation.CheckState
        If ComboBox1.SelectedIndex = 0 Then
            FV = " 1=1 "
        Else
            FV = " mop = " & (ComboBox1.SelectedIndex - 1)
            If ComboBox1.SelectedIndex = 4 Then
                If CheckBoxGL1.Checked Then
                    FV = FV & " and glactno=" & ComboBoxGL.SelectedValue
                End If
            End If
        End If


        ' Only Yes proceeds; No and Cancel both leave without changes.
        If MsgBox("Can this Printing Job Be Started?", MsgBoxStyle.YesNoCancel, "Printing Bills") <> MsgBoxResult.Yes Then Exit Sub

        Cursor = Cursors.WaitCursor
        Dim saveautologout, saveidle As Integer

        ' Auto-logout and idle times are raised to 600 for the job and restored afterward,
        ' including on the cancel path.
        saveautologout = G_AutoLogoutTime
        saveidle = G_IdleTime
        G_AutoLogoutTime = 600
        G_IdleTime = 600
        SQL = "select * from billhist1 where company = " & ComboBoxCO.SelectedValue & " and  split " & IIf(CheckBoxSplit.Checked, "= 'Y'", "='N'") & " and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and " & FV & " order by txndt,brno,company"
        G_KOTContSQL = SQL

        ' Format 0 renders each bill through the Cry_ functions; any other format goes through
        ' CreateBill.
        If G_BillFormat = 0 Then
            Z = 0
            J = -1
            FirstEntry = True
            ExecuteSQLDs(DS, SQL, "BH", 10000000, 0, "org")
            Label7.Text = "no. of Records : " & DS.Tables("bh").Rows.Count
            Application.DoEvents()
            ' With zero rows this becomes ReDim (-1), an empty array, and the loop body never
            ' runs.
            ReDim SourceFiles(DS.Tables("BH").Rows.Count - 1)
            PB1.Maximum = DS.Tables("BH").Rows.Count
            ButtonPrint.Enabled = False
            Y = DS.Tables("BH").Rows.Count
            bCancelled = False
            Button1.Enabled = True
            bPDFCreated = False
            For CurBillNo As Integer = 0 To DS.Tables("BH").Rows.Count - 1
                ' Checked at the start of each row. It restores the globals and jumps past the
                ' merge, the cleanup and the completion message.
                If bCancelled Then
                    G_IdleTime = saveidle
                    G_AutoLogoutTime = saveautologout
                    ButtonPrint.Enabled = True
                    ConsolidationSetting = Nothing
                    Cursor = Cursors.Default
                    GoTo FinishPrinting
                End If

                DR = DS.Tables("BH").Rows(CurBillNo)
                J += 1
                ' PDF mode exports each bill to "Temp<cno>.pdf" under the startup path and records
                ' the path in SourceFiles(J). J starts at -1, so the first row fills index 0.
                If ComboBoxPDF.SelectedIndex = 1 Then
                    m_Txndt = DR!txndt
                    SourceFiles(J) = Application.StartupPath & "\Temp" & DR!cno & ".pdf"
                    ' LTFormat uses Cry_BrnoF. Otherwise P_EInvoice chooses between Cry_BrnoGST1
                    ' and Cry_BrnoGST2. Each report object is closed and disposed right after its
                    ' export.
                    If LTFormat.Checked Then
                        GLC = Cry_BrnoF(DR!cno, 0)

                        GLC.ExportToDisk(ExportFormatType.PortableDocFormat, SourceFiles(J))
                        GLC.close()
                        GLC.Dispose()
                        GLC = Nothing
                    Else
                        If P_EInvoice Then
                            GLC = Cry_BrnoGST1(DR!CNo, 0)

                            GLC.ExportToDisk(ExportFormatType.PortableDocFormat, SourceFiles(J))
                            GLC.close()
                            GLC.Dispose()
                            GLC = Nothing
                        Else
                            GLC = Cry_BrnoGST2(DR!cno, 0)

                            GLC.ExportToDisk(ExportFormatType.PortableDocFormat, SourceFiles(J))
                            GLC.close()
                            GLC.Dispose()
                            GLC = Nothing
                        End If
                    End If
                    ' Forces a full collection after each export, before the next bill's report
                    ' object is created.
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                    If FirstEntry Then
                        FirstEntry = False
                        If Z = 0 Then
                            FinalFile = TBPDF.Text & "\Bills-" & Format(m_Txndt, "dd-MMM-yyyy") & "-TO-"

                        End If
                    End If
                    Label3.Text = Format(DR!txndt, "dd MMM yyyy") & " - " & (CurBillNo + 1) & "/" & Y & " Bill(s) Added"
                    Application.DoEvents()
                Else
                    ' Print mode passes 1 instead of 0 as the second argument. Here every non-LT
                    ' bill goes through Cry_BrnoGST1, whatever P_EInvoice is.
                    If LTFormat.Checked Then
                        Cry_BrnoF(DR!CNo, 1)
                    Else

                        Cry_BrnoGST1(DR!CNo, 1)

                    End If
                    Label3.Text = Format(DR!txndt, "dd MMM yyyy") & " - " & (CurBillNo + 1) & "/" & Y & " Bill(s) Printed"
                    Application.DoEvents()
                End If

                ' PB1.Maximum is the row count, so the bar reaches its maximum on the last row.
                PB1.Value = CurBillNo + 1
                Application.DoEvents()
                ' Set for every row in both modes; the merge below still also requires PDF mode.
                bPDFCreated = True
            Next
            If bPDFCreated And ComboBoxPDF.SelectedIndex = 1 Then
                DoPDFProcess()

                ' The inner pass deletes every row's temporary file. The outer loop repeats that
                ' pass once per row, so later passes find nothing left to delete.
                For Z1 As Integer = 0 To DS.Tables("BH").Rows.Count - 1
                    For Y1 = 0 To DS.Tables("bh").Rows.Count - 1

                        DR = DS.Tables("bh").Rows(Y1)
                        mFile = Application.StartupPath & "\Temp" & DR!cno & ".pdf"
                        If System.IO.File.Exists(mFile) Then
                            System.IO.File.Delete(mFile)
                        End If

                    Next
                    mFile = Application.StartupPath & "\Temp" & DR!cno & ".pdf"

                Next
            End If


            G_IdleTime = saveidle
            G_AutoLogoutTime = saveautologout
            ButtonPrint.Enabled = True
        Else

            ExecuteSQLDs(DS, SQL, "BH", 10000000, 0, "org")

            ' S1 is the last index, not the count. Zero rows gives -1, which is why the progress
            ' maximum is clamped with Math.Max.
            S1 = DS.Tables("BH").Rows.Count - 1
            ReDim SourceFiles(S1)

            Label7.Text = S1
            PB1.Maximum = Math.Max(S1, 0)
            Application.DoEvents()

            J = 0


            bPDFCreated = False
            FirstEntry = True
            For CurBillNo As Integer = 0 To DS.Tables("BH").Rows.Count - 1

                ' Shows J before it is incremented. With 5 rows, S1 = 4 and the value goes 0 to 4,
                ' staying within Maximum. J only advances in PDF mode, so in print mode the bar
                ' stays at 0.
                PB1.Value = J
                Application.DoEvents()

                DR = DS.Tables("BH").Rows(CurBillNo)
                m_Txndt = DR("txndt")
                If ComboBoxPDF.SelectedIndex = 1 Then
                    Label7.Text = J & "/" & S1
                    If FirstEntry Then
                        FirstEntry = False
                        If Z = 0 Then
                            FinalFile = TBPDF.Text & "\Bills-" & Format(m_Txndt, "dd-MMM-yyyy") & "-TO-"

                        End If
                    End If
                    SourceFiles(J) = Application.StartupPath & "\Temp" & DR!cno & ".pdf"
                    ' CreateBill reads the bill number from G_GCNo, so it is set before each call.
                    G_GCNo = DR!CNO
                    CreateBill(2, SourceFiles(J), "", 0)
                    bPDFCreated = True
                    J += 1
                End If
            Next

            ' The stored flag is the inverse of the checkbox: checked gives "N", unchecked gives
            ' "Y".
            G_BillConsolidation = IIf(CheckBoxConsolidation.Checked, "N", "Y")
            ' Called once after the loop in both modes, even when no rows were found.
            CreateBill(0, "", "", 1)


            If bPDFCreated And ComboBoxPDF.SelectedIndex = 1 Then
                DoPDFProcess()

                ' Same cleanup as the format-0 path, repeated S1 + 1 times.
                For Z1 As Integer = 0 To S1
                    For Y1 = 0 To DS.Tables("bh").Rows.Count - 1

                        DR = DS.Tables("bh").Rows(Y1)
                        mFile = Application.StartupPath & "\Temp" & DR!cno & ".pdf"
                        If System.IO.File.Exists(mFile) Then
                            System.IO.File.Delete(mFile)
                        End If

                    Next
                    mFile = Application.StartupPath & "\Temp" & DR!cno & ".pdf"

                Next
            End If
            G_IdleTime = saveidle
            G_AutoLogoutTime = saveautologout
        End If
        ConsolidationSetting = Nothing
        Cursor = Cursors.Default
        MsgBox("Process Completed")

FinishPrinting:
    End Sub

    ''' <summary>
    ''' Depends on FinalFile already holding the "-TO-" prefix and on m_Txndt holding the end date,
    ''' giving "Bills-&lt;first date&gt;-TO-&lt;last date&gt;.pdf". Calling it twice without
    ''' rebuilding the prefix appends a second date.
    ''' </summary>
    Public Sub DoPDFProcess()

        FinalFile = FinalFile & Format(m_Txndt, "dd-MMM-yyyy") & ".pdf"

        ' Any existing file with the same name is removed before merging.
        If System.IO.File.Exists(FinalFile) Then
            System.IO.File.Delete(FinalFile)
        End If


        Result = MergePDFs(SourceFiles, FinalFile)
    End Sub

    Private Sub CheckBoxPDF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ButtonSFD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSFD.Click
        With FBD1
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                TBPDF.Text = FBD1.SelectedPath
            End If
        End With

    End Sub

    ''' <summary>
    ''' Only raises the flag; the print loop stops at its next row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        bCancelled = True
        MsgBox("Process Cancelled by user")
        Cursor = Cursors.Default
        Button1.Enabled = False

    End Sub
    ''' <summary>
    ''' The financial year comes from the selected company and the start date, and the GL list is
    ''' reloaded into table "gl" for that year. Called on company change and when the GL checkbox is
    ''' toggled.
    ''' </summary>
    Public Sub UpdateGLCombo()
        If Not Started Then Exit Sub
        m_FY = GetFY(ComboBoxCO.SelectedValue, ActiveDPNet1.DP1.Value, "")


        SQL = "select * from glprimld where fy=" & m_FY & " order by cgp_desc"
        ExecuteSQLDs(DS, SQL, "gl", 10000000, 0, "org")

        With ComboBoxGL
            .DataSource = DS.Tables("gl")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With

    End Sub

    ''' <summary>
    ''' The date range is saved on leave, on change and on key-down, so the last values are restored
    ''' on the next Load.
    ''' </summary>
    Private Sub ActiveDPNet1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.Leave
        My.Settings.ContPrintdt1 = ActiveDPNet1.DP1.Value
        My.Settings.ContPrintdt2 = ActiveDPNet1.DP2.Value
        My.Settings.Save()

    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        My.Settings.ContPrintdt1 = ActiveDPNet1.DP1.Value
        My.Settings.ContPrintdt2 = ActiveDPNet1.DP2.Value
        My.Settings.Save()

    End Sub


    Private Sub ComboBoxCO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCO.SelectedIndexChanged
        My.Settings.ContPrintCo = ComboBoxCO.SelectedIndex
        My.Settings.Save()
        UpdateGLCombo()
    End Sub

    Private Sub ComboBoxPDF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPDF.SelectedIndexChanged
        My.Settings.ContPrintPDF = ComboBoxPDF.SelectedIndex
        My.Settings.Save()
        ' Shown only in PDF mode with bill format 1.
        Label5.Visible = ComboBoxPDF.SelectedIndex = 1 And G_BillFormat = 1
    End Sub

    Private Sub CheckBoxSplit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSplit.CheckedChanged
        My.Settings.ContPrintSplit = CheckBoxSplit.Checked
        My.Settings.Save()
    End Sub


    Private Sub TBPDF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPDF.TextChanged
        My.Settings.ContPrintFolder = TBPDF.Text
        My.Settings.Save()
    End Sub

    Private Sub CheckBoxGL1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxGL1.CheckedChanged
        UpdateGLCombo()
        ComboBoxGL.Visible = CheckBoxGL1.Checked
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The GL group is visible only for index 4, the same index that enables the glactno
        ' filter.
        GroupBoxGL.Visible = ComboBox1.SelectedIndex = 4
    End Sub

    Private Sub ActiveDPNet1_On_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ActiveDPNet1.On_KeyDown
        My.Settings.ContPrintdt1 = ActiveDPNet1.DP1.Value
        My.Settings.ContPrintdt2 = ActiveDPNet1.DP2.Value
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Merges temporary PDFs that already exist for the current filter without regenerating them,
    ''' then deletes them. The file name uses the picker's two dates rather than the rows' dates.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim DR As DataRow
        Dim SQLText As String
        If ComboBox1.SelectedIndex = 0 Then
            SQLText = " 1=1 "
        Else
            SQLText = " mop = " & (ComboBox1.SelectedIndex - 1)
            If ComboBox1.SelectedIndex = 4 Then
                If CheckBoxGL1.Checked Then
                    SQLText = SQLText & " and glactno=" & ComboBoxGL.SelectedValue
                End If
            End If
        End If

        SQL = "select * from billhist1 where company = " & ComboBoxCO.SelectedValue & " and  split " & IIf(CheckBoxSplit.Checked, "= 'Y'", "='N'") & " and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and " & SQLText & " order by txndt,brno,company"

        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        Dim fcount = DS.Tables("1").Rows.Count - 1
        ReDim SourceFiles(fcount)
        For i As Integer = 0 To DS.Tables("1").Rows.Count - 1

            DR = DS.Tables("1").Rows(i)
            SourceFiles(i) = Application.StartupPath & "\Temp" & DR!cno & ".pdf"
        Next

        m_Txndt = ActiveDPNet1.DP1.Value
        FinalFile = TBPDF.Text & "\Bills-" & Format(m_Txndt, "dd-MMM-yyyy") & "-TO-"
        m_Txndt = ActiveDPNet1.DP2.Value

        DoPDFProcess()
        ' This loop variable Z shadows the form-level Z.
        For Z As Integer = 0 To DS.Tables("1").Rows.Count - 1

            DR = DS.Tables("1").Rows(Z)
            mFile = Application.StartupPath & "\Temp" & DR!cno & ".pdf"
            If System.IO.File.Exists(mFile) Then
                System.IO.File.Delete(mFile)
            End If

        Next


    End Sub
End Class
