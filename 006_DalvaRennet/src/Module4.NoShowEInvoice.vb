' Builds an e-invoice JSON request for one no-show charge and passes it to `Genirn`. It first
' checks that the user may proceed and that the company has an e-invoice setup. It then loads the
' no-show record and the matching booking record by control number, and stops if the no-show
' record is already flagged as invoiced. A template file is filled by replacing fixed placeholder
' tokens with seller, buyer, single line-item and total values. Because of `Option Compare Text`,
' string equality tests such as the `Y` and `B2B` checks ignore case.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Web
Imports System.Data.OleDb
Imports CrystalDecisions.Windows.Forms
Imports PowerReports
Imports System.IO
Imports CGTFPLib
Imports time
Imports System.Security.Cryptography
Imports vb = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Newtonsoft.Json
Imports RestSharp
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Deployment.Application
Imports System.Reflection
Imports System.Data.SqlClient

Partial Module Module4

    ''' <summary>
    ''' `M_Cno` is the control number shared by `sptbrs_noshow` and `sptbrs`. The sub has no return
    ''' value; its effects are the shared fields it sets and the call to `Genirn` at the end.
    ''' </summary>
    Sub CreateEinvoiceNSC(ByVal M_Cno As Integer)
        ' The routine ends silently when `PWCheck` returns False, before any database read.
        If PWCheck(850, 0, 0, "None", 0) = False Then
            Exit Sub
        End If
        Dim dd As New DataSet
        Dim drecomp, drhismc, drrsv, dractual, dractual2, drhiscnewmc, drrsvmc, drrsvactual, drnewmcact As DataRow
        Dim rsgcnochk As Integer
        ' Company 1 is hard-coded. A missing `einvoiceaccess` row leaves `drhiscnewmc` as Nothing,
        ' so the message shows and nothing else runs.
        drhiscnewmc = GetDR("select * from einvoiceaccess where company=1", 0, 1000000)
        If IsNothing(drhiscnewmc) = True Then
            MsgBox("............This company is not under e-invoice.............")
            Exit Sub
        End If
        E_INVOICECOMPANY = drhiscnewmc("COMPANY")
        Dim drih As DataRow
        ' The same row is read again by the stored company value so the module-level
        ' `einvoiceaccess` field can be set from its `access` column.
        drih = GetDR("select * from einvoiceaccess WHERE COMPANY=" & E_INVOICECOMPANY, 0, 1000000)
        einvoiceaccess = drih("access")
        drrsv = GetDR("select * from sptbrs_noshow where Ctrlno=" & M_Cno, 0, 1000000)
        ' Checking this flag stops a second invoice for the same no-show record. The routine never
        ' sets the flag itself.
        If GiveNull(drrsv("EINVOICE"), "N", 0) = "Y" Then
            MsgBox("E INVOICE ALREADY GENERATED")
            Exit Sub
        End If
        E_INVOICETXNDT = drrsv("txndt")
        ' The seller GSTIN comes from the company and the transaction date. Its first two
        ' characters are used below as the seller state code.
        E_INVOICEGSTIN = GETLIC(E_INVOICECOMPANY, E_INVOICETXNDT)
        Dim gstgoods As String
        Dim asc As Integer
        Dim sn As String
        Dim sqlo As String
        Dim assval As Decimal
        Dim mytotal As Decimal
        Dim i2 As Integer

        gstgoods = drrsv("TXNCAT").ToString().Trim
        ' `G_GCNo` is a shared field, so the control number stays visible to other code after this
        ' sub returns.
        G_GCNo = drrsv("Ctrlno")

        drhismc = GetDR("select *  from sptbrs where ctrlno=" & G_GCNo, 0, 1000000)
        drecomp = GetDR("select *  from company where company=1", 0, 1000000)
        ' The selector is the constant 1, so only `json1.json` in the startup folder is read.
        ' `ReadAllText` throws if that file is missing.
        Select Case 1
            Case 1
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json1.json")
            Case 2
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json2.json")
            Case 3
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json3.json")
            Case 4
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json4.json")
            Case 5
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json5.json")
            Case 6
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json6.json")
            Case 7
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json7.json")
            Case 8
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json8.json")
            Case 9
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json9.json")
            Case 10
                Jsontopost = System.IO.File.ReadAllText(Application.StartupPath & "\json10.json")
        End Select
        sn = ""
        sn = "1"
        ' `String.Replace` substitutes every occurrence of a token. A token absent from the
        ' template leaves the text unchanged, and no error is raised.
        Jsontopost = Jsontopost.Replace("B2BB2BB2B", gstgoods)
        ' Invoice number is the bill prefix, then `NSC/`, then the serial. `Str` adds a leading
        ' space for positive numbers, which `LTrim` removes: serial 42 gives prefix & `NSC/42`.
        Jsontopost = Jsontopost.Replace("BBBBBB", BillPreFIx(1, Now) & "NSC/" & LTrim(Str(Int(drrsv("sno")))))
        Jsontopost = Jsontopost.Replace("BDTBDTBDT", Format(drrsv("TXNDT"), "dd/MM/yyyy"))
        drecomp = GetDR("select * from company where company=1", 0, 1000000)
        Jsontopost = Jsontopost.Replace("MYGSTIN", E_INVOICEGSTIN)
        Jsontopost = Jsontopost.Replace("SELLERGSTINNAME", GetCOName(1).ToString().Trim())
        Jsontopost = Jsontopost.Replace("SELLERNAME", GetCOName(1).ToString().Trim())
        Jsontopost = Jsontopost.Replace("SELLERADDR1", drecomp("ADD1").ToString().Trim())
        Jsontopost = Jsontopost.Replace("SELLERADDR2", drecomp("ADD2").ToString().Trim())
        Jsontopost = Jsontopost.Replace("SELLERCITY", drecomp("CITY").ToString().Trim())
        Jsontopost = Jsontopost.Replace("SELLERPIN", drecomp("PIN").ToString().Trim())
        ' `Substring(0, 2)` throws if the GSTIN is shorter than two characters. For the buyer
        ' below, `vb.Left` returns a shorter string instead.
        Jsontopost = Jsontopost.Replace("SELLERSTATECODE", E_INVOICEGSTIN.ToString().Substring(0, 2))
        sqlo = E_INVOICEGSTIN.ToString().Substring(0, 2)
        Jsontopost = Jsontopost.Replace("SELLERPHONE", drecomp("PHONE").ToString().Trim())
        Jsontopost = Jsontopost.Replace("SELLEREMAIL", drecomp("EMAIL").ToString().Trim())
        Jsontopost = Jsontopost.Replace("HISGSTIN", drhismc("GSTIN"))
        Jsontopost = Jsontopost.Replace("BUYERGSTINNAME", GiveNull(drhismc("NAME").ToString.Trim, "", 0))
        Jsontopost = Jsontopost.Replace("BUYERHOTELNAME", GiveNull(drhismc("NAME").ToString.Trim, "", 0))
        Jsontopost = Jsontopost.Replace("ADDR1ADDR1ADDR1", GiveNull(drhismc("ADD1"), "", 0))
        Jsontopost = Jsontopost.Replace("ADDR2ADDR2ADDR2", GiveNull(drhismc("ADD2"), "", 0))
        Jsontopost = Jsontopost.Replace("CITYCITYCITY", GiveNull(drhismc("CITY"), "", 0))
        Jsontopost = Jsontopost.Replace("PINPINPIN", GiveNull(drhismc("PIN"), "", 0))
        Jsontopost = Jsontopost.Replace("BUYERSTATECODE", vb.Left(drhismc("GSTIN").ToString(), 2))
        Dim sq2 As String
        Dim sq3 As String
        sq2 = vb.Left(drhismc("GSTIN").ToString, 2)
        sq3 = sqlo
        ' The place-of-supply token is filled with the seller state code held in `sq3`.
        Jsontopost = Jsontopost.Replace("POSPOSPOS", sq3)
        Jsontopost = Jsontopost.Replace("PHPHPH", GiveNull(drhismc("PHONE"), "", 0).ToString.Trim)
        Jsontopost = Jsontopost.Replace("EMEMEM", GiveNull(drhismc("EMAIL"), "", 0).ToString.Trim)

        Dim i As Integer
        Dim sgstamt, cgstamt, igstamt As Decimal
        Dim OTHERCHRG As Decimal
        Dim TOTALVALUE As Decimal
        Dim tsgstotal, tcgstotal, tigstotal As Decimal


        ' A zero no-show amount skips the item block. Every total then stays at the Decimal
        ' default of 0, and the item tokens are left unreplaced.
        If drrsv("noshow") <> 0 Then
            i2 = 1
            Dim noshowamt, gstper As Decimal
            Dim sta() As Object
            ' `GetServiceTax` returns an array whose element 5 is written as the line's GST rate.
            ' The GST amount itself comes from the stored `gst` column, not from this lookup.
            sta = GetServiceTax("sttabler", Val(drrsv("NoShow")), drrsv("txndt"), RSSETTING("sttableno_noshow"), 0, 0)
            gstper = drrsv("gst")
            Dim gstrate As Decimal = sta(5)
            ' The line total is amount plus tax, e.g. no-show 1000 and `gst` 180 give 1180.
            TOTALVALUE = drrsv("noshow") + gstper
            OTHERCHRG = 0
            noshowamt = drrsv("noshow")
            i = 1
            assval = noshowamt
            ' Intra-state supply splits the tax in half between SGST and CGST, otherwise all of it
            ' goes to IGST. With `gst` 180 that is 90 and 90, or 0, 0 and 180.
            If gstgoods = "B2B" Then
                If sqlo = sq3 Then
                    sgstamt = gstper / 2
                    cgstamt = sgstamt
                    igstamt = 0
                Else
                    sgstamt = 0
                    cgstamt = 0
                    igstamt = gstper
                End If
            Else
                ' For non-B2B categories the seller state code is compared with the first two
                ' characters of the buyer GSTIN.
                If sqlo = sq2 Then
                    sgstamt = gstper / 2
                    cgstamt = sgstamt
                    igstamt = 0
                Else
                    sgstamt = 0
                    cgstamt = 0
                    igstamt = gstper
                End If
            End If
            ' The CGST total adds `sgstamt`, which equals `cgstamt` in every branch above.
            tsgstotal = tsgstotal + sgstamt
            tcgstotal = tcgstotal + sgstamt
            tigstotal = tigstotal + igstamt
            Jsontopost = Jsontopost.Replace("SLNOSLNOSLNO" & i2 & "C", sn)
            Jsontopost = Jsontopost.Replace("DAYSDAYSDAYS" & i2 & "C", "QUANTITY")
            Jsontopost = Jsontopost.Replace("TOTALVALTOTALVALTOTALVAL" & i2 & "C", Format(TOTALVALUE, "#0.00"))
            Jsontopost = Jsontopost.Replace("OTHERCHRGOTHERCHRGOTHERCHRG" & i2 & "C", Format(OTHERCHRG, "#0.00"))
            Jsontopost = Jsontopost.Replace("SGSTAMTSGSTAMTSGSTAMT" & i2 & "C", Format(sgstamt, "#0.00"))
            Jsontopost = Jsontopost.Replace("CGSTAMTCGSTAMTCGSTAMT" & i2 & "C", Format(cgstamt, "#0.00"))
            Jsontopost = Jsontopost.Replace("IGSTAMTIGSTAMTIGSTAMT" & i2 & "C", Format(igstamt, "#0.00"))
            ' The integer 1 is converted implicitly to the string "1" for `Replace`.
            Jsontopost = Jsontopost.Replace("QTYQTYQTY" & i2 & "C", 1)
            Jsontopost = Jsontopost.Replace("ASSAMTASSAMTASSAMT" & i2 & "C", Format(noshowamt, "#0.00"))
            Jsontopost = Jsontopost.Replace("VALUEVALUEVALUE" & i2 & "C", Format(noshowamt, "#0.00"))
            Jsontopost = Jsontopost.Replace("RATERATERATE" & i2 & "C", Format(drrsv("noshow"), "#0.00"))
            Jsontopost = Jsontopost.Replace("DAYDAYDAY" & i2 & "C", "OTH")
            Jsontopost = Jsontopost.Replace("DISCAMTDISCAMTDISCAMT" & i2 & "C", Format(0, "#0.00"))
            Jsontopost = Jsontopost.Replace("GSTRATEGSTRATEGSTRATE" & i2 & "C", Format(sta(5), "#0.00"))
            ' HSN code and service flag are fixed literals for this charge type.
            Jsontopost = Jsontopost.Replace("HSNCDHSNCDHSNCD" & i2 & "C", "996311")
            Jsontopost = Jsontopost.Replace("ISSERVCISSERVCISSERVC" & i2 & "C", "Y")
        End If
        ' The document totals use the taxable value. The bill value adds all three tax totals:
        ' 1000 + 90 + 90 + 0 gives 1180.00.
        Jsontopost = Jsontopost.Replace("TOTALVALUETOTALVALUETOTALVALUE", Format(assval, "#0.00"))
        Jsontopost = Jsontopost.Replace("CGSTVALCGSTVALCGSTVAL", Format(tcgstotal, "#0.00"))
        Jsontopost = Jsontopost.Replace("SGSTVALSGSTVALSGSTVAL", Format(tsgstotal, "#0.00"))
        Jsontopost = Jsontopost.Replace("IGSTVALIGSTVALIGSTVAL", Format(tigstotal, "#0.00"))
        Jsontopost = Jsontopost.Replace("BILLVALUEBILLVALUEBILLVALUE", Format(assval + tsgstotal + tcgstotal + tigstotal, "#0.00"))
        Jsontopost = Jsontopost.Replace("DISCDISCDISC", Format(0, "#0.00"))
        Jsontopost = Jsontopost.Replace("OTHERCHGSOTHERCHGSOTHERCHGS", Format(0, "#0.00"))


        ' The filled JSON and the value 5 are handed to `Genirn`, which does the rest of the
        ' e-invoice processing.
        Genirn(Jsontopost, 5)

    End Sub

End Module
