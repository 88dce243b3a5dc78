' Requests GST e-invoice reference numbers (IRNs) for documents that already exist and cancels
' them, keeping the local database in step with the portal's replies. CreateRequest looks up a
' document by kind, gets its GST bill number from a database function and builds a query string,
' which Genirnbydoc sends as a GET. Readjson1 then stores the acknowledgement, flags the source
' record and saves the QR data. CancelRequest reads a stored IRN and passes a JSON body to
' Genirncancel, whose reply Readjson2 uses to clear that flag. Every step reads or writes the
' module-level Jsontopost, Responsejson, G_GCNo and E_INVOICECOMPANY, so a second chain started
' part way through would overwrite them.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

Partial Module Module4
    ''' <summary>
    ''' opt picks the document kind: 0 is a guest bill, 1 a KIThist1 bill, 2 a phone record, 3 a
    ''' banquet and 4 a chalan. mcno is the key for kinds 1 to 4, while kind 0 ignores it and starts
    ''' from G_CO_GNo. For any other opt, Jsontopost keeps whatever value it already had, and
    ''' Genirnbydoc is still called with it.
    ''' </summary>
    Public Sub CreateRequest(ByVal mcno As Integer, Optional ByVal opt As Integer = 5)
        Dim BILLDT As DataRow
        Dim bhist As DataRow
        Dim CDR As DataRow
        Dim COT As DataRow
        Dim gstbno As DataRow
        Dim outlet As DataRow
        Select Case opt
            Case 0 'BILLs
                CDR = GetDR("select * from guest where gno=" & G_CO_GNo)
                ' The bill row is matched on the guest's BRNO together with the current split and
                ' company, and the split text is quote-escaped.
                BILLDT = GetDR("select * from billhist1 where brno=" & CDR!BRNO & " and split='" & SqlText(E_INVOICESPLIT) & "' and company=" & E_INVOICECOMPANY)
                ' The bill number function gets the date as "dd MMM yyyy", while the query string
                ' below uses "dd/MM/yyyy".
                bhist = GetDR("select bno=dbo.getgstbillno(" & E_INVOICECOMPANY & "," & BILLDT!bno & ",'" & Format(CDR!Co_Date, "dd MMM yyyy") & "','" & SqlText(E_INVOICESPLIT) & "')")
                ' G_GCNo later becomes the cno written to billhistirn and the key for the
                ' IRNSUPPRESS update.
                G_GCNo = BILLDT!CNO
                Jsontopost = "docType=INV&docNumber=" & bhist!BNO & "&docDate=" & Format(CDR!Co_Date, "dd/MM/yyyy")
            Case 1
                bhist = GetDR("select * from KIThist1 where bno=" & mcno)
                ' The company comes from restco, matched through the channel of the bill's outlet.
                outlet = GetDR("select *  from restco where channel= (select channel from outlet where code=" & bhist("OUTLET") & ")")
                ' Kind 1 passes the outlet's channel and a trailing 1, while kind 2 passes a
                ' literal 2 and a trailing 0.
                gstbno = GetDR("select bno=dbo.getgstbillnoservice1(" & outlet!COMPANY & "," & bhist("bno") & ",'" & Format(bhist("TXNDT"), "dd MMM yyyy") & "'," & outlet!CHANNEL & "," & bhist("OUTLET") & ",1 )")
                Jsontopost = "docTYPE=INV&docNumber=" & gstbno!BNO & "&docDate=" & Format(bhist!txndt, "dd/MM/yyyy")
                G_GCNo = bhist("Bno")
            Case 2
                bhist = GetDR("select * from phone where cno=" & mcno)
                outlet = GetDR("select *  from phoutlet where outlet =" & bhist("OUTLET"))
                gstbno = GetDR("select bno=dbo.getgstbillnoservice1(" & outlet!COMPANY & "," & bhist!Cno & ",'" & Format(bhist("TXNDT"), "dd MMM yyyy") & "',2," & bhist("OUTLET") & " ,0)")
                Jsontopost = "docTYPE=INV&docNumber=" & gstbno!BNO & "&docDate=" & Format(bhist!txndt, "dd/MM/yyyy")
                G_GCNo = bhist("cno")
            Case 3
                bhist = GetDR("select * from banquet where Ctrlno=" & mcno)
                COT = GetDR("select *  from banqmaster where bnqno=" & bhist!bnqno)
                gstbno = GetDR("select bno=dbo.getgstbillnoservice(" & COT!company & "," & bhist!billno & ",'" & Format(bhist!billdate, "dd MMM yyyy") & "', 3 ," & bhist!bnqno & ")")
                ' docDate is taken from Edof, although the bill number function is given billdate.
                Jsontopost = "docTYPE=INV&docNumber=" & gstbno!BNO & "&docDate=" & Format(bhist!Edof, "dd/MM/yyyy")
                ' For banquets and chalans, G_GCNo is the control number that was passed in.
                G_GCNo = mcno
            Case 4
                bhist = GetDR("select * from chalan where chCtrlno=" & mcno)
                outlet = GetDR("select *  from toutlet where outlet=" & bhist("outlet"))
                ' Only the company is concatenated here. chlno, finaldate, outlet and chctrlno are
                ' column names that SQL Server resolves against the selected chalan row.
                gstbno = GetDR("select bno=dbo.getgstbillnoservice1(" & outlet!Company & ", chlno ,finaldate , 4 ,outlet,chctrlno),* from chalan where chCtrlno=" & mcno)
                Jsontopost = "docTYPE=INV&docNumber=" & gstbno!BNO & "&docDate=" & Format(bhist!Edof, "dd/MM/yyyy")
                G_GCNo = mcno
            Case Else
        End Select
        Genirnbydoc(Jsontopost, opt)
    End Sub
    Private Sub Genirnbydoc(ByVal JSONTOPOST As String, Optional ByVal opt As Integer = 0)
        Dim dr As DataRow
        Dim request As HttpWebRequest
        Dim strsql As String
        ' einvoiceaccess 1 selects the test base URL and the header row with cno=1, and 2 selects
        ' the live URL with cno=2.
        If einvoiceaccess = 1 Then
            strsql = EInvoiceTestAPI & "/eicore/v1.03/invoice/irnbydocdetails?"
            dr = GetDR("select * from einvoiceheader where company=" & E_INVOICECOMPANY & " and cno=1")
        ElseIf einvoiceaccess = 2 Then
            strsql = EInvoiceAPI & "/eicore/v1.03/invoice/irnbydocdetails?"
            dr = GetDR("select * from einvoiceheader where company=" & E_INVOICECOMPANY & " and cno=2")
        End If
        ' The text is appended unchanged, so it must already be in key=value&key=value form.
        strsql = strsql & JSONTOPOST

        request = HttpWebRequest.Create(strsql)
        ' All header values come from the einvoiceheader row of the current company and chosen
        ' environment.
        request.Headers.Add("Source", dr!source)
        request.Headers.Add("Gstin", dr!gstin)
        request.Headers.Add("Username", dr!username)
        request.Headers.Add("Password", dr!password)
        request.Headers.Add("CustomerId", dr!customerid)
        request.Headers.Add("APIId", dr!apiid)
        request.Headers.Add("APISecret", dr!apisecret)
        request.Headers.Add("Encryption", dr!encryption)

        request.ContentType = "application/json;charset=utf-8"
        request.Method = "GET"

        ' GetResponse throws a WebException for an HTTP error status, so Readjson1 runs only after
        ' a success status.
        Using response = request.GetResponse()
            Using stream = response.GetResponseStream()
                ' With no body there is nothing to parse, so the database is left untouched.
                If stream Is Nothing Then Return
                Using reader = New StreamReader(stream, Encoding.UTF8)
                    Responsejson = reader.ReadToEnd()
                    Readjson1(Responsejson, opt)

                End Using
            End Using
        End Using


    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a SQL string literal, so a'b becomes
    ''' a''b. Nothing and DBNull both become an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

    Public Sub Readjson1(json As String, Optional ByVal OPT As Integer = 5)
        Dim strsql As String
        Dim c = JsonConvert.DeserializeObject(Of RootObject)(json)
        ' A Status_cd of 1 means the portal accepted the request. Any other value writes Infodtls
        ' to the console and shows the raw reply.
        If c.Status_cd = 1 Then
            Dim rcno As Integer = G_GCNo
            If OPT = 0 Then
                ' The "if not exists" guard on ackno skips the insert when the same
                ' acknowledgement is seen again, but the UPDATE in the same batch still runs.
                ExecuteSQL("if not exists (select * from billhistirn where ackno='" & SqlText(c.Response_data.AckNo) & "') insert into billhistirn (cno,ackdt,ackno,irn,qrcode,invoice) values " &
                       "(" & rcno & ",'" & SqlText(c.Response_data.AckDt) & "','" & SqlText(c.Response_data.AckNo) & "','" & SqlText(c.Response_data.Irn) & "','" & SqlText(c.Response_data.SignedQrCode) & "','" & SqlText(c.Response_data.SignedInvoice) & "') " _
                        & " UPDATE BILLHIST1 SET IRNSUPPRESS=1 WHERE CNO=" & G_GCNo)
            ElseIf OPT = 1 Then
                ' For kitchen bills, cno holds the bill number, which is why the update matches on
                ' bNO.
                ExecuteSQL("if not exists (select * from KITHISTirn where ackno='" & SqlText(c.Response_data.AckNo) & "') insert into KIThistirn (cno,ackdt,ackno,irn,qrcode,invoice) values " &
                       "(" & rcno & ",'" & SqlText(c.Response_data.AckDt) & "','" & SqlText(c.Response_data.AckNo) & "','" & SqlText(c.Response_data.Irn) & "','" & SqlText(c.Response_data.SignedQrCode) & "','" & SqlText(c.Response_data.SignedInvoice) & "') " _
                        & " UPDATE kithist1 SET EINVOICE='Y' WHERE bNO=" & G_GCNo)
            ElseIf OPT = 2 Then
                ExecuteSQL("if not exists (select * from phoneirn where ackno='" & SqlText(c.Response_data.AckNo) & "') insert into PHONEIrn (cno,ackdt,ackno,irn,qrcode,invoice) values " &
                       "(" & rcno & ",'" & SqlText(c.Response_data.AckDt) & "','" & SqlText(c.Response_data.AckNo) & "','" & SqlText(c.Response_data.Irn) & "','" & SqlText(c.Response_data.SignedQrCode) & "','" & SqlText(c.Response_data.SignedInvoice) & "') " _
                        & " UPDATE PHONE SET EINVOICE='Y' WHERE CNO=" & G_GCNo)
            ElseIf OPT = 3 Then
                ExecuteSQL("if not exists (select * from banquetirn where ackno='" & SqlText(c.Response_data.AckNo) & "') insert into banquetirn (cno,ackdt,ackno,irn,qrcode,invoice) values " &
                       "(" & rcno & ",'" & SqlText(c.Response_data.AckDt) & "','" & SqlText(c.Response_data.AckNo) & "','" & SqlText(c.Response_data.Irn) & "','" & SqlText(c.Response_data.SignedQrCode) & "','" & SqlText(c.Response_data.SignedInvoice) & "') " _
                        & " UPDATE banquet SET EINVOICE='Y' WHERE ctrlno=" & G_GCNo)
            ElseIf OPT = 4 Then
                ExecuteSQL("if not exists (select * from travelirn where ackno='" & SqlText(c.Response_data.AckNo) & "') insert into travelIrn (cno,ackdt,ackno,irn,qrcode,invoice) values " &
                       "(" & rcno & ",'" & SqlText(c.Response_data.AckDt) & "','" & SqlText(c.Response_data.AckNo) & "','" & SqlText(c.Response_data.Irn) & "','" & SqlText(c.Response_data.SignedQrCode) & "','" & SqlText(c.Response_data.SignedInvoice) & "') " _
                        & " UPDATE chalan SET EINVOICE='Y' WHERE chCtrlno=" & G_GCNo)
            End If
            ' The outgoing query is logged here because Jsontopost is overwritten two lines below
            ' with the QR payload.
            ExecuteSQL("INSERT INTO JSONTOPOST VALUES ('" & SqlText(Jsontopost) & "'," & G_GCNo & ")")
            MsgBox(Responsejson)
            Dim qrcode As String = c.Response_data.SignedQrCode
            Jsontopost = " { SignedQrCode : """ & qrcode & """}"
            ' E_INVOICECOMPANY is reset to m_Company before Genirn1 runs, so any later lookup
            ' keyed on it uses that company.
            E_INVOICECOMPANY = m_Company
            Genirn1(Jsontopost)
            Dim getjson As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(Responsejson)
            ' The response_data node is stored as raw JSON text taken from the reply, not from the
            ' deserialized object.
            Base64String = getjson.Item("response_data").ToString
            ' The type column is OPT+1, so a bill (OPT 0) is stored as type 1 and a chalan (OPT 4)
            ' as type 5.
            strsql = "insert into qrcode (type,cno,data) values (" & OPT + 1 & "," & G_GCNo & ",'" & SqlText(Base64String) & "')"
            ExecuteSQL(strsql)
        Else
            System.Console.WriteLine(c.Infodtls)
            MsgBox(Responsejson)

        End If
    End Sub

    ''' <summary>
    ''' OPT has the same meaning as in CreateRequest, plus 5 for sptbrsirn. Any other value falls
    ''' back to the billhistirn query set in the declaration.
    ''' </summary>
    Public Sub CancelRequest(ByVal mctrlno As Integer, Optional ByVal OPT As Integer = 0)
        Dim cnos As DataRow
        Dim strsql As String = "select * from billhistirn where ctrlno=" & mctrlno
        Select Case OPT
            Case 0
                strsql = "select * from billhistirn where ctrlno=" & mctrlno
            Case 1
                strsql = "select * from kithistirn where ctrlno=" & mctrlno
            Case 2
                strsql = "select * from phoneirn where ctrlno=" & mctrlno
            Case 3
                strsql = "select * from banquetirn where ctrlno=" & mctrlno
            Case 4
                strsql = "select * from travelirn where ctrlno=" & mctrlno
            Case 5
                strsql = "select * from sptbrsirn where ctrlno=" & mctrlno
            Case Else
        End Select
        cnos = GetDR(strsql)
        ' The cancellation always sends reason code "1" with the fixed remark "Wrong entry".
        Jsontopost = "{""Irn"":""" & cnos!Irn & """,""CnlRsn"":""1"",""CnlRem"":""Wrong entry""}"
        Genirncancel(Jsontopost, OPT, mctrlno)
    End Sub
    ''' <summary>
    ''' The environment and credentials are chosen as in Genirnbydoc, except that no Encryption
    ''' header is sent.
    ''' </summary>
    Private Sub Genirncancel(ByVal JSONTOPOST As String, ByVal OPT As Integer, ByVal MCtrlno As Integer)
        Dim dr As DataRow
        Dim request As HttpWebRequest
        Dim strsql As String
        If einvoiceaccess = 1 Then
            strsql = EInvoiceTestAPI & "/eicore/v1.03/cancel"
            dr = GetDR("select * from einvoiceheader where company=" & E_INVOICECOMPANY & " and cno=1")
        ElseIf einvoiceaccess = 2 Then
            strsql = EInvoiceAPI & "/eicore/v1.03/cancel"
            dr = GetDR("select * from einvoiceheader where company=" & E_INVOICECOMPANY & " and cno=2")
        End If
        request = HttpWebRequest.Create(strsql)
        request.Headers.Add("Source", dr!source)
        request.Headers.Add("Gstin", dr!gstin)
        request.Headers.Add("Username", dr!username)
        request.Headers.Add("Password", dr!password)
        request.Headers.Add("CustomerId", dr!customerid)
        request.Headers.Add("APIId", dr!apiid)
        request.Headers.Add("APISecret", dr!apisecret)
        request.ContentType = "application/json"
        request.Method = "POST"

        ' The Using block closes the request stream, which must happen before GetResponse sends
        ' the POST.
        Using streamWriter As New StreamWriter(request.GetRequestStream())
            streamWriter.Write(JSONTOPOST)
        End Using

        Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
            Using stream = response.GetResponseStream()
                If stream Is Nothing Then Return
                Using reader = New StreamReader(stream, Encoding.UTF8)

                    Responsejson = reader.ReadToEnd()
                    Readjson2(Responsejson, OPT, MCtrlno)

                End Using
            End Using
        End Using

    End Sub
    ''' <summary>
    ''' Undoes the flag that Readjson1 set, but only after the portal confirms the cancellation. The
    ''' IRN row itself is kept.
    ''' </summary>
    Public Sub Readjson2(json As String, OPT As Integer, MCtrlno As Integer)
        Dim cnos As DataRow
        Dim strsql As String
        Dim c = JsonConvert.DeserializeObject(Of RootObject)(json)
        If c.Status_cd = 1 Then
            If OPT = 0 Then
                ' The cno stored in each IRN table leads back to the source record: bno for
                ' kithist1, ctrlno for banquet, chctrlno for chalan and ctrlno for sptbrs_noshow.
                cnos = GetDR("select cno from billhistirn where ctrlno=" & MCtrlno)
                strsql = "update billhist1 set irnsuppress=0 where cno=" & cnos!cno
            ElseIf OPT = 1 Then
                cnos = GetDR("select cno from kithistirn where ctrlno=" & MCtrlno)
                strsql = "update kithist1 set einvoice='N' where bno=" & cnos!cno
            ElseIf OPT = 2 Then
                cnos = GetDR("select cno from phoneirn where ctrlno=" & MCtrlno)

                strsql = "update phone set einvoice='N' where cno=" & cnos!cno
            ElseIf OPT = 3 Then
                cnos = GetDR("select cno from banquetirn where ctrlno=" & MCtrlno)
                strsql = "update banquet set einvoice='N' where ctrlno=" & cnos!cno
            ElseIf OPT = 4 Then
                cnos = GetDR("select cno from travelirn where ctrlno=" & MCtrlno)
                strsql = "update chalan set einvoice='N' where chctrlno=" & cnos!cno
            ElseIf OPT = 5 Then

                cnos = GetDR("select cno from sptbrsirn where ctrlno=" & MCtrlno)
                strsql = "update sptbrs_noshow set einvoice='N' where ctrlno=" & cnos!cno
            End If
            ' An OPT outside 0 to 5 leaves strsql unset when it reaches ExecuteSQL.
            ExecuteSQL(strsql)
            MsgBox(Responsejson)
        Else
            System.Console.WriteLine(c.Infodtls)
            MsgBox(Responsejson)

        End If
    End Sub

    ''' <summary>
    ''' Has the shape of a reply carrying a status and a response-data object.
    ''' </summary>
    Public Class Example
        Public Property status As String
        Public Property responsedata As Response_Data
    End Class

    ''' <summary>
    ''' base64String is typed as Object, so Newtonsoft.Json keeps whatever JSON value it finds there
    ''' without converting it.
    ''' </summary>
    Public Class Response_Data
        Public Property base64String As Object
    End Class
End Module
