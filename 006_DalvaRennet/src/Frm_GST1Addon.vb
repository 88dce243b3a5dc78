' Builds a GST B2B or B2C report query for the chosen date range, hands it to the report viewer,
' and also relays two text boxes to SendWhatsapp. The query text lives in the form-level SQL
' field: GenerateB2B fills it from the date pickers, the radio button and M_COMPANY, and
' Button1_Click then reads it. So GenerateB2B must run before CryPara1 is set. M_COMPANY is fixed
' at 1 on Load and spliced into every company filter.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class Frm_GST1Addon

    Private Started As Boolean
    Dim DS As New DataSet
    Dim SQL0, SQL, SQ1, SQ2, SQ3, SQ31, SQ4, SQ5 As String
    Dim SQLCons, SQLCons1 As String
    ''' <summary>
    ''' Holds the gststate setting wrapped in single quotes, so a setting value X becomes 'X', ready
    ''' to splice into SQL text.
    ''' </summary>
    Dim m_STATE As String
    Private m_DT1 As Date, m_DT2 As Date
    ''' <summary>
    ''' Set to 1 in Load, then used both for GetCOName and as the company filter inside the
    ''' generated SQL.
    ''' </summary>
    Dim M_COMPANY As Int16

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The second text box's text goes as the first argument and the first text box's text as
        ' the second.
        SendWhatsapp(TextBox2.Text, TextBox1.Text)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' GenerateB2B must come first because CryPara1 copies the SQL field it builds; without it
        ' the viewer would get whatever SQL held before, or an empty string.
        GenerateB2B()
        G_Cry.CryPara3 = GetCOName(M_COMPANY)
        G_Cry.CryPara1 = SQL
        G_Cry.CryNo = 134
        ' The report title reads "B2B REPORT - PERIOD " or "B2C REPORT - PERIOD ", followed by
        ' both picker dates in dd MMM yyyy form joined by a hyphen.
        G_Cry.CryPara2 = (IIf(RBB2B.Checked = True, "B2B", "B2C")) & " REPORT - PERIOD " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        Dim createIndexSql = "CREATE INDEX IX_billhist1_txndt_cno ON billhist1 (txndt, cno, company, split, gstin); CREATE INDEX IX_billhist_cno_gno ON billhist (cno, gno);CREATE INDEX IX_kithist1_gno_split_outlet ON kithist1 (gno, split, outlet);CREATE INDEX IX_phone_gno_split_outlet ON phone (gno, split, outlet);CREATE INDEX IX_roomdues_gno_company ON roomdues (gno, company);CREATE INDEX IX_phhist_cno ON phhist (cno);"
        Dim dropIndexSql = "DROP INDEX IX_billhist_cno_gno ON billhist; DROP INDEX IX_kithist1_gno_split_outlet ON kithist1;DROP INDEX IX_phone_gno_split_outlet ON phone;DROP INDEX IX_roomdues_gno_company ON roomdues;DROP INDEX IX_phhist_cno ON phhist;"
        Try
        Catch ex As Exception
        End Try
        ' ShowDialog blocks here until the viewer closes, so the G_Cry values set above are the
        ' ones it reads.
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub Frm_GST1Addon_Load(sender As Object, e As EventArgs) Handles Me.Load
        Started = True
        M_COMPANY = 1
    End Sub

    Public Sub GenerateB2B()
        ' Any runtime error in the body moves execution on to the next statement rather than
        ' leaving the method.
        On Error Resume Next
        Dim DS As New DataSet
        m_DT1 = ActiveDPNet1.DP1.Value
        m_DT2 = ActiveDPNet1.DP2.Value
        m_STATE = "'" & RSSETTING("gststate") & "'"

        ' Each builder is reset so no text from an earlier run is appended to.
        SQL0 = ""
        SQL = ""
        SQ1 = ""
        SQ2 = ""
        SQ3 = ""
        SQ31 = ""
        SQ4 = ""
        SQ5 = ""
        Dim R7 As Integer
        R7 = IIf(RBB2B.Checked = True, 1, 0)
        SQL0 = "Select a.*,kithist1.txndt txndta ,dbo.getgstbillnoservice(" & M_COMPANY & ", kithist1.sno ,kithist1.txndt , 1 ,kithist1.outlet) invnoa,"
        SQL0 = SQL0 & "(select sum(rate*qty) from kithist where kithist1.bno=kithist.bno) taxablea,(select sum(st) from kithist where kithist1.bno=kithist.bno) taxa,(select sum(amount) from phhist where cno=phone.cno) taxableb,phone.stamt taxb,"
        SQL0 = SQL0 & "kithist1.finalamt finalamta,phone.txndt txndtb,dbo.getgstbillnoservice(" & M_COMPANY & ", phone.sno, phone.txndt, 2, phone.outlet) invnob,"
        SQL0 = SQL0 & "phone.finalamt finalamtb ,roomdues.txndt txndtc,roomdues.amount from("
        SQL0 = SQL0 & "select gno, cno,[Invoice Number],[Invoice date],"
        SQL0 = SQL0 & " [Invoice Value],[Taxable Value], tax = lt from  "
        SQL0 = SQL0 & " ( select gno,cno, dbo.getgstbillno(1, bno,txndt,'N') [Invoice Number],"
        SQL0 = SQL0 & "Replace(Convert(varchar(20), txndt, 106),' ','-') [Invoice date], [Invoice Value], [Taxable Value]=amt, lt"
        SQL0 = SQL0 & " from ( select min(gno) gno,cno, min(txndt) txndt, min(bno) bno,min(spldiscount+foodbill) spl,sum(amt) amt,sum(lt) lt,"
        SQL0 = SQL0 & " min([Invoice Value]) [Invoice Value] from( select   billhist.gno, billhist1.*, billhist.total, billhist.lrate, billhist.rent +"
        SQL0 = SQL0 & " billhist.extrabed + billhist.food - billhist.discount amt, billhist.lt lt , exbedgst, foodgst, ISNULL((SELECT SUM(AMOUNT) FROM ROOMDUES WHERE GNO in"
        SQL0 = SQL0 & " (select min(gno) gno from billhist where cno=billhist1.cno)),0)+ (select sum(total) from billhist where billhist.cno=billhist1.cno)"
        SQL0 = SQL0 & " + spldiscount+foodbill  [Invoice Value] From billhist1 Join billhist On billhist1.cno=billhist.cno  "
        SQL0 = SQL0 & " Where billhist1.company = " & M_COMPANY & " And billhist1.split ='N'  and billhist1.gstin " & IIf(RBB2B.Checked = True, "<> ''", "=''")
        SQL0 = SQL0 & "  And DateDiff(d,'1/1/2000',billhist1.txndt) between "
        SQL0 = SQL0 & " DateDiff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, " dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, " dd MMM yyyy") & "') ) aa  group by cno, lrate"
        SQL0 = SQL0 & ") b  ) bb where  [Taxable Value] <>0) a "
        SQL0 = SQL0 & "Left Join kithist1 on kithist1.gno=a.gno And kithist1.split='N' AND KITHIST1.OUTLET IN (SELECT CODE FROM OUTLET WHERE CHANNEL IN (SELECT CHANNEL FROM RESTCO WHERE COMPANY=" & M_COMPANY & ")) "
        SQL0 = SQL0 & " Left Join phone on phone.gno=a.gno And PHONE.split='N' AND PHONE.OUTLET IN (SELECT OUTLET FROM PHOUTLET WHERE COMPANY=" & M_COMPANY & ")"
        SQL0 = SQL0 & " Left Join roomdues on roomdues.gno=a.gno and roomdues.company=" & M_COMPANY & " order by datediff(d,'1/1/2000',[invoice date]),[Invoice number]"
        SQL = SQL0
        ' The outer select left-joins restaurant bills, phone bills and room dues onto each
        ' grouped row, so guests with no such charges still appear, with nulls. A guest with 2
        ' matching restaurant bills and 3 phone bills yields 6 rows. The per-bill taxable and tax
        ' sums come from correlated subqueries on kithist and phhist.
        SQL = "Select a.*,kithist1.txndt txndta ,dbo.getgstbillnoservice(1, kithist1.sno ,kithist1.txndt , 1 ,kithist1.outlet) invnoa, (select sum(rate*qty) from kithist where kithist1.bno=kithist.bno) taxablea,(select sum(st) from kithist where kithist1.bno=kithist.bno) taxa,(select sum(amount) from phhist where cno = phone.cno) taxableb,phone.stamt taxb,kithist1.finalamt finalamta,phone.txndt txndtb,dbo.getgstbillnoservice(1, phone.sno, phone.txndt, 2, phone.outlet) invnob,phone.finalamt finalamtb,roomdues.amount from "
        ' Derived table a groups by cno and lrate. Style 106 gives "dd Mon yyyy", and Replace
        ' turns it into "dd-Mon-yyyy". Invoice Value is room dues of the lowest gno for the cno (0
        ' via ISNULL) plus summed totals plus min(foodbill - spldiscount). For example, 500 + 3000
        ' + (200 - 100) = 3600.
        SQL = SQL & "(select min(gno) gno,Replace(Convert(varchar(20), min(billhist1.txndt), 106),' ','-') [Invoice Date],billhist1.cno, lrate, dbo.getgstbillno(1, min(bno),min(billhist1.txndt),'N')  [Invoice Number],ISNULL((SELECT SUM(AMOUNT) FROM ROOMDUES WHERE GNO In (Select min(gno) gno from billhist where cno = billhist1.cno)),0)+ sum(total) +min(-spldiscount+foodbill) [Invoice Value],sum(rent + billhist.extrabed + billhist.food - discount) [Taxable Value],sum(billhist.lt) tax,sum(exbedgst) exbedgst,sum(foodgst) foodgst from billhist Join billhist1 on billhist.cno=billhist1.cno And "
        ' B2B keeps rows with a non-empty gstin, and B2C keeps rows with an empty one. Dates are
        ' compared as whole-day counts from 1/1/2000, so time of day is ignored and BETWEEN
        ' includes both end days.
        SQL = SQL & " billhist1.company = " & M_COMPANY & " And billhist1.split ='N'  and billhist1.gstin " & IIf(RBB2B.Checked = True, "<> ''", "=''") & "  And DateDiff(d,'1/1/2000',billhist1.txndt) between  DateDiff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, " dd MMM yyyy") & "') And DateDiff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, " dd MMM yyyy") & "')"
        SQL = SQL & " group by billhist1.cno, lrate ) a "
        ' Restaurant bills match any gno billed under the same cno, limited to outlets whose
        ' channel belongs to the company.
        SQL = SQL & " Left Join kithist1 on kithist1.gno in (select gno from billhist where billhist.cno=a.cno)  And kithist1.split='N' AND KITHIST1.OUTLET IN "
        SQL = SQL & " (SELECT CODE FROM OUTLET WHERE CHANNEL IN (SELECT CHANNEL FROM RESTCO WHERE COMPANY=" & M_COMPANY & "))  "
        ' Phone bills match the same way, limited to outlets listed in PHOUTLET for the company.
        SQL = SQL & " Left Join phone on phone.gno in (select gno from billhist where billhist.cno=a.cno)  And PHONE.split='N' AND PHONE.OUTLET IN "
        ' Room dues join only on a.gno, the lowest gno of the group. Rows sort by invoice day,
        ' then by invoice number as text.
        SQL = SQL & " (SELECT OUTLET FROM PHOUTLET WHERE COMPANY=" & M_COMPANY & ") Left Join roomdues on roomdues.gno=a.gno And roomdues.company=" & M_COMPANY & " order by datediff(d,'1/1/2000',[invoice date]),[Invoice number]"
        SQL = SQL
    End Sub


    Private Sub Frm_GST1Addon_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The form is re-maximized every time it is activated, not just on first show.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GST1Addon_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Me.Dispose()
    End Sub

    Private Sub Frm_GST1Addon_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
