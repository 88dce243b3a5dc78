// Stand-in for the outside services the programs call, on 127.0.0.1 only:
// - the vendor's pages under MyHTTP (smslink.aspx: the SMS gateway template, gstin.aspx,
//   clientimageupload.aspx, registeronline.aspx which always refuses),
// - the SMS gateway that template names (/sms),
// - the e-invoice API (eicore/v1.03/Invoice, invoice/irnbydocdetails, cancel; einvoice/api/v1/qrcode),
// - the network buzzer (/@3),
// - an SMTP server that keeps each mail it receives.
// Usage: WebServices [--http 8091] [--smtp 2525] [--data folder]. What it receives is appended to
// sms.txt, buzzer.txt, upload.txt and einvoice.txt, and each mail is written to mail-N.eml in the folder.
using System.Net;
using System.Net.Sockets;
using System.Security.Cryptography;
using System.Text;
using System.Text.Json;
using System.Text.Json.Nodes;

// Serves SMTP and HTTP on the loopback address, handling each connection or request on its own
// task. Answer picks a reply by the lowercased path with trailing slashes trimmed. An unknown path
// throws FileNotFoundException, which becomes a 404, and any other exception becomes a 500 with
// its message as the body. Record and the mail numbering run their file writes under one shared
// lock.
int httpPort = 8091, smtpPort = 2525;
string data = Path.Combine(Path.GetTempPath(), "webservices");
for (int i = 0; i + 1 < args.Length; i += 2)
{
    if (args[i] == "--http") httpPort = int.Parse(args[i + 1]);
    else if (args[i] == "--smtp") smtpPort = int.Parse(args[i + 1]);
    else if (args[i] == "--data") data = args[i + 1];
}
Directory.CreateDirectory(data);
var gate = new object();
void Record(string file, string line) { lock (gate) File.AppendAllText(Path.Combine(data, file), line + "\n"); }

var smtp = new TcpListener(IPAddress.Loopback, smtpPort);
smtp.Start();
_ = Task.Run(async () => { while (true) { var c = await smtp.AcceptTcpClientAsync(); _ = Task.Run(() => Smtp(c)); } });

var http = new HttpListener();
http.Prefixes.Add($"http://127.0.0.1:{httpPort}/");
http.Start();
Console.WriteLine($"http 127.0.0.1:{httpPort} smtp 127.0.0.1:{smtpPort} data {data}");
while (true)
{
    var ctx = await http.GetContextAsync();
    _ = Task.Run(() =>
    {
        string reply;
        int status = 200;
        try { reply = Answer(ctx.Request); }
        catch (FileNotFoundException ex) { reply = ex.Message; status = 404; }
        catch (Exception ex) { reply = ex.Message; status = 500; }
        var bytes = Encoding.UTF8.GetBytes(reply);
        ctx.Response.StatusCode = status;
        ctx.Response.ContentLength64 = bytes.Length;
        ctx.Response.OutputStream.Write(bytes);
        ctx.Response.Close();
    });
}

