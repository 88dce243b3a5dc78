' Exports the chart of accounts of one company and financial year as an XML import file for Tally,
' and provides StartEnvelope and EndEnvelope, which the voucher export also uses. Choosing a
' company refills the year list, and choosing a year sets m_FY; Started keeps these handlers from
' acting on the events the refill itself raises. The export writes one GROUP per account category
' in use and one LEDGER per account, each placed under a Tally primary group chosen by
' TallyParent. Option Compare Text makes string comparisons here case-insensitive, so an acttype
' of "i" counts as "I".
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_TallyExportMasters
    Dim Started As Boolean
    ''' <summary>
    ''' Company code and financial year that the export queries filter on; both are taken from the
    ''' combo values.
    ''' </summary>
    Friend m_Company, m_FY As Integer

    Private Sub Frm_TallyExportMasters_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_TallyExportMasters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        ' Cleared while the year list is refilled so the FY combo's selection events return early
        ' from ChangeFY, which is then called once after the refill.
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        ' A company with no years leaves the FY list empty and SelectedIndex at -1, so m_FY keeps
        ' its previous value.
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        Started = True
        Generate()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()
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
    ''' Opens Tally's XML import file: ENVELOPE / IMPORTDATA for the company, up to the TALLYMESSAGE
    ''' that holds the masters or vouchers.
    ''' </summary>
    Friend Shared Function StartEnvelope(ByVal FileName As String, ByVal ReportName As String, ByVal CompanyName As String) As Xml.XmlWriter
        ' XmlWriter.Create replaces any existing file of that name; indenting only affects layout.
        Dim W As Xml.XmlWriter = Xml.XmlWriter.Create(FileName, New Xml.XmlWriterSettings With {.Indent = True})
        W.WriteStartElement("ENVELOPE")
        W.WriteStartElement("HEADER")
        W.WriteElementString("TALLYREQUEST", "Import Data")
        ' Closes HEADER; the rest of the envelope stays open for the caller's items.
        W.WriteEndElement()
        W.WriteStartElement("BODY")
        W.WriteStartElement("IMPORTDATA")
        W.WriteStartElement("REQUESTDESC")
        W.WriteElementString("REPORTNAME", ReportName)
        W.WriteStartElement("STATICVARIABLES")
        W.WriteElementString("SVCURRENTCOMPANY", CompanyName)
        ' These two calls close STATICVARIABLES and then REQUESTDESC, in that order.
        W.WriteEndElement()
        W.WriteEndElement()
        W.WriteStartElement("REQUESTDATA")
        ' Left open on return: ENVELOPE, BODY, IMPORTDATA, REQUESTDATA and TALLYMESSAGE, so every
        ' item the caller writes lands inside TALLYMESSAGE.
        W.WriteStartElement("TALLYMESSAGE")
        Return W
    End Function

    Friend Shared Sub EndEnvelope(ByVal W As Xml.XmlWriter)
        ' WriteEndDocument closes every element still open, so the caller must close its own last
        ' item before calling this.
        W.WriteEndDocument()
        W.Close()
    End Sub

    ''' <summary>
    ''' Tally's primary group for one of the suite's account groups (glgroup codes as the balance
    ''' sheet uses them); revenue accounts go by their category's income or expense type.
    ''' </summary>
    Shared Function TallyParent(ByVal Grp As Integer, ByVal ActType As String) As String
        ' Codes 8 and 9 both map to Fixed Assets, and any other code, including 0, falls to
        ' Suspense A/c.
        Select Case Grp
            Case 1 : Return "Capital Account"
            Case 2 : Return "Current Assets"
            Case 3 : Return "Current Liabilities"
            Case 4 : Return "Investments"
            Case 5 : Return "Loans (Liability)"
            Case 6 : Return "Stock-in-Hand"
            ' For example, Grp 7 with ActType "I" gives Indirect Incomes, while any other type,
            ' including an empty one, gives Indirect Expenses.
            Case 7 : Return IIf(ActType = "I", "Indirect Incomes", "Indirect Expenses")
            Case 8, 9 : Return "Fixed Assets"
            Case Else : Return "Suspense A/c"
        End Select
    End Function

    ''' <summary>
    ''' Writes Masters.xml: a group for every category in use, under Tally's primary group, and a
    ''' ledger for every account with its opening balance (credit positive, as in Tally).
    ''' </summary>
    Private Sub ButtonExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExport.Click
        If ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        ' The folder must already exist; nothing is created here.
        If TBFolder.Text.Trim = "" OrElse Not IO.Directory.Exists(TBFolder.Text.Trim) Then MsgBox("Select the folder") : Exit Sub
        ' Distinct on name, group and type gives one row per category that at least one account of
        ' this company and year uses.
        Dim Groups As DataTable = Frm_Ledger.GetTable("select distinct glflag.name,glflag.[group] grp,glflag.acttype from glflag join glprimld g on g.flag=glflag.code where g.company=@company and g.fy=@fy", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
        ' The left join keeps accounts with no category; their flgname comes back empty and is
        ' handled when the parent is chosen.
        Dim Ledgers As DataTable = Frm_Ledger.GetTable("select g.cgp_desc,isnull(glflag.name,'') flgname,g.grp,isnull(g.opgbal,0) opgbal from glprimld g left join glflag on glflag.code=g.flag where g.company=@company and g.fy=@fy order by g.cgp_desc", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
        Dim FileName As String = IO.Path.Combine(TBFolder.Text.Trim, "Masters.xml")
        Try
            Dim W As Xml.XmlWriter = StartEnvelope(FileName, "All Masters", ComboBoxCompany.Text.Trim)
            For Each R As DataRow In Groups.Rows
                ' Groups are written before ledgers so each category exists by the time a ledger
                ' names it as parent.
                W.WriteStartElement("GROUP")
                W.WriteAttributeString("NAME", R("name").ToString.Trim)
                W.WriteAttributeString("ACTION", "Create")
                W.WriteStartElement("NAME.LIST")
                W.WriteElementString("NAME", R("name").ToString.Trim)
                W.WriteEndElement()
                W.WriteElementString("PARENT", TallyParent(GiveNull(R("grp"), 0, 0), GiveNull(R("acttype"), "", 0).ToString.Trim))
                W.WriteEndElement()
            Next
            For Each R As DataRow In Ledgers.Rows
                W.WriteStartElement("LEDGER")
                W.WriteAttributeString("NAME", R("cgp_desc").ToString.Trim)
                W.WriteAttributeString("ACTION", "Create")
                W.WriteStartElement("NAME.LIST")
                W.WriteElementString("NAME", R("cgp_desc").ToString.Trim)
                W.WriteEndElement()
                ' A ledger with a category goes under that category. One without a category goes
                ' straight under the primary group from its grp, with an empty type, so a group-7
                ' ledger without a category lands in Indirect Expenses.
                W.WriteElementString("PARENT", IIf(R("flgname").ToString.Trim = "", TallyParent(GiveNull(R("grp"), 0, 0), ""), R("flgname").ToString.Trim))
                ' Two decimals without separators, so 1234.5 is written as 1234.50.
                W.WriteElementString("OPENINGBALANCE", Format(R("opgbal"), "0.00"))
                W.WriteEndElement()
            Next
            EndEnvelope(W)
            ' Only ledgers are counted in the message; groups are not.
            MsgBox(Ledgers.Rows.Count & " ledgers written to " & FileName)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
