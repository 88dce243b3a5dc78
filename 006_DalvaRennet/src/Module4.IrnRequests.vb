' Posts invoice JSON to an e-invoice web API and records what comes back. Request headers are
' filled from an einvoiceheader row, which is chosen by the access mode stored in einvoiceaccess.
' Genirn posts to the Invoice endpoint and passes the reply to Readjson. When the reply's status
' is 1, Readjson stores the acknowledgement date and number, the IRN, the signed QR code and the
' signed invoice in a history table picked by the option value, and flags the source record.
' Genirn1 posts to a qrcode endpoint and keeps only the raw reply. Readjson reads the module-level
' Jsontopost, G_GCNo and Responsejson, so these must be set before Genirn runs.
Imports Newtonsoft.Json
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Module Module4

    ''' <summary>
    ''' opt is not used here; it goes unchanged to Readjson, where it picks the history table, and
    ''' the default 0 selects billhistirn.
    ''' </summary>
    Private Sub Genirn(ByVal JSONTOPOST As String, Optional ByVal opt As Integer = 0)
        Dim rURL As Object
        Dim request As HttpWebRequest
        Dim SS As DataRow

        ' Only the first einvoiceaccess row is read: access 1 selects the test base URL with
        ' header row cno=1, and access 2 selects the live URL with cno=2.
        Dim des As DataRow = GetDR("select * from einvoiceaccess ")
        einvoiceaccess = des.Item("access")
        If einvoiceaccess = 1 Then
            rURL = New Uri(EInvoiceTestAPI & "/eicore/v1.03/Invoice")

            SS = GetDR("select * from einvoiceheader where company=" & E_INVOICECOMPANY & " and cno=1")

        ElseIf einvoiceaccess = 2 Then
            rURL = New Uri(EInvoiceAPI & "/eicore/v1.03/Invoice")

            SS = GetDR("select * from einvoiceheader where company=" & E_INVOICECOMPANY & " and cno=2")
        End If
        request = WebRequest.Create(rURL)

        request.Headers.Add("Source", SS.Item("source"))
        ' Every header except Gstin is copied as-is from the selected row; Gstin comes from GETLIC
        ' using the company and the transaction date.
        request.Headers.Add("Gstin", GETLIC(E_INVOICECOMPANY, E_INVOICETXNDT))
        request.Headers.Add("Username", SS.Item("username"))
        request.Headers.Add("Password", SS.Item("password"))
        request.Headers.Add("CustomerId", SS.Item("customerid"))
        request.Headers.Add("APIId", SS.Item("apiid"))
        request.Headers.Add("APISecret", SS.Item("apisecret"))
        request.Headers.Add("Encryption", SS.Item("encryption"))
        request.ContentType = "application/json;charset=utf-8"
        request.Method = "POST"

        ' Closing the request stream in this Using block ends the body before GetResponse is
        ' called.
        Using sw As New StreamWriter(request.GetRequestStream())
            sw.Write(JSONTOPOST)
        End Using

        ' GetResponse throws a WebException on an error HTTP status, so Readjson only sees replies
        ' with a success status.
        Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)

            Using stream As Stream = response.GetResponseStream()

                ' With no response stream the method returns early, so Responsejson keeps its
                ' earlier value and Readjson is skipped.
                If stream Is Nothing Then

                    Return

                End If

                Using reader As New StreamReader(stream, System.Text.Encoding.UTF8)
                    Responsejson = reader.ReadToEnd()
                    Readjson(Responsejson, opt)
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Always posts to the live EInvoiceAPI base URL; the access mode only picks header row cno=3
    ''' when access is 1, or cno=4 for any other value.
    ''' </summary>
    Public Sub Genirn1(ByVal JSONTOPOST As String)
        Dim rURL As Object = New Uri(EInvoiceAPI & "/einvoice/api/v1/qrcode")
        Dim SS As DataRow
        Dim request As HttpWebRequest
        Dim Filename As String
        ' The image path is per computer name in the startup folder, and any file left from an
        ' earlier run is deleted before the request.
        Filename = Application.StartupPath & "/" & ThisComputerName & ".png"
        If File.Exists(Filename) Then
            File.Delete(Filename)
        End If

        Dim des As DataRow = GetDR("select * from einvoiceaccess ")
        einvoiceaccess = des.Item("access")
        If einvoiceaccess = 1 Then
            SS = GetDR("select * from einvoiceheader where COMPANY=" & E_INVOICECOMPANY & " AND  CNO=3")
        Else
            SS = GetDR("select * from einvoiceheader where COMPANY=" & E_INVOICECOMPANY & " AND  CNO=4")
        End If

        request = WebRequest.Create(rURL)
        ' Headers are added only when a header row was found; otherwise the request carries just
        ' the content type and method.
        If Not IsNothing(SS) Then
            request.Headers.Add("Source", GiveNull(SS.Item("source"), 0, 0))
            request.Headers.Add("Gstin", SS.Item("gstin"))
            request.Headers.Add("Username", SS.Item("username"))
            request.Headers.Add("Password", SS.Item("password"))
            request.Headers.Add("CustomerId", SS.Item("customerid"))
            request.Headers.Add("APIId", SS.Item("apiid"))
            request.Headers.Add("APISecret", SS.Item("apisecret"))
            request.Headers.Add("Encryption", SS.Item("encryption"))
            request.Headers.Add("Format", SS.Item("format"))
            request.Headers.Add("Type", SS.Item("type"))
        End If
        request.ContentType = "application/json;charset=utf-8"
        request.Method = "POST"

        Using swr As New StreamWriter(request.GetRequestStream())
            swr.Write(JSONTOPOST)
        End Using


        Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)

            Using stream As Stream = response.GetResponseStream()

                If stream Is Nothing Then

                    Return

                End If

                Using reader As New StreamReader(stream, System.Text.Encoding.UTF8)
                    ' The reply is only stored in Responsejson and is not parsed here.
                    Responsejson = reader.ReadToEnd()



                End Using
            End Using
        End Using


    End Sub
    ''' <summary>
    ''' Deserializes the reply into RootObject, and a Status_cd of 1 counts as success.
    ''' </summary>
    Public Sub Readjson(ByVal json As String, Optional ByVal OPT As Integer = 0)
        Dim deserializedProduct As RootObject = JsonConvert.DeserializeObject(Of RootObject)(json)

        If deserializedProduct.Status_cd = 1 Then


            Dim cn As Integer
            cn = G_GCNo
            ' Each field is converted to text with its single quotes doubled, so it can sit inside
            ' a quoted SQL literal, for example O'Neil becomes O''Neil.
            Dim ackDt As String = EscapeSqlText(deserializedProduct.Response_data.AckDt)
            Dim ackNo As String = EscapeSqlText(deserializedProduct.Response_data.AckNo)
            Dim irn As String = EscapeSqlText(deserializedProduct.Response_data.Irn)
            Dim signedQrCode As String = EscapeSqlText(deserializedProduct.Response_data.SignedQrCode)
            Dim signedInvoice As String = EscapeSqlText(deserializedProduct.Response_data.SignedInvoice)
            ' OPT picks one batch of two statements: an insert of the IRN data keyed by G_GCNo,
            ' then an update flagging that record. For 0 the update sets IRNSUPPRESS=1 in
            ' BILLHIST1, while 1 to 5 set EINVOICE='Y' in kithist1, PHONE, banquet, chalan and
            ' sptbrs_noshow; any other value writes no IRN row.
            If OPT = 0 Then
                ExecuteSQL("insert into billhistirn (cno,ackdt,ackno,irn,qrcode,invoice) values (" & G_GCNo _
                           & ",'" & ackDt & "','" & ackNo & "','" & irn _
             & "','" & signedQrCode & "','" & signedInvoice _
             & "')  UPDATE BILLHIST1 SET IRNSUPPRESS=1 WHERE CNO=" & G_GCNo)

            ElseIf OPT = 1 Then
                ExecuteSQL("insert into KIThistirn (cno,ackdt,ackno,irn,qrcode,invoice) values (" & G_GCNo _
                         & ",'" & ackDt & "','" & ackNo & "','" & irn _
           & "','" & signedQrCode & "','" & signedInvoice _
           & "')  UPDATE kithist1 SET EINVOICE='Y' WHERE bNO=" & G_GCNo)
            ElseIf OPT = 2 Then
                ExecuteSQL("insert into PHONEIrn (cno,ackdt,ackno,irn,qrcode,invoice) values (" & G_GCNo _
                           & ",'" & ackDt & "','" & ackNo & "','" & irn _
             & "','" & signedQrCode & "','" & signedInvoice _
             & "')  UPDATE PHONE SET EINVOICE='Y' WHERE CNO=" & G_GCNo)

            ElseIf OPT = 3 Then
                ExecuteSQL("insert into banquetIrn (cno,ackdt,ackno,irn,qrcode,invoice) values (" & G_GCNo _
                           & ",'" & ackDt & "','" & ackNo & "','" & irn _
             & "','" & signedQrCode & "','" & signedInvoice _
             & "')  UPDATE banquet SET EINVOICE='Y' WHERE Ctrlno=" & G_GCNo)

            ElseIf OPT = 4 Then
                ExecuteSQL("insert into travelIrn (cno,ackdt,ackno,irn,qrcode,invoice) values (" & G_GCNo _
                           & ",'" & ackDt & "','" & ackNo & "','" & irn _
             & "','" & signedQrCode & "','" & signedInvoice _
             & "')  UPDATE chalan SET EINVOICE='Y' WHERE chCtrlno=" & G_GCNo)
            ElseIf OPT = 5 Then
                ExecuteSQL("insert into sptbrsIrn (cno,ackdt,ackno,irn,qrcode,invoice) values (" & G_GCNo _
                           & ",'" & ackDt & "','" & ackNo & "','" & irn _
             & "','" & signedQrCode & "','" & signedInvoice _
             & "')  UPDATE sptbrs_noshow SET EINVOICE='Y' WHERE Ctrlno=" & G_GCNo)
            End If

            ' The posted JSON is saved with G_GCNo on both branches, after its quotes are doubled.
            Jsontopost = Jsontopost.Replace("'", "''")
            ExecuteSQL("INSERT INTO JSONTOPOST VALUES ('" & Jsontopost & "'," & G_GCNo & ")")
            MsgBox("!!!!!! " & Responsejson)
        Else
            ' On failure, Infodtls goes to the console and the full reply is shown to the user.
            Console.WriteLine(deserializedProduct.Infodtls)
            Jsontopost = Jsontopost.Replace("'", "''")
            ExecuteSQL("INSERT INTO JSONTOPOST VALUES ('" & Jsontopost & "'," & G_GCNo & ")")
            MsgBox(Responsejson)
        End If

    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing or DBNull into an empty string, so a missing field is stored
    ''' as ''.
    ''' </summary>
    Private Function EscapeSqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function


End Module