string Answer(HttpListenerRequest rq)
{
    string path = rq.Url.AbsolutePath.TrimEnd('/').ToLowerInvariant();
    while (path.StartsWith("//")) path = path.Substring(1);
    string body = new StreamReader(rq.InputStream, Encoding.UTF8).ReadToEnd();
    var q = rq.QueryString;
    switch (path)
    {
        case "/smslink.aspx":
            return $"http://127.0.0.1:{httpPort}/sms?user=11111&pass=22222&to=33333&sender=44444&header=55555&flash=77777&text=66666";
        case "/sms":
            Record("sms.txt", $"user={q["user"]}|pass={q["pass"]}|to={q["to"]}|sender={q["sender"]}|header={q["header"]}|flash={q["flash"]}|text={q["text"]}");
            return "Message Sent";
        case "/@3":
            Record("buzzer.txt", DateTime.Now.ToString("s") + " ring");
            return "OK";
        case "/gstin.aspx":
            return "";
        case "/clientimageupload.aspx":
            Record("upload.txt", rq.Url.Query + " " + body.Length);
            return "OK";
        case "/registeronline.aspx":
            return "<result><success register=\"###NO###\" /></result>";
        case "/eicore/v1.03/invoice":
        {
            var doc = JsonNode.Parse(body);
            return Irn(doc?["SellerDtls"]?["Gstin"]?.ToString() ?? rq.Headers["Gstin"], doc?["DocDtls"]?["Typ"]?.ToString(),
                doc?["DocDtls"]?["No"]?.ToString(), doc?["DocDtls"]?["Dt"]?.ToString());
        }
        case "/eicore/v1.03/invoice/irnbydocdetails":
            return Irn(rq.Headers["Gstin"], q["docType"], q["docNumber"], q["docDate"]);
        case "/eicore/v1.03/cancel":
        {
            string irn = JsonNode.Parse(body)?["Irn"]?.ToString();
            if (string.IsNullOrEmpty(irn)) return Error("Irn is missing");
            Record("einvoice.txt", "cancel " + irn);
            return Json(1, new JsonObject { ["Irn"] = irn, ["CancelDate"] = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") });
        }
        case "/einvoice/api/v1/qrcode":
        {
            int at = body.IndexOf('"'), end = body.LastIndexOf('"');
            string text = at >= 0 && end > at ? body.Substring(at + 1, end - at - 1) : "";
            if (text == "") return Error("SignedQrCode is missing");
            return new JsonObject { ["status_cd"] = 1, ["response_data"] = text }.ToJsonString();
        }
    }
    throw new FileNotFoundException("no page " + path);
}

string Irn(string gstin, string type, string number, string date)
{
    foreach (var (name, value) in new[] { ("Gstin", gstin), ("docType", type), ("docNumber", number), ("docDate", date) })
        if (string.IsNullOrWhiteSpace(value)) return Error(name + " is missing");
    string year = date.Length >= 4 ? date.Substring(date.Length - 4) : date;
    string irn = Convert.ToHexString(SHA256.HashData(Encoding.UTF8.GetBytes(gstin + year + type.ToUpperInvariant() + number))).ToLowerInvariant();
    string ackNo = (BitConverter.ToUInt64(SHA256.HashData(Encoding.UTF8.GetBytes(irn)), 0) % 1000000000000000UL).ToString("D15");
    string ackDt = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss");
    string payload = JsonSerializer.Serialize(new { SellerGstin = gstin, DocNo = number, DocTyp = type, DocDt = date, Irn = irn, IrnDt = ackDt });
    // The third part is only the IRN in base64url, not an RS256 signature, so nothing in this
    // token can be checked against a key, unlike a real signed JWT.
    string qr = B64("{\"alg\":\"RS256\",\"typ\":\"JWT\"}") + "." + B64(payload) + "." + B64(irn);
    Record("einvoice.txt", "irn " + irn + " " + gstin + " " + type + " " + number + " " + date);
    return Json(1, new JsonObject { ["AckNo"] = ackNo, ["AckDt"] = ackDt, ["Irn"] = irn, ["SignedInvoice"] = qr, ["SignedQrCode"] = qr, ["Status"] = "ACT" });
}

static string B64(string s) => Convert.ToBase64String(Encoding.UTF8.GetBytes(s)).TrimEnd('=').Replace('+', '-').Replace('/', '_');
static string Json(int status, JsonNode data) => new JsonObject { ["Status_cd"] = status, ["Response_data"] = data, ["Infodtls"] = new JsonArray() }.ToJsonString();
static string Error(string message) => new JsonObject { ["Status_cd"] = 0, ["Response_data"] = null, ["Infodtls"] = new JsonArray(new JsonObject { ["ErrorCode"] = "2150", ["ErrorMessage"] = message }) }.ToJsonString();

void Smtp(TcpClient client)
{
    using var _ = client;
    var s = client.GetStream();
    var r = new StreamReader(s, Encoding.ASCII);
    var w = new StreamWriter(s, Encoding.ASCII) { NewLine = "\r\n", AutoFlush = true };
    w.WriteLine("220 127.0.0.1 stand-in SMTP");
    string line;
    var from = ""; var to = new List<string>();
    while ((line = r.ReadLine()) != null)
    {
        string cmd = line.ToUpperInvariant();
        if (cmd.StartsWith("EHLO")) { w.WriteLine("250-127.0.0.1"); w.WriteLine("250 AUTH LOGIN PLAIN"); }
        else if (cmd.StartsWith("HELO") || cmd.StartsWith("RSET") || cmd.StartsWith("NOOP")) w.WriteLine("250 OK");
        else if (cmd.StartsWith("AUTH"))
        {
            var parts = line.Split(' ');
            int rounds = parts[1].ToUpperInvariant() == "LOGIN" ? 2 - (parts.Length - 2) : 1 - (parts.Length - 2);
            // Any credentials are read and thrown away, and 235 always follows. A real SMTP server
            // checks them and answers 535 for a wrong pair.
            for (int i = 0; i < rounds; i++) { w.WriteLine(i == 0 && parts[1].ToUpperInvariant() == "LOGIN" && parts.Length == 2 ? "334 VXNlcm5hbWU6" : "334 UGFzc3dvcmQ6"); r.ReadLine(); }
            w.WriteLine("235 OK");
        }
        else if (cmd.StartsWith("MAIL FROM:")) { from = line.Substring(10).Trim(); to.Clear(); w.WriteLine("250 OK"); }
        else if (cmd.StartsWith("RCPT TO:")) { to.Add(line.Substring(8).Trim()); w.WriteLine("250 OK"); }
        else if (cmd == "DATA")
        {
            // DATA is accepted even before MAIL FROM or RCPT TO. A standard SMTP server answers
            // 503 to that order of commands.
            w.WriteLine("354 End with .");
            var sb = new StringBuilder();
            while ((line = r.ReadLine()) != null && line != ".") sb.Append(line.StartsWith("..") ? line.Substring(1) : line).Append("\r\n");
            lock (gate)
            {
                int n = Directory.GetFiles(data, "mail-*.eml").Length + 1;
                File.WriteAllText(Path.Combine(data, $"mail-{n}.eml"), $"X-Envelope-From: {from}\r\nX-Envelope-To: {string.Join(",", to)}\r\n{sb}");
            }
            w.WriteLine("250 OK queued");
        }
        else if (cmd == "QUIT") { w.WriteLine("221 Bye"); break; }
        else w.WriteLine("502 Not implemented");
    }
}
