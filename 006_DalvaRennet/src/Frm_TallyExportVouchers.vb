' Exports the journal lines of one company and financial year, within a date range, as Tally
' Journal vouchers in an XML import file, using the envelope helpers of Frm_TallyExportMasters.
' Choosing a company refills the year list; choosing a year sets m_FY and resets the date range to
' that year's start and end. The export reads lines ordered by date, grno and txnno, opens a new
' voucher each time grno or date changes, and adds one ledger entry per line.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_TallyExportVouchers
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_TallyExportVouchers_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_TallyExportVouchers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        ' Cleared during the refill so the FY combo's events stop in ChangeFY, which then runs
        ' once afterwards.
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        ' Changing the year moves the date range back to the whole year, discarding any range
        ' picked before.
        ActiveDPNet1.DP1.Value = BOFYFY(m_FY)
        ActiveDPNet1.DP2.Value = EofyFY(m_FY)
        Started = True
        Generate()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        Generate()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Sub Generate()
    End Sub

    Private Sub ButtonBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrowse.Click
        Using FBD As New FolderBrowserDialog
            FBD.SelectedPath = TBFolder.Text
            If FBD.ShowDialog = DialogResult.OK Then TBFolder.Text = FBD.SelectedPath
        End Using
    End Sub

    ''' <summary>
    ''' Writes Vouchers.xml: every journal (grno) of the period as a Journal voucher, each line a
    ''' ledger entry, debits negative and deemed positive as Tally takes them.
    ''' </summary>
    Private Sub ButtonExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExport.Click
        If ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        If TBFolder.Text.Trim = "" OrElse Not IO.Directory.Exists(TBFolder.Text.Trim) Then MsgBox("Select the folder") : Exit Sub
        ' The datediff tests compare whole days, so a line is kept when its date is on or after
        ' DP1 and on or before DP2, whatever its time. Zero amounts are skipped, and the ordering
        ' keeps each voucher's lines together.
        Dim T As DataTable = Frm_Ledger.GetTable("select v.grno,v.txndt,v.partic,v.amttyp,v.amt,g.cgp_desc from vouchers v join glprimld g on g.company=v.company and g.fy=v.fy and g.cgp_actno=v.actnum" & _
            " where v.company=@company and v.fy=@fy and isnull(v.amt,0) <> 0 and datediff(d,v.txndt,@d1) <= 0 and datediff(d,v.txndt,@d2) >= 0 order by v.txndt,v.grno,v.txnno", _
            New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@d1", ActiveDPNet1.DP1.Value.Date), New SqlParameter("@d2", ActiveDPNet1.DP2.Value.Date))
        Dim FileName As String = IO.Path.Combine(TBFolder.Text.Trim, "Vouchers.xml")
        Dim Count As Integer = 0
        Try
            Dim W As Xml.XmlWriter = Frm_TallyExportMasters.StartEnvelope(FileName, "Vouchers", ComboBoxCompany.Text.Trim)
            ' -1 means no voucher is open yet, so the first row always starts one and nothing is
            ' closed before it.
            Dim Grno As Integer = -1
            Dim TxnDt As Date
            For Each R As DataRow In T.Rows
                ' A voucher is keyed by grno and date together. Rows (5, day A), (5, day A), (6,
                ' day A) give two vouchers, the first with two entries, and grno 5 on two
                ' different days gives two vouchers both numbered 5.
                If R("grno") <> Grno Or R("txndt") <> TxnDt Then
                    If Grno <> -1 Then W.WriteEndElement()
                    Grno = R("grno") : TxnDt = R("txndt") : Count += 1
                    W.WriteStartElement("VOUCHER")
                    W.WriteAttributeString("VCHTYPE", "Journal")
                    W.WriteAttributeString("ACTION", "Create")
                    W.WriteElementString("DATE", Format(TxnDt, "yyyyMMdd"))
                    W.WriteElementString("VOUCHERTYPENAME", "Journal")
                    W.WriteElementString("VOUCHERNUMBER", Grno.ToString)
                    W.WriteElementString("NARRATION", GiveNull(R("partic"), "", 0).ToString.Trim)
                End If
                W.WriteStartElement("ALLLEDGERENTRIES.LIST")
                W.WriteElementString("LEDGERNAME", R("cgp_desc").ToString.Trim)
                W.WriteElementString("ISDEEMEDPOSITIVE", IIf(R("amttyp") = "D", "Yes", "No"))
                ' A debit of 100 is written as deemed positive with AMOUNT -100.00, and a credit
                ' of 100 as not deemed positive with 100.00.
                W.WriteElementString("AMOUNT", Format(IIf(R("amttyp") = "D", -R("amt"), R("amt")), "0.00"))
                W.WriteEndElement()
            Next
            ' Closes the last voucher; with no rows none was opened and Count stays 0.
            If Grno <> -1 Then W.WriteEndElement()
            Frm_TallyExportMasters.EndEnvelope(W)
            MsgBox(Count & " vouchers written to " & FileName)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
