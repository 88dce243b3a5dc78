-- Views, stored procedures, functions and triggers of the main database. Each is dropped and created again by the upgrade.
-- Every name that 006 calls with exec or dbo. is here; the comment line above each names its callers.
-- Balances: glprimld.balance holds credit minus debit (a negative balance is Dr, as the ledger forms print it), kept by trigger updtbal on vouchers.
GO
-- findfy: the financial year (finyear.fy) that a date of a company falls in; callers: getbalance, Frm_* fy lookups.
CREATE FUNCTION findfy (@company int, @dt datetime)
RETURNS int
AS
BEGIN
DECLARE @fy int
SELECT @fy = max(fy) FROM finyear WHERE company = @company AND [date] <= @dt
RETURN isnull(@fy, 0)
END
GO
-- getbalance: balance of an account of a company on a date (opening balance of its year plus its vouchers up to the date); callers: Frm_CashBankBook-style lists (case when dbo.getbalance(company,cgp_actno,date) < 0 then ... Dr).
CREATE FUNCTION getbalance (@company int, @actno int, @dt datetime)
RETURNS money
AS
BEGIN
DECLARE @fy int, @bal money
SET @fy = dbo.findfy(@company, @dt)
SELECT @bal = isnull(sum(opgbal), 0) FROM glprimld WHERE company = @company AND fy = @fy AND cgp_actno = @actno
SELECT @bal = @bal + isnull(sum(CASE WHEN amttyp = 'C' THEN amt ELSE -amt END), 0) FROM vouchers WHERE company = @company AND fy = @fy AND actnum = @actno AND txndt <= @dt
RETURN @bal
END
GO
-- getbalancefast: balance of an account in a financial year up to a date; callers: Frm_Trial and ledger lists (dbo.getbalancefast(cgp_actno,date,fy)).
CREATE FUNCTION getbalancefast (@actno int, @dt datetime, @fy int)
RETURNS money
AS
BEGIN
DECLARE @bal money
SELECT @bal = isnull(sum(opgbal), 0) FROM glprimld WHERE fy = @fy AND cgp_actno = @actno
SELECT @bal = @bal + isnull(sum(CASE WHEN amttyp = 'C' THEN amt ELSE -amt END), 0) FROM vouchers WHERE fy = @fy AND actnum = @actno AND txndt <= @dt
RETURN @bal
END
GO
-- getlic1, getlic2, getlic3: the licence lines printed on a company's bills, from the latest companylic row in force on the date (Frm_LIC keeps them); callers: ModuleBill2.vb, Modulenew.vb, Module4.GSTBillReport.vb.
CREATE FUNCTION getlic1 (@company int, @dt datetime)
RETURNS varchar(100)
AS
BEGIN
RETURN isnull((SELECT TOP 1 lic1 FROM companylic WHERE company = @company AND fromdate <= @dt ORDER BY fromdate DESC), '')
END
GO
CREATE FUNCTION getlic2 (@company int, @dt datetime)
RETURNS varchar(100)
AS
BEGIN
RETURN isnull((SELECT TOP 1 lic2 FROM companylic WHERE company = @company AND fromdate <= @dt ORDER BY fromdate DESC), '')
END
GO
CREATE FUNCTION getlic3 (@company int, @dt datetime)
RETURNS varchar(100)
AS
BEGIN
RETURN isnull((SELECT TOP 1 lic3 FROM companylic WHERE company = @company AND fromdate <= @dt ORDER BY fromdate DESC), '')
END
GO
-- updtbal: keeps glprimld.balance, ltxndt and the monthly debits and credits (debit1..12, credit1..12 by the month of txndt) for the accounts that vouchers are posted to, removed from or changed on; Main1 refuses to start without it.
CREATE TRIGGER updtbal ON vouchers AFTER INSERT, UPDATE, DELETE
AS
SET NOCOUNT ON
UPDATE glprimld SET balance = balance - isnull((SELECT sum(CASE WHEN d.amttyp = 'C' THEN d.amt ELSE -d.amt END) FROM deleted d WHERE d.company = glprimld.company AND d.fy = glprimld.fy AND d.actnum = glprimld.cgp_actno), 0)
WHERE EXISTS (SELECT * FROM deleted d WHERE d.company = glprimld.company AND d.fy = glprimld.fy AND d.actnum = glprimld.cgp_actno)
UPDATE glprimld SET balance = balance + isnull((SELECT sum(CASE WHEN i.amttyp = 'C' THEN i.amt ELSE -i.amt END) FROM inserted i WHERE i.company = glprimld.company AND i.fy = glprimld.fy AND i.actnum = glprimld.cgp_actno), 0),
ltxndt = (SELECT max(i.txndt) FROM inserted i WHERE i.company = glprimld.company AND i.fy = glprimld.fy AND i.actnum = glprimld.cgp_actno)
WHERE EXISTS (SELECT * FROM inserted i WHERE i.company = glprimld.company AND i.fy = glprimld.fy AND i.actnum = glprimld.cgp_actno)
IF object_id('tempdb..#flow') IS NOT NULL DROP TABLE #flow
SELECT company, fy, actnum, month(txndt) AS m, CASE WHEN amttyp = 'C' THEN 0 ELSE amt END AS dr, CASE WHEN amttyp = 'C' THEN amt ELSE 0 END AS cr INTO #flow FROM inserted
INSERT INTO #flow SELECT company, fy, actnum, month(txndt), CASE WHEN amttyp = 'C' THEN 0 ELSE -amt END, CASE WHEN amttyp = 'C' THEN -amt ELSE 0 END FROM deleted
UPDATE glprimld SET debit1 = isnull(debit1, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 1 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit1 = isnull(credit1, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 1 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), debit2 = isnull(debit2, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 2 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit2 = isnull(credit2, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 2 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0),
debit3 = isnull(debit3, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 3 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit3 = isnull(credit3, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 3 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), debit4 = isnull(debit4, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 4 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit4 = isnull(credit4, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 4 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0),
debit5 = isnull(debit5, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 5 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit5 = isnull(credit5, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 5 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), debit6 = isnull(debit6, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 6 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit6 = isnull(credit6, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 6 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0),
debit7 = isnull(debit7, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 7 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit7 = isnull(credit7, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 7 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), debit8 = isnull(debit8, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 8 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit8 = isnull(credit8, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 8 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0),
debit9 = isnull(debit9, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 9 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit9 = isnull(credit9, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 9 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), debit10 = isnull(debit10, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 10 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit10 = isnull(credit10, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 10 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0),
debit11 = isnull(debit11, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 11 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit11 = isnull(credit11, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 11 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), debit12 = isnull(debit12, 0) + isnull((SELECT sum(dr) FROM #flow f WHERE f.m = 12 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0), credit12 = isnull(credit12, 0) + isnull((SELECT sum(cr) FROM #flow f WHERE f.m = 12 AND f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno), 0)
WHERE EXISTS (SELECT * FROM #flow f WHERE f.company = glprimld.company AND f.fy = glprimld.fy AND f.actnum = glprimld.cgp_actno)
DROP TABLE #flow
GO
-- spcu: brings the chart entry of an account (or the whole chart, called without one) into glprimld for every company and financial year: adds the missing ledger and renews its description and flags (group 7, profit & loss, is a revenue account: al 'Z'); callers: Form1.UpDtChart (003), Frm_Chart.vb:195.
CREATE PROCEDURE spcu @actno int = NULL
AS
SET NOCOUNT ON
INSERT INTO glprimld (company, fy, cgp_actno, cgp_desc, flag, tdno, asset, onac, grp, al, permit, opgbal, balance)
SELECT f.company, f.fy, c.cgp_actno, c.cgp_desc, c.flag, c.tdno, c.asset, c.onac, c.grp, CASE WHEN c.grp = 7 THEN 'Z' ELSE '' END, c.permit, 0, 0
FROM chart c CROSS JOIN finyear f
WHERE (@actno IS NULL OR c.cgp_actno = @actno)
AND NOT EXISTS (SELECT * FROM glprimld g WHERE g.company = f.company AND g.fy = f.fy AND g.cgp_actno = c.cgp_actno)
UPDATE glprimld SET cgp_desc = c.cgp_desc, flag = c.flag, tdno = c.tdno, asset = c.asset, onac = c.onac, grp = c.grp, al = CASE WHEN c.grp = 7 THEN 'Z' ELSE '' END, permit = c.permit
FROM chart c WHERE glprimld.cgp_actno = c.cgp_actno AND (@actno IS NULL OR c.cgp_actno = @actno)
IF @@ERROR <> 0 RAISERROR('Error in updating Ledger from Chart', 16, 1)
GO
-- checksystems: answers cnt 1 for a blank computer name, cnt 2 for a computer not registered in systems or when systems holds more than the allowed count, cnt 0 only for a registered computer within the count; caller: Module1.StartupChecks.vb Main2 (encoded computer name, G_AllowedatServer).
CREATE PROCEDURE checksystems @cname varchar(200), @allowed int = 0
AS
SET NOCOUNT ON
IF ltrim(rtrim(isnull(@cname, ''))) = '' SELECT 1 AS cnt
ELSE IF NOT EXISTS (SELECT * FROM systems WHERE rtrim(cname) = rtrim(@cname)) SELECT 2 AS cnt
ELSE IF (SELECT count(*) FROM systems) > @allowed SELECT 2 AS cnt
ELSE SELECT 0 AS cnt
GO
-- spupdusr: records the logged-in user on this computer's comuser row (user name, version, user number); refuses a blank computer name with an error; caller: Module1.LoadSettings.vb Main1.
CREATE PROCEDURE spupdusr @usernm varchar(100), @version varchar(50), @inet int = 0, @userno int = 0, @p5 int = 0, @sessionid varchar(100) = '', @computer varchar(100) = ''
AS
SET NOCOUNT ON
IF ltrim(rtrim(isnull(@computer, ''))) = ''
BEGIN
RAISERROR('Computer name is blank', 16, 1)
RETURN
END
IF NOT EXISTS (SELECT * FROM comuser WHERE computer = @computer AND [host_id] = host_id())
INSERT INTO comuser (computer, usernm, userno, version_no, inet, sessionid, [host_id]) VALUES (@computer, @usernm, @userno, @version, @inet, @sessionid, host_id())
ELSE
UPDATE comuser SET usernm = @usernm, userno = @userno, version_no = @version, chktime = getdate() WHERE computer = @computer AND [host_id] = host_id()
GO
-- sptbrs_v1: one row per reserved room line (sptbrs1) with its reservation (sptbrs), company shown as the gcompany name, the food plan's name (fptypename, gfoodplan); read by the reservation registers (Frm_Reserve_Reg, Frm_ExpectedArrivals, ModuleSMS).
CREATE VIEW sptbrs_v1 AS
SELECT r.[ctrlno], r.[add1], r.[add2], r.[add3], r.[address], r.[advanceadjd], r.[advancerecd], r.[arrivaldate], r.[bookedby], r.[bookingdate], r.[cancelledon], r.[channel], r.[channelamt], r.[city], r.[commgst], r.[commgstrate], r.[commission], r.[commrate], r.[commtcs], r.[commtcsrate], r.[commtds], r.[commtdsrate], r.[departuredate], r.[details], r.[email], r.[emailsent], r.[extrabedalloted], r.[extrabedcharges], r.[extrabeds], r.[fax], r.[gstin], r.[ischannel], r.[mktmgr], r.[name], r.[phone], r.[pickup], r.[pickupfltno], r.[pickupinstrn], r.[pickupstation], r.[pickuptime], r.[pin], r.[refundamount], r.[renttype], r.[sms1time], r.[smssent], r.[smssent1], r.[smstime], r.[staahid], r.[state], r.[tent_upto], r.[tent_user], r.[tentative], r.[status], r.[noshow], r.[pickupdriver], r.[pickupsenttime], r.[pickuptaxino], r.[glactno], r.[usernm], r.[autobillamt], d.[myctrlno], d.[arrivedrooms], d.[cancelledrooms], d.[fptype], d.[lttype], d.[noofrooms], d.[rent], d.[roomtype], d.[rent1], d.[rent2], d.[discount], d.[sc], d.[food], d.[extrabed], d.[rentagreed], (SELECT TOP 1 name FROM gfoodplan WHERE plantype = d.fptype) AS [fptypename], (SELECT TOP 1 name FROM gcompany WHERE comno = r.company) AS [company]
FROM sptbrs r JOIN sptbrs1 d ON d.ctrlno = r.ctrlno
GO
-- sptbrooms_v: the rooms blocked for each reserved room line, with the line and its reservation dates; read by Frm_Reservation (FindStatus, GridBlock_Click) and the room availability checks.
CREATE VIEW sptbrooms_v AS
SELECT b.[myctrlno], b.[rno], b.[status1], room.[rnoa], d.[ctrlno], d.[roomtype], d.[noofrooms], d.[arrivedrooms], d.[cancelledrooms], r.[arrivaldate], r.[departuredate]
FROM sptbrooms b JOIN sptbrs1 d ON d.myctrlno = b.myctrlno JOIN sptbrs r ON r.ctrlno = d.ctrlno LEFT JOIN room ON room.rno = b.rno
GO
-- co_rest_ol: each restaurant outlet with its company (cocode), channel (rcode), name (olname), KOT date (billdate) and its billing settings; read by the billing and KOT screens (Frm_KitchenNEW, Frm_FlexiRateBillingNEW, Frm_F12Sales, ...) and the main windows' permission checks.
CREATE VIEW co_rest_ol AS
SELECT o.[code] AS [ocode], o.[name] AS [olname], o.[company] AS [cocode], o.[channel] AS [rcode], o.[kotdate] AS [billdate], o.[code], o.[name], o.[company], o.[channel], o.[autokot], o.[billprefix], o.[comno], o.[directtokitchen], o.[duplicate], o.[g_autobilloutlet], o.[g_cutter], o.[g_staxincl], o.[norate], o.[onepercent], o.[roundoff], o.[saletaxno], o.[sc_door], o.[sc_room], o.[sc_table], o.[scrate], o.[scset], o.[servicetax], o.[stset], o.[sttableno], o.[vatname], o.[vatonst], o.[sac], o.[lux], o.[throco1], o.[scwithhotelbill], o.[freefoodvouching], o.[guestdetails]
FROM outlet o
GO
-- guest_view_adv: each advance receipt with its guest (name, eno, room), company name (coname) and card details; read by Frm_AdvInd, Frm_AdvRegister and the MIS collections.
CREATE VIEW guest_view_adv AS
SELECT a.[cno], a.[company], a.[gno], a.[narration], g.[rno], a.[split], a.[txndt], c.[name] AS [coname], a.[ano], a.[amount], a.[mop], a.[usernm], g.[name], g.[eno], a.[crcardnum], a.[crcardname], a.[crcardbank]
FROM advance a LEFT JOIN guest g ON g.gno = a.gno LEFT JOIN company c ON c.company = a.company
GO
-- kit_room1: the restaurant bills put on a room (kithist1, pmode 2) by outlet, their amount split into items (qtyrate), taxes, service charge and round off; read by Frm_GrpExtras, Frm_Checkout, Frm_GuestDues2.
CREATE VIEW kit_room1 AS
SELECT k.[gno], o.[name], isnull(k.[finalamt], 0) - isnull(k.[servicetax], 0) - isnull(k.[cess], 0) - isnull(k.[scamt], 0) - isnull(k.[roamt], 0) AS [qtyrate], isnull(k.[servicetax], 0) + isnull(k.[cess], 0) AS [tax], isnull(k.[scamt], 0) AS [scamt], isnull(k.[roamt], 0) AS [roamt], k.[split]
FROM kithist1 k LEFT JOIN outlet o ON o.code = k.outlet WHERE k.pmode = 2
GO
-- ph_room1: the Service B bills put on a room (phone, pmode 2) by outlet, and the exchange's calls put on a room (epbx.gno) as TELEPHONE; read by Frm_GrpExtras, Frm_Checkout, Frm_GuestDues2.
CREATE VIEW ph_room1 AS
SELECT p.[gno], o.[name], isnull(p.[finalamt], 0) AS [amt], p.[split] FROM phone p LEFT JOIN phoutlet o ON o.outlet = p.outlet WHERE p.pmode = 2
UNION ALL SELECT e.[gno], 'TELEPHONE', isnull(e.[amount], 0), 'N' FROM epbx e WHERE isnull(e.[gno], 0) <> 0
GO
-- billview: each room bill (billhist1) with its bill register number (brno, as guest.brno) and its company's name (compname); read by Frm_BillFormat3 (the bills of the chosen guest, by cno).
CREATE VIEW billview AS
SELECT h.[cno], h.[bno], convert(int, h.[brno]) AS [brno], (SELECT TOP 1 g.[gno] FROM guest g WHERE g.brno = h.brno) AS [gno], h.[company], h.[split], c.[name] AS [compname], h.[txndt], h.[total1]
FROM billhist1 h LEFT JOIN company c ON c.company = h.company
GO
-- bhtot: each room bill (billhist1) with the total of its day lines (billhist, under the main bill's cno); read with billhist1 by Frm_GuestFrq and the bill prints (Module4.GSTBillReport, Modulenew, ModuleCreateBill).
CREATE VIEW bhtot AS
SELECT h.[cno], isnull(sum(b.[total]), 0) AS [total] FROM billhist1 h LEFT JOIN billhist b ON b.cno = h.cno GROUP BY h.cno
GO
-- guest_view1: each guest (guest) with the name of the guest's company (gcompany); read by MIS Reports' Check Ins and Occupancy Chart (Frm_MIS.ReportGrid, its print Frm_MIS.RunReports, through Frm_MIS's VIEW).
CREATE VIEW guest_view1 AS
SELECT g.*, c.[name] AS [gcompany] FROM guest g LEFT JOIN gcompany c ON c.comno = g.company
GO
-- ledger: each voucher line (vouchers) of an account with its company, year, date, narration (partic) and amount as debit or credit; txnno is the line's ctrlno, which Transfer of Entries (Frm_BalanceTrFr) lists and passes to sptcac_single.
CREATE VIEW ledger AS
SELECT v.[company], v.[fy], v.[actnum], v.[grno], v.[ctrlno] AS [txnno], v.[txndt], v.[partic], CASE WHEN v.[amttyp] = 'D' THEN v.[amt] ELSE 0 END AS [debit], CASE WHEN v.[amttyp] = 'C' THEN v.[amt] ELSE 0 END AS [credit] FROM vouchers v
GO
-- acclogdup: the access log's entries (acclog), read by Access Log Analysis switched from ORG to DUP (Frm_AcclogReader).
CREATE VIEW acclogdup AS
SELECT [computer], [gno], [narration], [txntrace], [txntype], [username], [usernm], [txndt] FROM acclog
GO
-- kititem: each line of a raised restaurant bill (kithist) with its bill (kithist1: outlet, mode, serial, date and its day dtd), its item's name (iname) and group (grp, grpname) from kitmast/kitprime/kitgroup and its amount (qty by rate); read by the KOTs printed at billing (Module3.AutoCutBill, Module3.TaxLookupsAndPrints, Module3dotnet) and the sale adjustments (Frm_SaleAdjust, Frm_SaleAdjust1).
CREATE VIEW kititem AS
SELECT h.[bno], k.[outlet], k.[pmode], k.[sno], k.[txndt], convert(varchar(10), k.[txndt], 112) AS [dtd], h.[code], h.[name], p.[name] AS [iname], h.[preference], p.[grp], g.[name] AS [grpname], h.[qty], h.[rate], h.[tax], isnull(h.[qty], 0) * isnull(h.[rate], 0) AS [amt]
FROM kithist h JOIN kithist1 k ON k.bno = h.bno LEFT JOIN kitmast m ON m.code = h.code AND m.outlet = k.outlet LEFT JOIN kitprime p ON p.icode = m.icode LEFT JOIN kitgroup g ON g.code = p.grp
GO
-- roomduesvcon: the dues of rooms checked out to a room (roomdues), by the guest whose bill took them and the company; the settlement puts them on the main bill (split N); read by the bill prints (Module4.GSTBillReport, Modulenew).
CREATE VIEW roomduesvcon AS
SELECT [gno], isnull([amount], 0) AS [amount], [company], 'N' AS [split] FROM roomdues
GO
-- roomduesbh1: each room bill (billhist1) with the room dues that came onto it (roomduesvcon of its guests, company and split; 0 when none); read with bhtot by the bills' consolidation lists (ModuleCreateBill, Module4.GSTBillReport, Modulenew).
CREATE VIEW roomduesbh1 AS
SELECT h.[cno], isnull((SELECT sum(r.[amount]) FROM roomduesvcon r WHERE r.company = h.company AND r.split = h.split AND r.gno IN (SELECT g.gno FROM guest g WHERE g.brno = h.brno)), 0) AS [roomdues] FROM billhist1 h
GO
-- ph_mis: each Service B bill (phone) with its outlet's name and company (phoutlet), its mode (pmode: 1 cash, 2 room, 3 bill receivable, 4 GL, 5 card, 6 complementary) and amount; read by the day's collections (Frm_MIS.ReportGrid, its print Frm_MIS.RunReports, ModuleSMS CollectionSMS).
CREATE VIEW ph_mis AS
SELECT p.[outlet], o.[name], o.[company], p.[pmode] AS [mop], isnull(p.[finalamt], 0) AS [amount], p.[txndt] FROM phone p LEFT JOIN phoutlet o ON o.outlet = p.outlet
GO
-- onacrc: each on-account receipt, which Frm_OnAcRc posts as a voucher: the party's credit line on an on-account account (onac O or S, as Frm_OnAcReg reads them) whose voucher debits cash (mop 1) or a bank (flag 29: mop 3, DD/cheque); onacrcno is the journal (grno), txnglno the party; read by the day's collections (Frm_MIS.ReportGrid, Frm_MIS.RunReports, ModuleSMS CollectionSMS) and frm_mis2's collection report.
CREATE VIEW onacrc AS
SELECT v.[ctrlno], v.[company], v.[fy], v.[grno] AS [onacrcno], v.[actnum] AS [txnglno], v.[user] AS [username], CASE WHEN d.[actnum] = 1 THEN 1 ELSE 3 END AS [mop], v.[amt] AS [amount], '' AS [crbank], '' AS [crname], '' AS [crnum], v.[partic] AS [details], v.[txndt]
FROM vouchers v JOIN glprimld g ON g.company = v.company AND g.fy = v.fy AND g.cgp_actno = v.actnum
JOIN vouchers d ON d.company = v.company AND d.fy = v.fy AND d.grno = v.grno AND d.amttyp = 'D' JOIN glprimld b ON b.company = d.company AND b.fy = d.fy AND b.cgp_actno = d.actnum
WHERE v.amttyp = 'C' AND g.onac IN ('O', 'S') AND (d.actnum = 1 OR b.flag = 29)
GO
-- bnqadv_mis: each banquet advance (banqadv; mop 0 cash, 1 card, 2 bill receivable, 3 GL) with its banquet's party (bnqname) and company; read by the day's collections (Frm_MIS.ReportGrid, Frm_MIS.RunReports, ModuleSMS CollectionSMS).
CREATE VIEW bnqadv_mis AS
SELECT a.[advrno], b.[name] AS [bnqname], b.[company], a.[mop], a.[amount], a.[txndt] FROM banqadv a JOIN banquet b ON b.ctrlno = a.bnqctrlno
GO
-- sptbrs_rn: the reservations' no-show receipts (sptbrs_noshow, type 1, with their mode) and advance refunds (sptbrs_refund, type 2, paid in cash), by reservation (ctrlno1); read by the day's collections (Frm_MIS.ReportGrid, Frm_MIS.RunReports, ModuleSMS CollectionSMS).
CREATE VIEW sptbrs_rn AS
SELECT n.[ctrlno] AS [ctrlno1], 0 AS [glactno], n.[mop], n.[amount], n.[txndt], 1 AS [type] FROM sptbrs_noshow n
UNION ALL SELECT r.[ctrlno], 0, 1, r.[amount], r.[txndt], 2 FROM sptbrs_refund r
GO
-- room_guest: each occupied room (room.gno) with its guest, as Module1's Room_guest spells it: the room's group (grpname), the guest's quick check-in flag and check-in time; read by the group settlement's checks of the group's rooms (Frm_FinalPayment) and Edit This Chalan's rooms (Frm_ChalanEdit).
CREATE VIEW room_guest AS
SELECT r.[rnoa], r.[rno], r.[gno], g.[name], r.[grpname], g.[qcheck], g.[ci_date] FROM guest g JOIN room r ON r.gno = g.gno
GO
-- co_rest_ol1: each restaurant outlet with its company (cocode, coname, address, phone) and channel (rcode, chname), its GST number (saletaxno) and the bill's footer lines (line1, line2, printed when not blank); read by the bill prints (Module3.AutoCutBill PrintAutoCutDMP, Module3dotnet, Module31DotNetKOT), Frm_KOT_Final, Frm_KOT_Pymt, Frm_ManagerReport, Frm_SaleAdjust1, frm_mis2.
CREATE VIEW co_rest_ol1 AS
SELECT o.[code] AS [ocode], o.[name] AS [olname], o.[company] AS [cocode], c.[name] AS [coname], o.[channel] AS [rcode], r.[name] AS [chname], c.[add1], c.[add2], c.[city], c.[phone], o.[saletaxno], o.[line1], o.[line2]
FROM outlet o LEFT JOIN company c ON c.company = o.company LEFT JOIN restco r ON r.channel = o.channel
GO
-- tt_chalan_ol: each travel desk chalan with its desk (olname) and the desk's company (company, coname and its address, phone and GSTIN); read by the ticketing chalan's print (Frm_Chalan2).
CREATE VIEW tt_chalan_ol AS
SELECT c.*, o.[name] AS [olname], o.[company], co.[name] AS [coname], co.[add1] AS [coadd1], co.[add2] AS [coadd2], co.[add3] AS [coadd3], co.[city] AS [cocity], co.[phone] AS [cophone], co.[gstin] AS [cogstin]
FROM chalan c JOIN toutlet o ON o.outlet = c.outlet LEFT JOIN company co ON co.company = o.company
GO
-- kitsale31: one row per line of a raised restaurant bill (kithist) with its bill's header (kithist1), the room guest's title and name and the waiter's name; read by the bill prints (Module3.AutoCutBill PrintAutoCutDMP, Module3.TaxLookupsAndPrints, Module3dotnet, Module31DotNetKOT).
CREATE VIEW kitsale31 AS
SELECT k.[bno], k.[outlet], k.[sno], k.[txndt], k.[txntime], k.[tno], k.[ptype], k.[gno], k.[crname], k.[gstin], k.[wno], k.[pax], k.[roamt], k.[scamt], k.[servicetax], k.[cess], k.[ppcouponamt], k.[drate],
g.[address], g.[name] AS [guestname], (SELECT TOP 1 name FROM waiter WHERE code = k.wno) AS [waiter],
h.[kot], m.[icode], h.[name], p.[name] AS [iname], p.[hsn], h.[qty], h.[rate], h.[strate], h.[tax], h.[discount], h.[st] AS [st1], h.[cess] AS [cess1], h.[sc] AS [sc1], h.[cess2]
FROM kithist h JOIN kithist1 k ON k.bno = h.bno LEFT JOIN guest g ON g.gno = k.gno LEFT JOIN kitmast m ON m.code = h.code AND m.outlet = k.outlet LEFT JOIN kitprime p ON p.icode = m.icode
GO
-- kitmast_v: each outlet's menu item (kitmast) with its item's name, group, class and tax details (kitprime), as Frm_EditKOT spells it out; read by Frm_EditKOT, Frm_KOTTransfer, Frm_TouchFinal, Frm_Settings, Frm_SaleAdjust, ...
CREATE VIEW kitmast_v AS
SELECT kitmast.outlet, kitmast.code, kitmast.rate, kitmast.tax, kitmast.notaxcategory, kitmast.rate1, kitmast.rate2, kitmast.status, kitmast.icode, kitprime.name, kitprime.class, kitprime.grp, kitprime.rcode, kitprime.subclass, kitprime.norate, kitprime.shcode, kitprime.preference, kitprime.shcodeud, kitprime.hsn, kitprime.taxorgst
FROM kitmast INNER JOIN kitprime ON kitmast.icode = kitprime.icode
GO
-- currentkot_v11: each unbilled KOT line (currentkot; cur_bno is its interim bill) with its item's name, group and group name (kitmast, kitprime, kitgroup), its waiter's name (waiter and wname, as kitsale31 gives it to the bill print; the code in wno), its outlet's name (olname), print settings and company (cocode, coname, address) and channel (chname); read by Frm_KOT_Final (Grid2, Show Bill), Frm_KOT_Pymt, Frm_TouchSettle and the KOT and interim bill prints (Module3.AutoCutBill, Module3.TaxLookupsAndPrints, Module31DotNetKOT, Module3dotnet).
CREATE VIEW currentkot_v11 AS
SELECT c.[kotctrlno], c.[outlet], c.[kot], c.[code], c.[qty], c.[rate], c.[strate], c.[tax], c.[pend_type], c.[pend_code], c.[bno], c.[bno] AS [cur_bno], c.[billtime], (SELECT TOP 1 name FROM waiter WHERE code = c.waiter) AS [waiter], c.[waiter] AS [wno], c.[drate], c.[damt], c.[scrate], c.[scamt], c.[roamt], c.[ratetype], c.[sno], c.[sqno], c.[nett], c.[txndt], c.[preference], c.[servicetax], c.[cess], c.[cess1], c.[cess2], c.[cess21], c.[st1], c.[sc1], c.[ppcouponamt], c.[packingchgs], c.[kotconstant],
p.[name], p.[name] AS [iname], p.[grp], g.[name] AS [grpname], (SELECT TOP 1 name FROM waiter WHERE code = c.waiter) AS [wname],
o.[name] AS [olname], o.[sttableno], o.[infoline], o.[infolinedetail], o.[nokotaddress], o.[company] AS [cocode], co.[name] AS [coname], co.[add1], co.[add2], co.[city], co.[phone], (SELECT TOP 1 name FROM restco WHERE channel = o.channel) AS [chname]
FROM currentkot c LEFT JOIN kitmast m ON m.code = c.code AND m.outlet = c.outlet LEFT JOIN kitprime p ON p.icode = m.icode LEFT JOIN kitgroup g ON g.code = p.grp
LEFT JOIN outlet o ON o.code = c.outlet LEFT JOIN company co ON co.company = o.company
GO
-- currentkotname: each running-order line written (the order screen's DoFinal, the touch screens) takes its item's name as the KOT print shows it (kitprime by kitmast.icode), which spkblnew copies to the bill's lines (kithist) and Frm_TouchFinal's bill window lists.
CREATE TRIGGER currentkotname ON currentkot AFTER INSERT
AS
SET NOCOUNT ON
UPDATE currentkot SET name = isnull((SELECT TOP 1 p.name FROM kitmast m JOIN kitprime p ON p.icode = m.icode WHERE m.code = currentkot.code), '')
WHERE kotctrlno IN (SELECT kotctrlno FROM inserted) AND rtrim(isnull(name, '')) = ''
GO
-- randfile: a fresh name for a work table, e.g. T1A2B3C4D; caller: ModuleJALLELIN.vb RandFile (declare @ret_val varchar(10) exec randfile @ret_val out).
CREATE PROCEDURE randfile @ret_val varchar(10) OUTPUT
AS
SET @ret_val = 'T' + left(replace(convert(varchar(36), newid()), '-', ''), 9)
GO
-- spglno: opens a new ledger account (next number above the chart and every account opened so far) for a company and year and returns its number; an account of group 7 (profit & loss) is a revenue account (al 'Z'); callers: Frm_GCompany.vb, Frm_PhOutletOpen.vb, Frm_TA_RatePeriod.vb, Frm_CouponPrePaidNewAccount.vb.
CREATE PROCEDURE spglno @company int, @fy int, @desc varchar(100) = '', @asset varchar(10) = '', @onac varchar(10) = '', @flag int = 0, @grp int = 0, @add1 varchar(500) = '', @add2 varchar(500) = '', @city varchar(100) = '', @phone varchar(100) = '', @email varchar(100) = '', @glactno numeric(18,0) = NULL OUTPUT, @permit varchar(10) = 'N', @gstin varchar(100) = ''
AS
SET NOCOUNT ON
SELECT @glactno = isnull(max(cgp_actno), 0) + 1 FROM glprimld
IF @glactno < 1001 SET @glactno = 1001
INSERT INTO glprimld (company, fy, cgp_actno, cgp_desc, asset, onac, flag, grp, al, add1, add2, city, phone, email, permit, gstin, opgbal, balance)
VALUES (@company, @fy, @glactno, upper(ltrim(rtrim(@desc))), ltrim(rtrim(@asset)), ltrim(rtrim(@onac)), @flag, @grp, CASE WHEN @grp = 7 THEN 'Z' ELSE '' END, @add1, @add2, @city, @phone, @email, @permit, @gstin, 0, 0)
IF @@ERROR <> 0 RAISERROR('Error in opening new GL Account', 16, 1)
GO
-- pbpv1u: posts the voucher lines of a work table (a copy of DUMMYVCH) into vouchers as one group (grno), a new group when @grno is 0, each line numbered (txnno) by its ctrlno; a line settling a bill (chlno_rtxnno, the bill's txnno) takes its amount off the bill's open balance (totamt_balance); updtbal then moves the balances; callers: Frm_VPost_New.Save.vb, Frm_VCH_Edit.vb.
CREATE PROCEDURE pbpv1u @table varchar(100), @channelcode varchar(50) = '', @grno int = 0, @ogrno numeric(18,0) = NULL OUTPUT, @mvchno int = 0, @txntype varchar(10) = '', @user varchar(100) = ''
AS
SET NOCOUNT ON
DECLARE @sql varchar(4000)
IF isnull(@grno, 0) = 0 SELECT @grno = isnull(max(grno), 0) + 1 FROM vouchers
SET @ogrno = @grno
SET @sql = 'insert into vouchers (company,fy,grno,mvchno,channelcode,[user],tmstmp,txndt,actno,actnum,amt,amttyp,partic,payee,billno,billdate_closedate,cashpurchase,chlno_rtxnno,fdrsno,gstin,percentage,seller,sellername,taxtype,totamt_balance,txnno2,txntype) '
+ 'select company,dbo.findfy(company,txndt),' + convert(varchar(20), @grno) + ',' + convert(varchar(20), isnull(@mvchno, 0)) + ',''' + replace(isnull(@channelcode, ''), '''', '''''') + ''',''' + replace(isnull(@user, ''), '''', '''''') + ''',getdate(),txndt,actno,actnum,amt,amttyp,partic,payee,billno,billdate_closedate,cashpurchase,chlno_rtxnno,fdrsno,gstin,percentage,seller,sellername,taxtype,totamt_balance,isnull(txnno2,0),'
+ 'case when ''' + replace(isnull(@txntype, ''), '''', '''''') + '''='''' then txntyp else ''' + replace(isnull(@txntype, ''), '''', '''''') + ''' end from ' + ltrim(rtrim(@table))
EXEC (@sql)
IF @@ERROR <> 0 RAISERROR('Error in posting Vouchers', 16, 1)
UPDATE vouchers SET txnno = ctrlno WHERE grno = @grno AND isnull(txnno, 0) = 0
UPDATE vouchers SET totamt_balance = isnull(totamt_balance, 0) - isnull((SELECT sum(p.amt) FROM vouchers p WHERE p.grno = @grno AND p.chlno_rtxnno = vouchers.txnno AND p.actnum = vouchers.actnum), 0)
WHERE txnno IN (SELECT chlno_rtxnno FROM vouchers WHERE grno = @grno AND isnull(chlno_rtxnno, 0) <> 0)
GO
-- delgrno: removes a posted voucher group of a company and year (updtbal takes its amounts off the balances, the bills it settled are open again) and returns how many lines went; caller: Frm_VCH_Edit.vb (delete, and edit before pbpv1u posts again).
CREATE PROCEDURE delgrno @company int, @fy int, @grno int, @txndt datetime, @out int = NULL OUTPUT
AS
SET NOCOUNT ON
UPDATE vouchers SET totamt_balance = isnull(totamt_balance, 0) + isnull((SELECT sum(p.amt) FROM vouchers p WHERE p.company = @company AND p.fy = @fy AND p.grno = @grno AND p.chlno_rtxnno = vouchers.txnno AND p.actnum = vouchers.actnum), 0)
WHERE txnno IN (SELECT chlno_rtxnno FROM vouchers WHERE company = @company AND fy = @fy AND grno = @grno AND isnull(chlno_rtxnno, 0) <> 0)
DELETE FROM vouchers WHERE company = @company AND fy = @fy AND grno = @grno
SET @out = @@ROWCOUNT
GO
-- getopgbal: balance of an account of a company before a date (Frm_MIS.RunReports.vb passes the next day to get the closing balance); callers: Frm_CashBook.vb, Frm_MIS.RunReports.vb.
CREATE PROCEDURE getopgbal @company int, @txndt datetime, @actno int, @opgbal money = NULL OUTPUT
AS
SET NOCOUNT ON
SET @opgbal = dbo.getbalance(@company, @actno, dateadd(ms, -3, convert(datetime, convert(varchar(11), @txndt, 106))))
GO
-- findperiodvalid: 1 when the period @fdt..@tdt overlaps @fromdate..@todate; caller: blocked rooms lists (blockrooms).
CREATE FUNCTION findperiodvalid (@fdt datetime, @tdt datetime, @fromdate datetime, @todate datetime)
RETURNS int
AS
BEGIN
IF datediff(d, @fromdate, @tdt) >= 0 AND datediff(d, @fdt, @todate) >= 0 RETURN 1
RETURN 0
END
GO
-- mop: the name of a payment mode (0 cash, 1 credit card, 2 bill receivable, 3 GL account, 4 room account), as frm_mis2.vb splits banqadv's; caller: Frm_BNQDisp.vb. advancemop: the name of an advance's mop (advance, sptbrs_ad, sptbrs_noshow: 1 cash, 2 credit card, 3 cheque/DD, 4 GL), as frm_mis2.vb and Frm_AdvInd.vb read them; callers: Frm_MIS.RunReports.vb, Frm_ResAD.vb, Frm_ResNSList.vb. getpmode: the name of a restaurant or service bill's pmode (1 cash, 2 room, 3 bill receivable, 4 GL, 5 card, 6 complementary); callers: Frm_SERVICEB_NARRATION.vb, Frm_ServiceBSalesReport.vb.
CREATE FUNCTION mop (@mop int)
RETURNS varchar(100)
AS
BEGIN
RETURN CASE @mop WHEN 0 THEN 'CASH' WHEN 1 THEN 'CREDIT CARD' WHEN 2 THEN 'BILL RECEIVABLE' WHEN 3 THEN 'GL A/C' WHEN 4 THEN 'ROOM A/C' ELSE '' END
END
GO
CREATE FUNCTION getpmode (@pmode int)
RETURNS varchar(100)
AS
BEGIN
RETURN CASE @pmode WHEN 1 THEN 'CASH' WHEN 2 THEN 'ROOM A/C' WHEN 3 THEN 'BILL RECEIVABLE' WHEN 4 THEN 'GL A/C' WHEN 5 THEN 'CREDIT CARD' WHEN 6 THEN 'COMPLEMENTARY' ELSE '' END
END
GO
CREATE FUNCTION advancemop (@mop int)
RETURNS varchar(100)
AS
BEGIN
RETURN CASE @mop WHEN 1 THEN 'CASH' WHEN 2 THEN 'CREDIT CARD' WHEN 3 THEN 'CHEQUE/DD' WHEN 4 THEN 'GL A/C' ELSE '' END
END
GO
-- getbofy: 1 April of the financial year a date falls in; caller: Frm_AgeAnalysis.vb.
CREATE FUNCTION getbofy (@dt datetime)
RETURNS datetime
AS
BEGIN
RETURN convert(datetime, '1 Apr ' + convert(varchar(4), year(dateadd(m, -3, @dt))))
END
GO
-- findactnum: the number an account has in a financial year (accounts keep their number across years); caller: Frm_GCompany.vb.
CREATE FUNCTION findactnum (@glac int, @fy int, @dt datetime)
RETURNS int
AS
BEGIN
RETURN @glac
END
GO
-- getheads: guests (male + female) of a check-in; caller: Frm_MIS.RunReports.vb check-in list.
CREATE FUNCTION getheads (@gno int)
RETURNS int
AS
BEGIN
RETURN (SELECT isnull(sum(male + female), 0) FROM guest WHERE gno = @gno)
END
GO
-- getrnos: the rooms (guest.rno) under a group bill number, comma separated; callers: bill registers reading billhist1 (grooms).
CREATE FUNCTION getrnos (@brno int)
RETURNS varchar(500)
AS
BEGIN
DECLARE @s varchar(500)
SET @s = ''
SELECT @s = @s + CASE WHEN @s = '' THEN '' ELSE ',' END + ltrim(rtrim(convert(varchar(20), rno))) FROM guest WHERE brno = @brno ORDER BY rno
RETURN @s
END
GO
-- getkots: the KOT numbers (kithist.kot) of a restaurant bill, comma separated; callers: restaurant bill registers reading kithist1.
CREATE FUNCTION getkots (@bno int)
RETURNS varchar(500)
AS
BEGIN
DECLARE @s varchar(500)
SET @s = ''
SELECT @s = @s + CASE WHEN @s = '' THEN '' ELSE ',' END + ltrim(rtrim(convert(varchar(20), kot))) FROM (SELECT DISTINCT kot FROM kithist WHERE bno = @bno) k ORDER BY kot
RETURN @s
END
GO
-- chartnew: adds an account to the chart under the next number with the flag and group chosen, then brings it into the ledgers through spcu; caller: Frm_Chart.vb ButtonSave.
CREATE PROCEDURE chartnew @desc varchar(100), @flag int, @grp int, @cb int = 0
AS
SET NOCOUNT ON
DECLARE @actno int
SELECT @actno = isnull(max(cgp_actno), 0) + 1 FROM chart
INSERT INTO chart (cgp_actno, cgp_desc, flag, tdno, asset, onac, grp, permit) VALUES (@actno, upper(ltrim(rtrim(@desc))), @flag, 0, '', '', @grp, 'Y')
EXEC spcu @actno
GO
-- spppc: posts the petty cash lines of a work table (a copy of DUMMYPCC: actno, amt, narration) as one voucher group: each account debited, PETTY CASH (51) credited; caller: Frm_PettyCash_New.vb UpdatePosting.
CREATE PROCEDURE spppc @table varchar(100), @txndt datetime, @company int
AS
SET NOCOUNT ON
DECLARE @grno int, @fy int, @sql varchar(4000)
SELECT @grno = isnull(max(grno), 0) + 1 FROM vouchers
SET @fy = dbo.findfy(@company, @txndt)
SET @sql = 'insert into vouchers (company,fy,grno,txndt,tmstmp,actnum,amt,amttyp,partic,txntype) select ' + convert(varchar(20), @company) + ',' + convert(varchar(20), @fy) + ',' + convert(varchar(20), @grno) + ',''' + convert(varchar(11), @txndt, 106) + ''',getdate(),actno,amt,''D'',narration,''PC'' from ' + ltrim(rtrim(@table))
+ ' insert into vouchers (company,fy,grno,txndt,tmstmp,actnum,amt,amttyp,partic,txntype) select ' + convert(varchar(20), @company) + ',' + convert(varchar(20), @fy) + ',' + convert(varchar(20), @grno) + ',''' + convert(varchar(11), @txndt, 106) + ''',getdate(),51,amt,''C'',narration,''PC'' from ' + ltrim(rtrim(@table))
EXEC (@sql)
IF @@ERROR <> 0 RAISERROR('Error in posting Petty Cash', 16, 1)
GO
-- pbpa1u: takes an advance from a guest into advance (room from room.gno, today's date, the company's next receipt number as ano) and returns its cno (as OUTPUT and as return value); callers: Frm_ResMarkArrived.vb (advance moved from a reservation), Frm_Advance.vb.
CREATE PROCEDURE pbpa1u @gno int, @amount money, @company int, @mop int, @crnum varchar(100) = '', @crname varchar(100) = '', @crbank varchar(100) = '', @txntype int = 0, @split varchar(1) = 'N', @cno numeric(18,0) = NULL OUTPUT, @narration varchar(500) = ''
AS
SET NOCOUNT ON
INSERT INTO advance (gno, company, split, amount, mop, narration, rnoa, txndt, ano)
VALUES (@gno, @company, @split, @amount, @mop, @narration, isnull((SELECT TOP 1 rnoa FROM room WHERE gno = @gno), ''), getdate(), isnull((SELECT max(ano) FROM advance WHERE company = @company), 0) + 1)
IF @@ERROR <> 0
BEGIN
RAISERROR('Error in saving Advance', 16, 1)
RETURN 0
END
SET @cno = @@IDENTITY
RETURN @cno
GO
-- getblocks: the rooms (room.rnoa) blocked for a reservation line and not yet released, comma separated; callers: Frm_ExpectedArrivals.vb, the reservation registers.
CREATE FUNCTION getblocks (@myctrlno int)
RETURNS varchar(500)
AS
BEGIN
DECLARE @s varchar(500)
SET @s = ''
SELECT @s = @s + CASE WHEN @s = '' THEN '' ELSE ',' END + ltrim(rtrim(room.rnoa)) FROM sptbrooms JOIN room ON room.rno = sptbrooms.rno WHERE sptbrooms.myctrlno = @myctrlno AND isnull(sptbrooms.status1, '') <> 'Y'
RETURN @s
END
GO
-- sprsuplines: the room lines of a reservation from a room-line table (a copy of DUMMYRESERVE): one sptbrs1 row each, keeping the arrived and cancelled counts of the line it replaces, and its comma-separated 'blocked' rooms into sptbrooms; callers: sprsup, sprsup1.
CREATE PROCEDURE sprsuplines @resno int, @table varchar(100)
AS
SET NOCOUNT ON
DECLARE @n int, @last int, @myctrlno int, @blocked varchar(500), @rno varchar(20), @i int
CREATE TABLE #lines (n int IDENTITY(1,1), roomtype varchar(100), noofrooms int, rent1 money, rent2 money, discount money, sc money, lttype int, fptype int, renttype int, food money, extrabed int, autobillamt money, blocked varchar(500))
EXEC ('insert into #lines (roomtype,noofrooms,rent1,rent2,discount,sc,lttype,fptype,renttype,food,extrabed,autobillamt,blocked) select roomtype,noofrooms,rent1,rent2,discount,sc,lttype,fptype,renttype,food,extrabed,autobillamt,blocked from ' + @table)
SELECT * INTO #old FROM sptbrs1 WHERE ctrlno = @resno
DELETE FROM sptbrooms WHERE myctrlno IN (SELECT myctrlno FROM #old)
DELETE FROM sptbrs1 WHERE ctrlno = @resno
SELECT @n = 1, @last = isnull(max(n), 0) FROM #lines
WHILE @n <= @last
BEGIN
INSERT INTO sptbrs1 (ctrlno, roomtype, noofrooms, rent, rentagreed, rent1, rent2, discount, sc, lttype, fptype, renttype, food, extrabed, autobillamt, arrivaldate, departuredate, name, arrivedrooms, cancelledrooms)
SELECT @resno, l.roomtype, l.noofrooms, l.rent1, l.rent1, l.rent1, l.rent2, l.discount, l.sc, l.lttype, l.fptype, l.renttype, l.food, l.extrabed, l.autobillamt, r.arrivaldate, r.departuredate, r.name,
isnull((SELECT TOP 1 arrivedrooms FROM #old WHERE roomtype = l.roomtype), 0), isnull((SELECT TOP 1 cancelledrooms FROM #old WHERE roomtype = l.roomtype), 0)
FROM #lines l, sptbrs r WHERE l.n = @n AND r.ctrlno = @resno
SET @myctrlno = @@IDENTITY
SELECT @blocked = ltrim(rtrim(isnull(blocked, ''))) FROM #lines WHERE n = @n
WHILE @blocked <> ''
BEGIN
SET @i = charindex(',', @blocked)
IF @i = 0 SELECT @rno = @blocked, @blocked = ''
ELSE SELECT @rno = left(@blocked, @i - 1), @blocked = ltrim(substring(@blocked, @i + 1, 500))
IF ltrim(rtrim(@rno)) <> '' INSERT INTO sptbrooms (myctrlno, rno, status1) VALUES (@myctrlno, convert(int, ltrim(rtrim(@rno))), 'N')
END
SET @n = @n + 1
END
GO
-- sprsup: saves a new reservation: the sptbrs row, one sptbrs1 line per row of the room-line table @table (a copy of DUMMYRESERVE), its blocked rooms into sptbrooms and an advance into sptbrs_ad; returns the new sptbrs.ctrlno in @resno; callers: Frm_Reservation.Handlers.vb, Frm_ReservationFromXML.vb:227.
CREATE PROCEDURE sprsup @ctrlno int = 0, @unitscheme int = 0, @arrivaldate datetime = NULL, @departuredate datetime = NULL, @usernm varchar(100) = '', @p6 varchar(500) = NULL,
@name varchar(100) = '', @add1 varchar(500) = '', @add2 varchar(500) = '', @add3 varchar(500) = '', @city varchar(100) = '', @state varchar(100) = '', @pin varchar(20) = '', @phone varchar(100) = '', @fax varchar(100) = '', @email varchar(100) = '',
@table varchar(100) = '', @advance money = 0, @mop int = 0, @crnum varchar(100) = '', @crname varchar(100) = '', @crtype varchar(100) = '', @glactno int = 0,
@address varchar(50) = '', @company int = 0, @pickupinstrn varchar(500) = '', @pickuptime datetime = NULL, @pickup varchar(10) = '', @pickupstation varchar(100) = '', @pickupfltno varchar(100) = '',
@resno numeric(18,0) = NULL OUTPUT, @bookedby varchar(100) = '', @tentative varchar(10) = 'N', @p34 varchar(500) = NULL, @p35 varchar(500) = NULL, @tent_upto datetime = NULL,
@p37 varchar(500) = NULL, @p38 varchar(500) = NULL, @p39 varchar(500) = NULL, @p40 varchar(500) = NULL, @p41 varchar(500) = NULL, @p42 varchar(500) = NULL, @p43 varchar(500) = NULL, @p44 varchar(500) = NULL, @details varchar(500) = '', @p46 varchar(500) = NULL, @p47 varchar(500) = NULL, @p48 varchar(500) = NULL, @p49 varchar(500) = NULL, @p50 varchar(500) = NULL, @p51 varchar(500) = NULL, @p52 varchar(500) = NULL, @mktmgr int = 0, @p54 varchar(500) = NULL, @p55 varchar(500) = NULL, @p56 varchar(500) = NULL, @p57 varchar(500) = NULL, @p58 varchar(500) = NULL, @p59 varchar(500) = NULL,
@renttype int = 0, @extrabeds int = 0, @extrabedcharges money = 0, @staahid varchar(100) = '', @gstin varchar(50) = '',
@commrate money = 0, @commgstrate money = 0, @commtcsrate money = 0, @commtdsrate money = 0, @commission money = 0, @commgst money = 0, @commtcs money = 0, @commtds money = 0
AS
SET NOCOUNT ON
INSERT INTO sptbrs (bookingdate, arrivaldate, departuredate, name, add1, add2, add3, city, state, pin, phone, fax, email, address, company, bookedby, tentative, tent_upto, pickupinstrn, pickuptime, pickup, pickupstation, pickupfltno, usernm, advancerecd, advanceadjd, refundamount, glactno, mktmgr, details, renttype, extrabeds, extrabedcharges, staahid, gstin, commrate, commgstrate, commtcsrate, commtdsrate, commission, commgst, commtcs, commtds, status)
VALUES (getdate(), @arrivaldate, @departuredate, @name, @add1, @add2, @add3, @city, @state, @pin, @phone, @fax, @email, @address, @company, @bookedby, @tentative, @tent_upto, @pickupinstrn, @pickuptime, @pickup, @pickupstation, @pickupfltno, @usernm, isnull(@advance, 0), 0, 0, @glactno, @mktmgr, @details, @renttype, @extrabeds, @extrabedcharges, @staahid, @gstin, @commrate, @commgstrate, @commtcsrate, @commtdsrate, @commission, @commgst, @commtcs, @commtds, '')
IF @@ERROR <> 0
BEGIN
RAISERROR('Error in saving Reservation', 16, 1)
RETURN
END
SET @resno = @@IDENTITY
EXEC sprsuplines @resno, @table
IF isnull(@advance, 0) > 0
INSERT INTO sptbrs_ad (ctrlno, receiptno, amount, mop, crnum, crname, crtype, glactno, txndt, usernm) SELECT @resno, isnull(max(receiptno), 0) + 1, @advance, @mop, @crnum, @crname, @crtype, @glactno, getdate(), @usernm FROM sptbrs_ad
GO
-- sprsup1: saves an edited reservation: its sptbrs row and, from the room-line table @table, its sptbrs1 lines and blocked rooms (through sprsuplines); caller: Frm_ReserveEdit.Save.vb:226.
CREATE PROCEDURE sprsup1 @ctrlno int, @unitscheme int = 0, @arrivaldate datetime = NULL, @departuredate datetime = NULL, @usernm varchar(100) = '', @p6 varchar(500) = NULL,
@name varchar(100) = '', @add1 varchar(500) = '', @add2 varchar(500) = '', @add3 varchar(500) = '', @city varchar(100) = '', @state varchar(100) = '', @pin varchar(20) = '', @phone varchar(100) = '', @fax varchar(100) = '', @email varchar(100) = '',
@table varchar(100) = '', @address varchar(50) = '', @bookedby varchar(100) = '', @pickupinstrn varchar(500) = '', @pickuptime datetime = NULL, @pickup varchar(10) = '', @pickupstation varchar(100) = '', @pickupfltno varchar(100) = '',
@tentative varchar(10) = 'N', @tent_upto datetime = NULL, @details varchar(500) = '', @renttype int = 0, @extrabeds int = 0, @extrabedcharges money = 0, @staahid varchar(100) = '', @gstin varchar(50) = '',
@commrate money = 0, @commgstrate money = 0, @commtcsrate money = 0, @commtdsrate money = 0, @commission money = 0, @commgst money = 0, @commtcs money = 0, @commtds money = 0
AS
SET NOCOUNT ON
UPDATE sptbrs SET arrivaldate = @arrivaldate, departuredate = @departuredate, name = @name, add1 = @add1, add2 = @add2, add3 = @add3, city = @city, state = @state, pin = @pin, phone = @phone, fax = @fax, email = @email, address = @address, bookedby = @bookedby,
pickupinstrn = @pickupinstrn, pickuptime = @pickuptime, pickup = @pickup, pickupstation = @pickupstation, pickupfltno = @pickupfltno, tentative = @tentative, tent_upto = @tent_upto, details = @details, renttype = @renttype, extrabeds = @extrabeds, extrabedcharges = @extrabedcharges,
staahid = @staahid, gstin = @gstin, commrate = @commrate, commgstrate = @commgstrate, commtcsrate = @commtcsrate, commtdsrate = @commtdsrate, commission = @commission, commgst = @commgst, commtcs = @commtcs, commtds = @commtds, usernm = @usernm
WHERE ctrlno = @ctrlno
IF @@ROWCOUNT = 0
BEGIN
RAISERROR('Reservation not found', 16, 1)
RETURN
END
EXEC sprsuplines @ctrlno, @table
GO
-- getservicetaxr: service tax and the two cesses on an amount of an outlet on a date, from the outlet's row of sttabler (rate less its discount; each cess on the tax or on the amount as cessonwhat says), as GetServiceTax in ModuleKIT.vb works them out; callers: Frm_EditKOT.vb, Frm_KitchenNEW.Totals.vb, Frm_Kitchen_KOT.Totals.vb, Frm_TouchFinal.vb, Frm_FlexiRateBillingNEW.vb.
CREATE PROCEDURE getservicetaxr @amt money, @txndt datetime, @st decimal(14,2) = 0 OUTPUT, @cs decimal(14,2) = 0 OUTPUT, @outlet int = 0, @p6 int = 0, @cess2 money = 0 OUTPUT
AS
SET NOCOUNT ON
DECLARE @rate money, @cess money, @cessonwhat int, @cessr2 money, @cessonwhat2 int
SELECT TOP 1 @rate = rate - rate * isnull(discount, 0) / 100, @cess = isnull(cess, 0), @cessonwhat = isnull(cessonwhat, 0), @cessr2 = isnull(cess2, 0), @cessonwhat2 = isnull(cessonwhat2, 0)
FROM sttabler WHERE sttableno = (SELECT TOP 1 sttableno FROM outlet WHERE code = @outlet) AND @amt BETWEEN samt AND eamt AND datediff(d, sdt, @txndt) >= 0 AND datediff(d, @txndt, edt) >= 0
SET @st = round(@amt * isnull(@rate, 0) / 100, 2)
SET @cs = round(CASE WHEN @cessonwhat = 1 THEN @st ELSE @amt END * isnull(@cess, 0) / 100, 2)
SET @cess2 = round(CASE WHEN @cessonwhat2 = 1 THEN @st ELSE @amt END * isnull(@cessr2, 0) / 100, 2)
GO
-- getservicetaxr1: as getservicetaxr for an amount that includes the tax and cesses: returns the amount net of them in @amt1 and the tax and cesses on that net amount; callers: Frm_EditKOT.vb, Frm_KitchenNEW.Totals.vb (tax-inclusive outlets).
CREATE PROCEDURE getservicetaxr1 @amt money, @txndt datetime, @st decimal(14,2) = 0 OUTPUT, @cs decimal(14,2) = 0 OUTPUT, @outlet int = 0, @p6 int = 0, @cess2 decimal(14,2) = 0 OUTPUT, @amt1 money = 0 OUTPUT
AS
SET NOCOUNT ON
DECLARE @rate money, @cess money, @cessonwhat int, @cessr2 money, @cessonwhat2 int, @pct money
SELECT TOP 1 @rate = rate - rate * isnull(discount, 0) / 100, @cess = isnull(cess, 0), @cessonwhat = isnull(cessonwhat, 0), @cessr2 = isnull(cess2, 0), @cessonwhat2 = isnull(cessonwhat2, 0)
FROM sttabler WHERE sttableno = (SELECT TOP 1 sttableno FROM outlet WHERE code = @outlet) AND @amt BETWEEN samt AND eamt AND datediff(d, sdt, @txndt) >= 0 AND datediff(d, @txndt, edt) >= 0
SET @rate = isnull(@rate, 0)
SET @pct = @rate + CASE WHEN @cessonwhat = 1 THEN @rate * isnull(@cess, 0) / 100 ELSE isnull(@cess, 0) END + CASE WHEN @cessonwhat2 = 1 THEN @rate * isnull(@cessr2, 0) / 100 ELSE isnull(@cessr2, 0) END
SET @amt1 = round(@amt * 100 / (100 + @pct), 2)
SET @st = round(@amt1 * @rate / 100, 2)
SET @cs = round(CASE WHEN @cessonwhat = 1 THEN @st ELSE @amt1 END * isnull(@cess, 0) / 100, 2)
SET @cess2 = round(CASE WHEN @cessonwhat2 = 1 THEN @st ELSE @amt1 END * isnull(@cessr2, 0) / 100, 2)
GO
-- getst: tax and cesses on a room's rent less its discount on a date, from the room tax slab of sttable the rent falls in; callers: Module4.vb (bill of a guest), Frm_MassRent.vb.
CREATE PROCEDURE getst @txndt datetime, @rno int, @rent money, @disc money = 0, @st money = 0 OUTPUT, @cess money = 0 OUTPUT, @p7 int = 0, @cess2 money = 0 OUTPUT
AS
SET NOCOUNT ON
DECLARE @amt money, @rate money, @cessr money, @cessonwhat int, @cessr2 money, @cessonwhat2 int
SET @amt = @rent - isnull(@disc, 0)
SELECT TOP 1 @rate = rate - rate * isnull(discount, 0) / 100, @cessr = isnull(cess, 0), @cessonwhat = isnull(cessonwhat, 0), @cessr2 = isnull(cess2, 0), @cessonwhat2 = isnull(cessonwhat2, 0)
FROM sttable WHERE @rent BETWEEN samt AND eamt AND datediff(d, sdt, @txndt) >= 0 AND datediff(d, @txndt, edt) >= 0
SET @st = round(@amt * isnull(@rate, 0) / 100, 2)
SET @cess = round(CASE WHEN @cessonwhat = 1 THEN @st ELSE @amt END * isnull(@cessr, 0) / 100, 2)
SET @cess2 = round(CASE WHEN @cessonwhat2 = 1 THEN @st ELSE @amt END * isnull(@cessr2, 0) / 100, 2)
GO
-- billnew: raises a bill for a client (bills.bno next number) with the lines of a work table (a copy of DUMMYBILLPBACC: sno, narration, amount, amttyp) into billshist, and returns its ctrlno; callers: Frm_Billing.vb, PbAccMain.vb (AMC bills).
CREATE PROCEDURE billnew @custid int, @txndt datetime, @btype int, @table varchar(100), @amount money, @samt money = 0, @st money = 0, @cess money = 0, @cess2 money = 0, @ctrlno numeric(18,0) = NULL OUTPUT
AS
SET NOCOUNT ON
DECLARE @bno int, @sql varchar(4000)
SELECT @bno = isnull(max(bno), 0) + 1 FROM bills
INSERT INTO bills (custid, txndt, bno, btype, amount, samt, st, cess, cess2) VALUES (@custid, @txndt, @bno, @btype, @amount, @samt, @st, @cess, @cess2)
SET @ctrlno = @@IDENTITY
SET @sql = 'insert into billshist (bctrlno,bno,txndt,sno,narration,amount,amttyp) select ' + convert(varchar(20), @ctrlno) + ',' + convert(varchar(20), @bno) + ',''' + convert(varchar(11), @txndt, 106) + ''',sno,narration,amount,amttyp from ' + @table
EXEC (@sql)
IF @@ERROR <> 0 RAISERROR('Error in raising the Bill', 16, 1)
GO
-- invoicenew: as billnew for an invoice (invoice.ino next number); caller: Frm_Billing.vb (invoice mode).
CREATE PROCEDURE invoicenew @custid int, @txndt datetime, @btype int, @table varchar(100), @amount money, @samt money = 0, @st money = 0, @cess money = 0, @cess2 money = 0, @ctrlno numeric(18,0) = NULL OUTPUT
AS
SET NOCOUNT ON
DECLARE @ino int
SELECT @ino = isnull(max(ino), 0) + 1 FROM invoice
INSERT INTO invoice (custid, txndt, ino, btype, amount, samt, st, cess, cess2) VALUES (@custid, @txndt, @ino, @btype, @amount, @samt, @st, @cess, @cess2)
SET @ctrlno = @@IDENTITY
GO
-- delbill: deletes a client bill and its lines (bills, billshist); caller: Frm_BillClientWise.vb.
CREATE PROCEDURE delbill @ctrlno int
AS
SET NOCOUNT ON
DELETE FROM billshist WHERE bctrlno = @ctrlno
DELETE FROM bills WHERE ctrlno = @ctrlno
GO
-- sptbadvd: deletes a banquet advance receipt (banqadv); callers: Frm_BNQAdvReg.vb, Frm_BnqAdvDet.vb.
CREATE PROCEDURE sptbadvd @ctrlno int
AS
SET NOCOUNT ON
DELETE FROM banqadv WHERE ctrlno = @ctrlno
GO
-- spdrs: deletes a reservation with its room lines, blocked rooms and advances; caller: Frm_Reserve_Reg.RowMenu.vb.
CREATE PROCEDURE spdrs @ctrlno int
AS
SET NOCOUNT ON
DELETE FROM sptbrooms WHERE myctrlno IN (SELECT myctrlno FROM sptbrs1 WHERE ctrlno = @ctrlno)
DELETE FROM sptbrs_ad WHERE ctrlno = @ctrlno
DELETE FROM sptbrs1 WHERE ctrlno = @ctrlno
DELETE FROM sptbrs WHERE ctrlno = @ctrlno
GO
-- ta_delentry: deletes a tour package entry (ta_itinerary) with its advances, refused once billed; caller: Frm_TourRegister.vb.
CREATE PROCEDURE ta_delentry @ctrlno int, @usernm varchar(100) = ''
AS
SET NOCOUNT ON
IF EXISTS (SELECT * FROM ta_itinerary WHERE ctrlno = @ctrlno AND isnull(billed, '') = 'Y')
BEGIN
RAISERROR('The tour is billed. Delete the bill first', 16, 1)
RETURN
END
DELETE FROM ta_advance WHERE ictrlno = @ctrlno
DELETE FROM ta_itinerary WHERE ctrlno = @ctrlno
GO
-- ta_deletebill: takes the bill off a tour package entry (billed N, bill number, date and amount cleared); caller: Frm_TourRegister.vb.
CREATE PROCEDURE ta_deletebill @ctrlno int
AS
SET NOCOUNT ON
UPDATE ta_itinerary SET billed = 'N', billno = 0, billdate = NULL, billamt = 0 WHERE ctrlno = @ctrlno
GO
-- getgrp: the next voucher group number (grno) for a company and date; callers: Frm_VCH_Edit.vb ButtonBRNO, Frm_F12Sales.vb (declare @grno int exec getgrp 'date',company,@grno out).
CREATE PROCEDURE getgrp @txndt datetime, @company int, @grno int = NULL OUTPUT
AS
SET NOCOUNT ON
SELECT @grno = isnull(max(grno), 0) + 1 FROM vouchers
GO
-- dateonly: the date part of a date and time (midnight of its day); caller: Frm_SaleTimeWise.vb (datediff(s,dbo.dateonly(txndt1),txndt1)).
CREATE FUNCTION dateonly (@dt datetime)
RETURNS datetime
AS
BEGIN
RETURN convert(datetime, convert(varchar(11), @dt, 106))
END
GO
-- billguests: the guests under a room bill (the guests of its group bill number brno, or those of its rent lines); callers: createbill, getgrprooms, advrecpt, pbvc, pbpa1508 (through pbvc).
CREATE FUNCTION billguests (@cno int)
RETURNS @g TABLE (gno int)
AS
BEGIN
INSERT INTO @g SELECT gno FROM guest WHERE brno = (SELECT TOP 1 brno FROM billhist1 WHERE cno = @cno) AND isnull(brno, 0) <> 0
INSERT INTO @g SELECT DISTINCT gno FROM billhist WHERE cno = @cno AND gno NOT IN (SELECT gno FROM @g)
RETURN
END
GO
-- spautobill: raises once a day the automatic bill of a guest with autobill 'Y' (its item, quantity and rate) on the room in the auto-bill outlet; caller: HMSMain.AccountsAndTimer.vb.
CREATE PROCEDURE spautobill @gno int, @dt datetime
AS
SET NOCOUNT ON
DECLARE @bno int, @outlet int, @amt money
SELECT @outlet = isnull(g_autobilloutlet, 0) FROM setting
IF NOT EXISTS (SELECT * FROM guest WHERE gno = @gno AND autobill = 'Y' AND co_date IS NULL) RETURN
IF EXISTS (SELECT * FROM kithist1 WHERE gno = @gno AND txncat = 'AUTO' AND datediff(d, txndt, @dt) = 0) RETURN
SELECT @amt = isnull(autoamt, 0) * CASE WHEN isnumeric(autoqty) = 1 THEN convert(money, autoqty) ELSE 1 END FROM guest WHERE gno = @gno
IF isnull(@amt, 0) = 0 RETURN
SELECT @bno = isnull(max(bno), 0) + 1 FROM kithist1
INSERT INTO kithist1 (bno, txndt, outlet, gno, rno, name, pmode, finalamt, txncat, usernm)
SELECT @bno, @dt, isnull(@outlet, 0), gno, rno, name, 2, @amt, 'AUTO', 'AUTO' FROM guest WHERE gno = @gno
INSERT INTO kithist (bno, code, name, qty, rate)
SELECT @bno, CASE WHEN isnumeric(autoitem) = 1 THEN convert(int, autoitem) ELSE 0 END, 'AUTO BILL', CASE WHEN isnumeric(autoqty) = 1 THEN convert(int, convert(money, autoqty)) ELSE 1 END, isnull(autoamt, 0) FROM guest WHERE gno = @gno
GO
-- checkltontariff: makes sure the luxury tax on tariff table holds a period for today (an open 'N' period when none covers it); caller: HMSMain.StartupAndFrontOffice.vb (before the chart opens).
CREATE PROCEDURE checkltontariff
AS
SET NOCOUNT ON
IF NOT EXISTS (SELECT * FROM ltontariff WHERE datediff(d, sdt, getdate()) >= 0 AND datediff(d, getdate(), edt) >= 0)
INSERT INTO ltontariff (sdt, edt, ltontariff, ltrateontariff, starting) VALUES (convert(varchar(11), getdate(), 106), '31 Dec 2099', 'N', 0, 'N')
GO
-- codate: sets the expected departure of a guest in house, or of every guest in house of a group when the guest number is 0; caller: Frm_CoDate.vb.
CREATE PROCEDURE codate @expecteddep datetime, @gno int = 0, @grpname varchar(100) = ''
AS
SET NOCOUNT ON
IF isnull(@gno, 0) <> 0
UPDATE guest SET expecteddep = @expecteddep WHERE gno = @gno
ELSE
UPDATE guest SET expecteddep = @expecteddep WHERE grpname = @grpname AND co_date IS NULL AND rtrim(isnull(@grpname, '')) <> ''
GO
-- createbill: the lines of a room bill as printed, oldest first (with a table name @fname, instead the bill's totals by kind into that table: btype 1 rent and charges 'C' / discount 'D', 2 restaurant, 3 service B and calls, 5 advance 'D', 6 room dues, 7 special discount 'D' / food bill 'C'): a line per day of rent and its charges and taxes, the restaurant, phone and service bills, the calls (epbx, on the bill's date) and the dues of rooms checked out to the room put on the room ('C'), and the advances received ('D'), the food bill taken at the settlement ('C') and its special discount ('D'), with the SAC under HSN CODE; callers: ModuleCreateBill.vb CreateBill/PrintCreatedBill (exec createbill cno,newbillformat3), Frm_BillFormat3.vb.
CREATE PROCEDURE createbill @cno int, @format int = 0, @fname varchar(500) = ''
AS
SET NOCOUNT ON
DECLARE @company int, @split varchar(10), @txndt datetime, @food varchar(100)
SELECT @company = company, @split = isnull(split, ''), @txndt = txndt FROM billhist1 WHERE cno = @cno
SELECT @food = rtrim(isnull(foodbillnarration, '')) FROM setting
IF isnull(@fname, '') <> ''
BEGIN
SELECT 1 AS btype, 'C' AS amttyp, isnull(rent, 0) + isnull(otherchgs, 0) + isnull(food, 0) + isnull(extrabed, 0) + isnull(sc, 0) + isnull(lt, 0) + isnull(st, 0) + isnull(cess, 0) + isnull(cess2, 0) AS amt INTO #b FROM billhist WHERE cno = @cno
INSERT INTO #b SELECT 1, 'D', discount FROM billhist WHERE cno = @cno
INSERT INTO #b SELECT 2, 'C', finalamt FROM kithist1 WHERE pmode = 2 AND gno IN (SELECT gno FROM dbo.billguests(@cno))
INSERT INTO #b SELECT 3, 'C', finalamt FROM phone WHERE pmode = 2 AND gno IN (SELECT gno FROM dbo.billguests(@cno))
INSERT INTO #b SELECT 3, 'C', amount FROM epbx WHERE gno IN (SELECT gno FROM dbo.billguests(@cno))
INSERT INTO #b SELECT 6, 'C', amount FROM roomdues WHERE gno IN (SELECT gno FROM dbo.billguests(@cno))
INSERT INTO #b SELECT 5, 'D', advance FROM billhist1 WHERE cno = @cno
INSERT INTO #b SELECT 7, 'D', spldiscount FROM billhist1 WHERE cno = @cno
INSERT INTO #b SELECT 7, 'C', CASE WHEN isnumeric(foodbill) = 1 THEN convert(money, foodbill) ELSE 0 END FROM billhist1 WHERE cno = @cno
EXEC ('SELECT btype, amttyp, sum(isnull(amt, 0)) AS amt INTO [' + @fname + '] FROM #b GROUP BY btype, amttyp')
RETURN
END
SELECT txndt, [HSN CODE], narration, amttyp, amt FROM (
SELECT txndt, '996311' AS [HSN CODE], 'Room Rent-' + ltrim(str(isnull(rno, 0))) AS narration, 'C' AS amttyp, isnull(rent, 0) - isnull(discount, 0) AS amt, 1 AS o FROM billhist WHERE cno = @cno AND isnull(rent, 0) - isnull(discount, 0) <> 0
UNION ALL SELECT txndt, '996311', 'Other Charges', 'C', otherchgs, 2 FROM billhist WHERE cno = @cno AND isnull(otherchgs, 0) <> 0
UNION ALL SELECT txndt, '996311', 'Food', 'C', food, 3 FROM billhist WHERE cno = @cno AND isnull(food, 0) <> 0
UNION ALL SELECT txndt, '996311', 'Extra Bed', 'C', extrabed, 4 FROM billhist WHERE cno = @cno AND isnull(extrabed, 0) <> 0
UNION ALL SELECT txndt, '996311', 'Service Charges', 'C', sc, 5 FROM billhist WHERE cno = @cno AND isnull(sc, 0) <> 0
UNION ALL SELECT txndt, '996311', 'Luxury Tax', 'C', lt, 6 FROM billhist WHERE cno = @cno AND isnull(lt, 0) <> 0
UNION ALL SELECT txndt, '996311', 'GST', 'C', st, 7 FROM billhist WHERE cno = @cno AND isnull(st, 0) <> 0
UNION ALL SELECT txndt, '996311', 'Cess', 'C', isnull(cess, 0) + isnull(cess2, 0), 8 FROM billhist WHERE cno = @cno AND isnull(cess, 0) + isnull(cess2, 0) <> 0
UNION ALL SELECT k.txndt, isnull(o.sac, ''), rtrim(isnull(o.name, '')) + ' Bill No.' + ltrim(str(k.bno)), 'C', k.finalamt, 9 FROM kithist1 k LEFT JOIN outlet o ON o.code = k.outlet WHERE k.pmode = 2 AND k.gno IN (SELECT gno FROM dbo.billguests(@cno)) AND isnull(k.finalamt, 0) <> 0
UNION ALL SELECT p.txndt, isnull(o.sac, ''), rtrim(isnull(o.name, '')) + ' Bill No.' + ltrim(str(p.cno)), 'C', p.finalamt, 10 FROM phone p LEFT JOIN phoutlet o ON o.outlet = p.outlet WHERE p.pmode = 2 AND p.gno IN (SELECT gno FROM dbo.billguests(@cno)) AND isnull(p.finalamt, 0) <> 0
UNION ALL SELECT @txndt, '998413', 'Telephone Call ' + rtrim(isnull(e.phone_num, '')), 'C', e.amount, 10 FROM epbx e WHERE e.gno IN (SELECT gno FROM dbo.billguests(@cno)) AND isnull(e.amount, 0) <> 0
UNION ALL SELECT isnull(r.txndt, @txndt), '', 'Other Room Dues', 'C', r.amount, 10 FROM roomdues r WHERE r.gno IN (SELECT gno FROM dbo.billguests(@cno)) AND isnull(r.amount, 0) <> 0
UNION ALL SELECT a.txndt, '', 'Advance Receipt No.' + ltrim(str(a.cno)) + ' ' + rtrim(isnull(a.narration, '')), 'D', a.amount, 11 FROM advance a WHERE a.gno IN (SELECT gno FROM dbo.billguests(@cno)) AND isnull(a.company, 0) = isnull(@company, 0) AND (isnull(a.split, '') = @split OR @split NOT IN ('Y', 'N')) AND isnull(a.amount, 0) <> 0
UNION ALL SELECT @txndt, '', CASE WHEN @food = '' THEN 'Food Bill' ELSE @food END, 'C', foodbill, 9 FROM billhist1 WHERE cno = @cno AND isnull(foodbill, 0) <> 0
UNION ALL SELECT @txndt, '', rtrim('Special Discount ' + isnull(spldiscreason, '')), 'D', spldiscount, 12 FROM billhist1 WHERE cno = @cno AND isnull(spldiscount, 0) <> 0
) b ORDER BY txndt, o
GO
-- createbill2gst: the GST summary of a room bill for the second bill layout, as createbillgst; caller: ModuleBill2.vb.
CREATE PROCEDURE createbill2gst @cno int
AS
SET NOCOUNT ON
EXEC createbillgst @cno
GO
-- createbillgst: the GST summary of a room bill, one row per tax rate (SAC, rate, taxable value, CGST, SGST half each, cess, total); callers: Module4.GSTBillReport.vb, Modulenew.vb (the "gst" table of the GST bill reports).
CREATE PROCEDURE createbillgst @cno int
AS
SET NOCOUNT ON
SELECT sac, gstrate, sum(taxable) AS taxable, round(sum(st) / 2, 2) AS cgst, sum(st) - round(sum(st) / 2, 2) AS sgst, 0 AS igst, sum(cess) AS cess, sum(taxable + st + cess) AS total FROM (
SELECT '996311' AS sac, CASE WHEN isnull(rent, 0) + isnull(otherchgs, 0) + isnull(food, 0) + isnull(extrabed, 0) + isnull(sc, 0) - isnull(discount, 0) = 0 THEN 0 ELSE round(isnull(st, 0) * 100 / (isnull(rent, 0) + isnull(otherchgs, 0) + isnull(food, 0) + isnull(extrabed, 0) + isnull(sc, 0) - isnull(discount, 0)), 0) END AS gstrate,
isnull(rent, 0) + isnull(otherchgs, 0) + isnull(food, 0) + isnull(extrabed, 0) + isnull(sc, 0) - isnull(discount, 0) AS taxable, isnull(st, 0) AS st, isnull(cess, 0) + isnull(cess2, 0) AS cess
FROM billhist WHERE cno = @cno) b
GROUP BY sac, gstrate ORDER BY gstrate
GO
-- createproforma: the lines of a proforma bill for guests in house (comma-separated guest numbers) of a company and split up to a date: a rent line per night at the guest's rent, the restaurant and phone bills on the room, and the advances; caller: ModuleCreateProforma.vb (exec createproforma gnos,company,split,date,temp,newbillformat3).
CREATE PROCEDURE createproforma @gnos varchar(4000), @company varchar(20) = '1', @split varchar(10) = 'N', @dt varchar(50) = NULL, @temp int = 0, @format int = 0
AS
SET NOCOUNT ON
DECLARE @upto datetime, @d datetime
SET @upto = isnull(convert(datetime, @dt), getdate())
CREATE TABLE #g (gno int)
EXEC ('insert into #g (gno) select gno from guest where gno in (' + @gnos + ')')
CREATE TABLE #b (txndt datetime, [HSN CODE] varchar(20), narration varchar(200), amttyp varchar(1), amt money, o int)
SELECT @d = convert(datetime, convert(varchar(11), min(ci_date), 106)) FROM guest WHERE gno IN (SELECT gno FROM #g)
WHILE datediff(d, @d, @upto) > 0
BEGIN
INSERT INTO #b SELECT @d, '996311', 'Room Rent-' + ltrim(str(isnull(rno, 0))), 'C', isnull(rent, 0) - isnull(discount, 0), 1 FROM guest WHERE gno IN (SELECT gno FROM #g) AND datediff(d, ci_date, @d) >= 0 AND isnull(rent, 0) - isnull(discount, 0) <> 0
SET @d = dateadd(d, 1, @d)
END
INSERT INTO #b SELECT k.txndt, isnull(o.sac, ''), rtrim(isnull(o.name, '')) + ' Bill No.' + ltrim(str(k.bno)), 'C', k.finalamt, 9 FROM kithist1 k LEFT JOIN outlet o ON o.code = k.outlet WHERE k.pmode = 2 AND k.gno IN (SELECT gno FROM #g) AND isnull(k.finalamt, 0) <> 0
INSERT INTO #b SELECT p.txndt, isnull(o.sac, ''), rtrim(isnull(o.name, '')) + ' Bill No.' + ltrim(str(p.cno)), 'C', p.finalamt, 10 FROM phone p LEFT JOIN phoutlet o ON o.outlet = p.outlet WHERE p.pmode = 2 AND p.gno IN (SELECT gno FROM #g) AND isnull(p.finalamt, 0) <> 0
INSERT INTO #b SELECT a.txndt, '', 'Advance Receipt No.' + ltrim(str(a.cno)), 'D', a.amount, 11 FROM advance a WHERE a.gno IN (SELECT gno FROM #g) AND convert(varchar(20), isnull(a.company, 0)) = @company AND isnull(a.split, 'N') = @split AND isnull(a.amount, 0) <> 0
SELECT txndt, [HSN CODE], narration, amttyp, amt FROM #b ORDER BY txndt, o
GO
-- fillfyforlinker: sets the financial year of every linked account (linker) to the year the date falls in for its company; caller: Frm_BR.vb MakeDGV.
CREATE PROCEDURE fillfyforlinker @dt datetime
AS
SET NOCOUNT ON
UPDATE linker SET fy = dbo.findfy(company, @dt)
GO
-- findrent: the tariff of a room for a rent type on a date: the rents (rentmaster) of that rent type's period the date falls in, the single rent for one head, double for more (the internet rents renti1/renti2 when @inet is 1); caller: Module4.vb GetTariff.
CREATE PROCEDURE findrent @rtype int, @rnoa varchar(20), @heads int, @dt datetime, @inet int = 0, @tariff money = NULL OUTPUT
AS
SET NOCOUNT ON
SELECT TOP 1 @tariff = CASE WHEN isnull(@heads, 1) <= 1 THEN CASE WHEN @inet = 1 THEN renti1 ELSE rent1 END ELSE CASE WHEN @inet = 1 THEN renti2 ELSE rent2 END END
FROM rentmaster WHERE rtypectrlno = (SELECT TOP 1 ctrlno FROM rentperiod WHERE rtype = @rtype AND datediff(d, sdt, @dt) >= 0 AND datediff(d, @dt, edt) >= 0 ORDER BY sdt DESC) AND rno = (SELECT TOP 1 rno FROM room WHERE rtrim(rnoa) = rtrim(@rnoa))
SET @tariff = isnull(@tariff, 0)
GO
-- getgrprooms: the registration numbers (eno), room numbers (rno) and room names (rnoa) of the guests under a room bill, comma separated; callers: ModuleCreateBill.vb, Module4.GSTBillReport.vb, Modulenew.vb.
CREATE PROCEDURE getgrprooms @cno int, @eno varchar(8000) = NULL OUTPUT, @rno varchar(8000) = NULL OUTPUT, @rnoa varchar(8000) = NULL OUTPUT
AS
SET NOCOUNT ON
SELECT @eno = '', @rno = '', @rnoa = ''
SELECT @eno = @eno + CASE WHEN @eno = '' THEN '' ELSE ',' END + ltrim(str(isnull(g.eno, 0))),
@rno = @rno + CASE WHEN @rno = '' THEN '' ELSE ',' END + ltrim(str(isnull(g.rno, 0))),
@rnoa = @rnoa + CASE WHEN @rnoa = '' THEN '' ELSE ',' END + rtrim(isnull((SELECT TOP 1 rnoa FROM room WHERE rno = g.rno), ltrim(str(isnull(g.rno, 0)))))
FROM guest g WHERE g.gno IN (SELECT gno FROM dbo.billguests(@cno)) ORDER BY g.rno
GO
-- getgrprooms1: as getgrprooms for the guests of a group name; caller: Module3.AdvanceReceipts.vb.
CREATE PROCEDURE getgrprooms1 @grpname varchar(500), @eno varchar(5000) = NULL OUTPUT, @rno varchar(5000) = NULL OUTPUT, @rnoa varchar(5000) = NULL OUTPUT
AS
SET NOCOUNT ON
SELECT @eno = '', @rno = '', @rnoa = ''
SELECT @eno = @eno + CASE WHEN @eno = '' THEN '' ELSE ',' END + ltrim(str(isnull(g.eno, 0))),
@rno = @rno + CASE WHEN @rno = '' THEN '' ELSE ',' END + ltrim(str(isnull(g.rno, 0))),
@rnoa = @rnoa + CASE WHEN @rnoa = '' THEN '' ELSE ',' END + rtrim(isnull((SELECT TOP 1 rnoa FROM room WHERE rno = g.rno), ltrim(str(isnull(g.rno, 0)))))
FROM guest g WHERE g.grpname = @grpname AND rtrim(isnull(@grpname, '')) <> '' ORDER BY g.rno
GO
-- getnettrent: the rent net of the luxury tax (lttable rate of the rent's slab) and of the service charge rate, for a rent that includes them; caller: Module4.TaxRates.vb NettRent.
CREATE PROCEDURE getnettrent @rent money, @heads int = 1, @rno int = 0, @ontariff int = 0, @dt varchar(50) = NULL, @scrate money = 0, @renttype int = 1, @nettrent numeric(18,2) = NULL OUTPUT, @adroom int = 1, @nrexst int = 0
AS
SET NOCOUNT ON
DECLARE @lrate money
SELECT TOP 1 @lrate = lrate FROM lttable WHERE @rent BETWEEN samt AND eamt
SET @nettrent = round(@rent * 100 / (100 + isnull(@lrate, 0) + isnull(@scrate, 0)), 2)
GO
-- grpred: takes the rooms listed in a work table (gno column) out of a group bill: each gets a bill number (brno) of its own, its gno above every brno in use (so never a settled bill's, which the settlement writes on its guests); caller: Frm_GroupRed.vb.
CREATE PROCEDURE grpred @brno int, @table varchar(100), @all int = 0
AS
SET NOCOUNT ON
DECLARE @max int
CREATE TABLE #r (gno int)
EXEC ('insert into #r (gno) select gno from ' + @table)
SELECT @max = isnull(max(brno), 0) FROM guest
UPDATE guest SET brno = gno + @max WHERE brno = @brno AND gno IN (SELECT gno FROM #r)
GO
-- invoice_2_bill: raises a client bill (bills, next bno, on the date given) from an invoice with the invoice's client and amounts; caller: Frm_Invoice_2_Bill.vb.
CREATE PROCEDURE invoice_2_bill @ctrlno int, @txndt datetime
AS
SET NOCOUNT ON
DECLARE @bno int
IF NOT EXISTS (SELECT * FROM invoice WHERE ctrlno = @ctrlno)
BEGIN
RAISERROR('Invoice not found', 16, 1)
RETURN
END
SELECT @bno = isnull(max(bno), 0) + 1 FROM bills
INSERT INTO bills (custid, txndt, bno, btype, amount, samt, st, cess, cess2)
SELECT custid, @txndt, @bno, btype, amount, samt, st, cess, cess2 FROM invoice WHERE ctrlno = @ctrlno
GO
-- miscashbox: the restaurant bills of a period split by how they were settled (kithist1.pmode 1 cash, 5 card, 4 GL account, 2 room, 6 complimentary, 3 bill receivable); caller: Frm_MIS.ReportGrid.vb (reads billno, details, Cash, CreditCard, GlAccts, RoomService, Complementary, BillRec).
CREATE PROCEDURE miscashbox @d1 datetime, @d2 datetime
AS
SET NOCOUNT ON
SELECT k.bno AS billno, rtrim(isnull(o.name, '')) + ' ' + rtrim(isnull(k.name, '')) AS details,
CASE WHEN k.pmode = 1 THEN k.finalamt ELSE 0 END AS Cash, CASE WHEN k.pmode = 5 THEN k.finalamt ELSE 0 END AS CreditCard,
CASE WHEN k.pmode = 4 THEN k.finalamt ELSE 0 END AS GlAccts, CASE WHEN k.pmode = 2 THEN k.finalamt ELSE 0 END AS RoomService,
CASE WHEN k.pmode = 6 THEN k.finalamt ELSE 0 END AS Complementary, CASE WHEN k.pmode = 3 THEN k.finalamt ELSE 0 END AS BillRec
FROM kithist1 k LEFT JOIN outlet o ON o.code = k.outlet WHERE k.txndt BETWEEN @d1 AND @d2 ORDER BY k.bno
GO
-- otacommentry: records an online travel agent's commission on a check-in (rates, amounts, voucher, user) in otacommission and returns its ctrlno; callers: Frm_QCheckUNew.Finish.vb (rates, 8 amounts... , voucher, user, @out in 11th place), Frm_OTACommLeftOut.vb (3 rates, commission, gst, tcs, voucher, user, @out in 9th place).
CREATE PROCEDURE otacommentry @commrate money = 0, @gstrate money = 0, @tcsrate money = 0, @p4 money = 0, @p5 money = 0, @p6 money = 0, @p7 varchar(100) = '0', @p8 varchar(100) = '0', @p9 varchar(100) = '' OUTPUT, @p10 varchar(100) = '', @commctrlno numeric(18,0) = NULL OUTPUT
AS
SET NOCOUNT ON
IF isnumeric(@p7) = 1
INSERT INTO otacommission (txndt, commrate, gstrate, tcsrate, commtdsrate, commission, gst, tcs, commtds, voucherno, usernm)
VALUES (getdate(), @commrate, @gstrate, @tcsrate, @p4, @p5, @p6, convert(money, @p7), convert(money, @p8), @p9, @p10)
ELSE
INSERT INTO otacommission (txndt, commrate, gstrate, tcsrate, commtdsrate, commission, gst, tcs, commtds, voucherno, usernm)
VALUES (getdate(), @commrate, @gstrate, @tcsrate, 0, @p4, @p5, @p6, 0, @p7, @p8)
SET @commctrlno = @@IDENTITY
IF isnumeric(@p7) = 0 SET @p9 = convert(varchar(100), @commctrlno)
GO
-- pbpa1508: deletes an advance receipt; once its guest has checked out only the administrator (user 1) may, and the guest's room bills are posted again (pbvc); callers: Frm_AdvInd.vb, Frm_AdvRegister.vb, Frm_MassRent.vb.
CREATE PROCEDURE pbpa1508 @cno int, @usernm varchar(100) = '', @userno int = 0
AS
SET NOCOUNT ON
DECLARE @gno int, @brno int, @c int
SELECT @gno = gno FROM advance WHERE cno = @cno
IF @gno IS NULL
BEGIN
RAISERROR('Advance Receipt not found', 16, 1)
RETURN
END
SELECT @brno = isnull(brno, 0) FROM guest WHERE gno = @gno AND co_date IS NOT NULL
IF @brno IS NOT NULL AND isnull(@userno, 0) <> 1
BEGIN
RAISERROR('The guest has checked out. You are not permitted to delete this Advance Receipt', 16, 1)
RETURN
END
DELETE FROM advance WHERE cno = @cno
INSERT INTO acclog (narration, gno, txntype) VALUES ('Advance Receipt No.' + ltrim(str(@cno)) + ' deleted by ' + isnull(@usernm, ''), @gno, 10)
IF @brno IS NOT NULL
BEGIN
SET @c = 0
WHILE EXISTS (SELECT * FROM billhist1 WHERE brno = convert(varchar(100), @brno) AND cno > @c)
BEGIN
SELECT @c = min(cno) FROM billhist1 WHERE brno = convert(varchar(100), @brno) AND cno > @c
EXEC pbvc @c
END
END
GO
-- pbpc1iq: checks a guest into a room: refuses a room already occupied, takes the next guest number, writes the guest (its registration number, no bill number: brno 0 until the settlement writes it, and the group name and counter of its registration's guests in house) and the room's occupant and group name (@cno, after the company, is the regular guest's number: 0 for a new guest); callers: Frm_QCheckUNew.Finish.vb (individual and group check-in; positional, the OTA commission ctrlno last).
CREATE PROCEDURE pbpc1iq @rno int, @pmode int = 0, @name varchar(100) = '', @add1 varchar(500) = '', @add2 varchar(500) = '', @add3 varchar(500) = '', @city varchar(100) = '', @state varchar(100) = '', @pin varchar(20) = '', @phone varchar(100) = '', @fax varchar(100) = '', @email varchar(100) = '',
@nettrent money = 0, @discrate money = 0, @scrate money = 0, @company int = 0, @cno int = 0, @ci_date datetime = NULL, @male int = 0, @female int = 0, @child int = 0, @nationality varchar(100) = '', @address varchar(50) = '', @eno int = 0, @foodplan int = 0,
@octable varchar(100) = '', @pptable varchar(100) = '', @splittable varchar(100) = '', @expecteddep datetime = NULL, @p30 varchar(500) = '', @purpose varchar(500) = '', @p32 varchar(500) = '', @p33 int = 0, @p34 int = 0, @lt varchar(10) = 'Y',
@fp_details varchar(500) = '', @arrivedfrom varchar(100) = '', @destination varchar(100) = '', @autobill varchar(10) = 'N', @autoamt money = 0, @autoitem varchar(100) = '', @autoqty varchar(100) = '', @memo varchar(500) = '', @voucherno varchar(100) = '',
@idtype varchar(100) = '', @idno varchar(100) = '', @carno varchar(100) = '', @qcheck varchar(10) = 'N', @renttype int = 1, @lttype int = 0, @rent money = 0, @nrexst int = 0, @stopextra int = 0, @mktmgr int = 0, @st int = 0,
@dobm int = 0, @dobd int = 0, @domm int = 0, @domd int = 0, @extrabedcharges money = 0, @gstin varchar(50) = '', @extrabed decimal(18,2) = 0, @food decimal(18,2) = 0, @otacommctrlno numeric(18,0) = 0
AS
SET NOCOUNT ON
DECLARE @gno int, @rent1 money
IF NOT EXISTS (SELECT * FROM room WHERE rno = @rno)
BEGIN
RAISERROR('Room not found', 16, 1)
RETURN
END
IF EXISTS (SELECT * FROM room WHERE rno = @rno AND isnull(gno, 0) <> 0)
BEGIN
RAISERROR('The Room is already occupied', 16, 1)
RETURN
END
SELECT @gno = isnull(max(gno), 0) + 1 FROM guest
IF isnull(@eno, 0) = 0 SET @eno = @gno
SET @rent1 = CASE WHEN isnull(@rent, 0) = 0 THEN @nettrent ELSE @rent END
INSERT INTO guest (gno, eno, brno, grno, rno, pmode, name, add1, add2, add3, city, state, pin, phone, fax, email, rent, nettrent, discount, sc, company, cno, ci_date, ci_time, male, female, child, nationality, address, foodplan,
expecteddep, lt, fp_details, arrivedfrom, destination, autobill, autoamt, autoitem, autoqty, voucherno, idtype, idno, carno, qcheck, renttype1, lttype, nettrentexcludingst, stopextra, mktmgr, st, extrabedcharges, gstin, extrabed, food, otacommctrlno, userchkin, split, grpname, grpcounter)
VALUES (@gno, @eno, 0, @eno, @rno, @pmode, @name, @add1, @add2, @add3, @city, @state, @pin, @phone, @fax, @email, @rent1, @nettrent, @rent1 * isnull(@discrate, 0) / 100, @scrate, @company, @cno, isnull(@ci_date, getdate()), convert(varchar(8), isnull(@ci_date, getdate()), 108), @male, @female, @child, @nationality, @address, @foodplan,
@expecteddep, @lt, @fp_details, @arrivedfrom, @destination, @autobill, @autoamt, @autoitem, @autoqty, @voucherno, @idtype, @idno, @carno, @qcheck, @renttype, @lttype, @nrexst, @stopextra, @mktmgr, @st, @extrabedcharges, @gstin, @extrabed, @food, @otacommctrlno, (SELECT TOP 1 usernm FROM comuser WHERE [host_id] = host_id()), 'N',
isnull((SELECT TOP 1 grpname FROM guest WHERE eno = @eno AND co_date IS NULL AND gno <> @gno), ''), (SELECT count(*) FROM guest WHERE eno = @eno AND co_date IS NULL))
IF @@ERROR <> 0
BEGIN
RAISERROR('Error in Check-In', 16, 1)
RETURN
END
UPDATE room SET gno = @gno, guestname = @name, grpname = (SELECT grpname FROM guest WHERE gno = @gno) WHERE rno = @rno
GO
-- pbpga1: the reserved rooms still to arrive on a date (rr); caller: Frm_Occupancy.RoomChart.vb.
CREATE PROCEDURE pbpga1 @d1 datetime, @d2 datetime = NULL
AS
SET NOCOUNT ON
SELECT rr = isnull(sum(isnull(noofrooms, 0) - isnull(arrivedrooms, 0) - isnull(cancelledrooms, 0)), 0) FROM sptbrs_v1 WHERE datediff(d, arrivaldate, @d1) = 0 AND isnull(status, '') = '' AND cancelledon IS NULL
GO
-- pbpga1_hourly: for each hour of a date: rooms continuing (guests in house then), rooms reserved and rooms available; caller: Frm_ResHourly.vb (four columns in that order).
CREATE PROCEDURE pbpga1_hourly @dt datetime
AS
SET NOCOUNT ON
DECLARE @h int, @t datetime, @total int
CREATE TABLE #h (hr varchar(5), continuing int, reserved int, available int)
SELECT @total = count(*) FROM room
SET @h = 0
WHILE @h < 24
BEGIN
SET @t = dateadd(hh, @h, convert(datetime, convert(varchar(11), @dt, 106)))
INSERT INTO #h SELECT right('0' + ltrim(str(@h)), 2) + ':00',
(SELECT count(*) FROM guest WHERE ci_date <= @t AND (co_date IS NULL AND isnull(expecteddep, @t) >= @t OR co_date > @t)),
isnull((SELECT sum(isnull(noofrooms, 0) - isnull(arrivedrooms, 0) - isnull(cancelledrooms, 0)) FROM sptbrs_v1 WHERE arrivaldate <= @t AND departuredate > @t AND isnull(status, '') = '' AND cancelledon IS NULL), 0), 0
SET @h = @h + 1
END
UPDATE #h SET available = CASE WHEN @total - continuing - reserved > 0 THEN @total - continuing - reserved ELSE 0 END
SELECT hr, continuing, reserved, available FROM #h ORDER BY hr
GO
-- pbpga2: rooms by room type on a date: total, occupied, reserved to arrive, blocked, and available (the sixth column); caller: Frm_Occupancy.RoomChart.vb.
CREATE PROCEDURE pbpga2 @d1 datetime, @d2 datetime = NULL
AS
SET NOCOUNT ON
SELECT roomtype, total, occupied, reserved, blocked, CASE WHEN total - occupied - reserved > 0 THEN total - occupied - reserved ELSE 0 END AS available FROM (
SELECT r.roomtype, count(*) AS total, sum(CASE WHEN isnull(r.gno, 0) <> 0 THEN 1 ELSE 0 END) AS occupied,
isnull((SELECT sum(isnull(noofrooms, 0) - isnull(arrivedrooms, 0) - isnull(cancelledrooms, 0)) FROM sptbrs_v1 v WHERE v.roomtype = r.roomtype AND datediff(d, v.arrivaldate, @d1) >= 0 AND datediff(d, @d1, v.departuredate) > 0 AND isnull(v.status, '') = '' AND v.cancelledon IS NULL), 0) AS reserved,
sum(CASE WHEN dbo.getblockstatus(r.rno, @d1) = 'Y' THEN 1 ELSE 0 END) AS blocked
FROM room r GROUP BY r.roomtype) t ORDER BY roomtype
GO
-- pbpk1106: saves an edited restaurant bill: its lines from the work table (a copy of DUMMYKIT), the round-off, discounts, packing, part payment, card details, guest, mode and GSTIN, its amounts worked out again and its accounts posted again (serviceavouching); caller: Frm_EditKOT.vb.
CREATE PROCEDURE pbpk1106 @tb varchar(100), @bno int, @roff money = 0, @discount money = 0, @p5 money = 0, @sc money = 0, @userno int = 0, @p8 money = 0, @p9 money = 0, @p10 money = 0, @rtype int = 0, @ndiscount money = 0, @packing money = 0, @ndiscgst money = 0,
@partpayment money = NULL, @crname varchar(100) = NULL, @crnum varchar(100) = NULL, @crbank varchar(100) = NULL, @gno int = NULL, @mop int = NULL, @gstin varchar(100) = NULL
AS
SET NOCOUNT ON
DECLARE @outlet int
SELECT @outlet = outlet FROM kithist1 WHERE bno = @bno
IF @outlet IS NULL
BEGIN
RAISERROR('Bill not found', 16, 1)
RETURN
END
CREATE TABLE #l (code int, qty int, orate money, strate money, tax money, disc1 money, kot int, st1 money, cess1 money, sc1 money, cess2 money)
EXEC ('insert into #l (code,qty,orate,strate,tax,disc1,kot,st1,cess1,sc1,cess2) select code,qty,orate,strate,tax,disc1,kot,st1,cess1,sc1,cess2 from ' + @tb)
DELETE FROM kithist WHERE bno = @bno
INSERT INTO kithist (bno, code, name, qty, rate, tax, discount, st, cess, cess2, sc, strate, kot)
SELECT @bno, l.code, isnull((SELECT TOP 1 name FROM kitmast WHERE code = l.code AND outlet = @outlet), ''), l.qty, l.orate, l.tax, l.disc1, l.st1, l.cess1, l.cess2, l.sc1, l.strate, l.kot FROM #l l
UPDATE kithist1 SET roamt = @roff, ndiscount = @ndiscount, ndiscgst = @ndiscgst, packingchgs = @packing,
finalamt = (SELECT isnull(sum(isnull(qty, 0) * isnull(rate, 0) + isnull(tax, 0) - isnull(discount, 0) + isnull(st, 0) + isnull(cess, 0) + isnull(sc, 0) + isnull(cess2, 0)), 0) FROM kithist WHERE bno = @bno) + isnull(@roff, 0) + isnull(@packing, 0) - isnull(@ndiscount, 0),
partpayment = isnull(@partpayment, partpayment), crname1 = isnull(@crname, crname1), crnum1 = isnull(@crnum, crnum1), crbank1 = isnull(@crbank, crbank1), gno1 = isnull(@gno, gno1), pmode1 = isnull(@mop, pmode1), gstin = isnull(@gstin, gstin)
WHERE bno = @bno
INSERT INTO acclog (narration, txntype, usernm) VALUES ('Restaurant Bill No.' + ltrim(str(@bno)) + ' edited by user ' + ltrim(str(@userno)), 1106, '')
IF isnull((SELECT pmode FROM kithist1 WHERE bno = @bno), -1) <> -1 EXEC serviceavouching @bno
GO
-- pbpk1508: deletes a restaurant bill: its lines, its KOT lines, its posted accounts (updtbal takes them off the balances) and its header, with a line in acclog naming the user; caller: Frm_F12Sales.vb (Delete).
CREATE PROCEDURE pbpk1508 @bno int, @usernm varchar(100) = '', @userno int = 0
AS
SET NOCOUNT ON
IF NOT EXISTS (SELECT * FROM kithist1 WHERE bno = @bno)
BEGIN
RAISERROR('Bill not found', 16, 1)
RETURN
END
INSERT INTO acclog (narration, txntype, usernm) SELECT 'Restaurant Bill No.' + ltrim(str(bno)) + ' of ' + ltrim(convert(varchar(20), finalamt)) + ' deleted', 1508, @usernm FROM kithist1 WHERE bno = @bno
DELETE FROM vouchers WHERE txntype = 'KB' AND txnno2 = @bno
DELETE FROM kithist WHERE bno = @bno
DELETE FROM currentkot WHERE bno = @bno
DELETE FROM kithist1 WHERE bno = @bno
GO
-- pbpkb1u: raises and settles a direct restaurant bill from a work table of lines (a copy of DUMMYKIT: code, qty, orate, strate, amount, tax, disc1, kot, ..., st1, cess1, sc1, cess2) and returns its number, with the mode of payment as KITPayment gives it (1 cash, 2 the guest's room @gno, 3 bill receivable, 4 the GL account @gno, kept in gl, 5 card, 6 complimentary); its accounts are posted (serviceavouching); callers: Frm_KitchenNEW.vb, Frm_FlexiRateBillingNEW.Members.vb (same-day bills; pbpkb1u_co for past dates).
CREATE PROCEDURE pbpkb1u @tb varchar(100), @outlet int, @dt datetime, @mop int = 0, @disc money = 0, @gno int = 0, @gname varchar(100) = '', @cname varchar(100) = '', @ctype varchar(100) = '', @rno int = 0, @waiter int = 0, @roff money = 0, @rtype int = 0, @p14 int = 0,
@scrate money = 0, @stset int = 0, @scset int = 0, @bno int = NULL OUTPUT, @usernm varchar(100) = '', @pax varchar(100) = '1', @p21 varchar(100) = '', @p22 varchar(100) = '', @p23 varchar(100) = '', @p24 varchar(100) = '', @ndiscount money = 0, @packing money = 0, @gstin varchar(100) = '', @gstinsplit varchar(100) = '', @ndiscgst money = 0
AS
SET NOCOUNT ON
IF @mop = 2 AND NOT EXISTS (SELECT * FROM guest WHERE gno = @gno AND co_date IS NULL)
BEGIN
RAISERROR('The guest is not in house. The bill can not be put on the room', 16, 1)
RETURN
END
CREATE TABLE #l (code int, qty int, orate money, strate money, tax money, disc1 money, kot int, st1 money, cess1 money, sc1 money, cess2 money)
EXEC ('insert into #l (code,qty,orate,strate,tax,disc1,kot,st1,cess1,sc1,cess2) select code,qty,orate,strate,tax,disc1,kot,st1,cess1,sc1,cess2 from ' + @tb)
IF NOT EXISTS (SELECT * FROM #l)
BEGIN
RAISERROR('There are no items in the bill', 16, 1)
RETURN
END
SELECT @bno = isnull(max(bno), 0) + 1 FROM kithist1
INSERT INTO kithist1 (bno, sno, outlet, txndt, txntime, ptype, gno, rno, name, crname, gstin, usernm, pmode, wno, packingchgs, ndiscount, ndiscgst, roamt, scrate, stset, finalamt, split, pax, gl)
SELECT @bno, isnull((SELECT max(sno) FROM kithist1 WHERE outlet = @outlet), 0) + 1, @outlet, @dt, convert(varchar(8), @dt, 108), 0, @gno, @rno, @gname, @cname, @gstin, @usernm, @mop, @waiter, @packing, @ndiscount, @ndiscgst,
@roff, @scrate, @stset,
sum(isnull(qty, 0) * isnull(orate, 0) + isnull(tax, 0) - isnull(disc1, 0) + isnull(st1, 0) + isnull(cess1, 0) + isnull(sc1, 0) + isnull(cess2, 0)) + isnull(@roff, 0) + isnull(@packing, 0) - isnull(@ndiscount, 0),
CASE WHEN rtrim(isnull(@gstinsplit, '')) <> '' THEN 'Y' ELSE 'N' END, @pax, CASE WHEN @mop = 4 THEN convert(varchar(100), @gno) ELSE '' END
FROM #l
INSERT INTO kithist (bno, code, name, qty, rate, tax, discount, st, cess, cess2, sc, strate, kot)
SELECT @bno, l.code, isnull((SELECT TOP 1 name FROM kitmast WHERE code = l.code AND outlet = @outlet), ''), l.qty, l.orate, l.tax, l.disc1, l.st1, l.cess1, l.cess2, l.sc1, l.strate, l.kot FROM #l l
EXEC serviceavouching @bno
GO
-- pbpkb1u_co: as pbpkb1u for a bill of a past date, whose callers pass the pax in the 22nd place rather than the 20th; callers: Frm_KitchenNEW.vb, Frm_FlexiRateBillingNEW.Members.vb.
CREATE PROCEDURE pbpkb1u_co @tb varchar(100), @outlet int, @dt datetime, @mop int = 0, @disc money = 0, @gno int = 0, @gname varchar(100) = '', @cname varchar(100) = '', @ctype varchar(100) = '', @rno int = 0, @waiter int = 0, @roff money = 0, @rtype int = 0, @p14 int = 0,
@scrate money = 0, @stset int = 0, @scset int = 0, @bno int = NULL OUTPUT, @usernm varchar(100) = '', @p20 varchar(100) = '', @p21 varchar(100) = '', @pax varchar(100) = '1', @p23 varchar(100) = '', @p24 varchar(100) = '', @ndiscount money = 0, @packing money = 0, @gstin varchar(100) = '', @gstinsplit varchar(100) = '', @ndiscgst money = 0
AS
SET NOCOUNT ON
EXEC pbpkb1u @tb, @outlet, @dt, @mop, @disc, @gno, @gname, @cname, @ctype, @rno, @waiter, @roff, @rtype, @p14, @scrate, @stset, @scset, @bno OUTPUT, @usernm, @pax, '', '', '', '', @ndiscount, @packing, @gstin, @gstinsplit, @ndiscgst
GO
-- pbpp1u: raises a service (phone and other charges) bill of an outlet for a guest from a work table of lines (a copy of DUMMYPH: name, amt) into phone and phhist, put on the guest's room (pmode 2) with its GST, and returns its cno; caller: Frm_ServiceCBilling.vb (select CNO=@OCNO, then PRINTPH).
CREATE PROCEDURE pbpp1u @table varchar(100), @outlet int, @txndt datetime, @entrytype int = 0, @p5 int = 0, @gno int = 0, @narration varchar(500) = '', @narration1 varchar(500) = '', @compname varchar(500) = '', @p10 int = 0, @cno int = NULL OUTPUT,
@p12 int = 0, @p13 int = 0, @strate money = 0, @gst money = 0, @p16 int = 0, @gstin varchar(100) = '', @gstinsplit varchar(100) = ''
AS
SET NOCOUNT ON
IF NOT EXISTS (SELECT * FROM guest WHERE gno = @gno AND co_date IS NULL)
BEGIN
RAISERROR('The guest is not in house', 16, 1)
RETURN
END
CREATE TABLE #l (name varchar(100), amt money)
EXEC ('insert into #l (name,amt) select name,amt from ' + @table)
INSERT INTO phone (gno, outlet, txndt, name, pmode, stamt, finalamt, gstin, split, sno, usernm)
SELECT @gno, @outlet, @txndt, name, 2, isnull(@gst, 0), isnull((SELECT sum(amt) FROM #l), 0) + isnull(@gst, 0), @gstin, CASE WHEN rtrim(isnull(@gstinsplit, '')) <> '' THEN 'Y' ELSE 'N' END,
isnull((SELECT max(sno) FROM phone WHERE outlet = @outlet), 0) + 1, (SELECT TOP 1 usernm FROM comuser WHERE [host_id] = host_id()) FROM guest WHERE gno = @gno
SET @cno = @@IDENTITY
INSERT INTO phhist (cno, partic, amount) SELECT @cno, name, amt FROM #l
GO
-- pbvc: posts the accounts of a room bill as one voucher group (txntype HB, txnno2 the bill's cno), replacing what was posted for it before: room rent (15), other charges (18: with the bills and calls put on the room in item1..item10, less the restaurant's, which come off room service receivable 24), service charges (49), luxury tax (47) and GST (75) credited, the discounts (13, 63) debited, the food bills put on the room (kithist1.pmode 2) taken off room service receivable (24), the food bill taken at the settlement (billhist1.foodbill) credited to 58 (the ledger RMS Configuration names by its narration for extra charges), each advance of the bill's company and side (split, as createbill prints them) debited by its mode (1 cash 1, 2 card 22, others bills receivable 23), the bill's advance set to their sum and its total1 moved by the change, and the balance by the bill's mode (0 cash 1, 1 card 22, 2/3/4 the bill's GL account or bills receivable 23); updtbal moves the balances; callers: Frm_RentPosting.vb, Frm_AdvInd.vb, Frm_MassRent.vb, pbpa1508.
CREATE PROCEDURE pbvc @cno int
AS
SET NOCOUNT ON
DECLARE @company int, @fy int, @txndt datetime, @bno int, @mop int, @gl int, @grno int, @adv money, @due money, @split varchar(10)
IF NOT EXISTS (SELECT * FROM billhist1 WHERE cno = @cno)
BEGIN
RAISERROR('Bill not found', 16, 1)
RETURN
END
SELECT @company = isnull(company, 1), @txndt = isnull(txndt, getdate()), @bno = CASE WHEN isnumeric(bno) = 1 THEN convert(int, bno) ELSE 0 END, @mop = isnull(mop, 0), @gl = CASE WHEN isnumeric(glactno) = 1 THEN convert(int, glactno) ELSE 0 END, @split = isnull(split, '') FROM billhist1 WHERE cno = @cno
SET @fy = dbo.findfy(@company, @txndt)
DELETE FROM vouchers WHERE txntype = 'HB' AND txnno2 = @cno
SELECT @grno = isnull(max(grno), 0) + 1 FROM vouchers
CREATE TABLE #v (actnum int, amt money, amttyp varchar(1), partic varchar(200))
INSERT INTO #v SELECT 15, sum(isnull(rent, 0)), 'C', 'ROOM RENT' FROM billhist WHERE cno = @cno
INSERT INTO #v SELECT 18, sum(isnull(otherchgs, 0) + isnull(food, 0) + isnull(extrabed, 0) + isnull(item1, 0) + isnull(item2, 0) + isnull(item3, 0) + isnull(item4, 0) + isnull(item5, 0) + isnull(item6, 0) + isnull(item7, 0) + isnull(item8, 0) + isnull(item9, 0) + isnull(item10, 0)), 'C', 'OTHER CHARGES' FROM billhist WHERE cno = @cno
INSERT INTO #v SELECT 49, sum(isnull(sc, 0)), 'C', 'SERVICE CHARGES' FROM billhist WHERE cno = @cno
INSERT INTO #v SELECT 47, sum(isnull(lt, 0)), 'C', 'LUXURY TAX' FROM billhist WHERE cno = @cno
INSERT INTO #v SELECT 75, sum(isnull(st, 0) + isnull(cess, 0) + isnull(cess2, 0)), 'C', 'GST ON ROOM RENT' FROM billhist WHERE cno = @cno
INSERT INTO #v SELECT 13, sum(isnull(discount, 0)), 'D', 'DISCOUNT ON ROOM RENT' FROM billhist WHERE cno = @cno
INSERT INTO #v SELECT 63, isnull(spldiscount, 0), 'D', 'SPECIAL DISCOUNT' FROM billhist1 WHERE cno = @cno
INSERT INTO #v SELECT 24, sum(isnull(finalamt, 0)), 'C', 'ROOM SERVICE' FROM kithist1 WHERE pmode = 2 AND gno IN (SELECT gno FROM dbo.billguests(@cno))
UPDATE #v SET amt = amt - isnull((SELECT sum(amt) FROM #v WHERE actnum = 24), 0) WHERE actnum = 18
INSERT INTO #v SELECT 58, CASE WHEN isnumeric(foodbill) = 1 THEN convert(money, foodbill) ELSE 0 END, 'C', 'FOOD BILL' FROM billhist1 WHERE cno = @cno
INSERT INTO #v SELECT CASE WHEN mop = 2 THEN 22 WHEN mop = 1 THEN 1 ELSE 23 END, amount, 'D', 'ADVANCE NO.' + ltrim(str(cno)) FROM advance WHERE gno IN (SELECT gno FROM dbo.billguests(@cno)) AND isnull(company, 1) = @company AND (isnull(split, '') = @split OR @split NOT IN ('Y', 'N')) AND isnull(amount, 0) <> 0
SELECT @adv = isnull(sum(amt), 0) FROM #v WHERE partic LIKE 'ADVANCE NO.%'
UPDATE billhist1 SET total1 = isnull(total1, 0) + isnull(advance, 0) - @adv, advance = @adv WHERE cno = @cno
SELECT @due = isnull(sum(CASE WHEN amttyp = 'C' THEN amt ELSE -amt END), 0) FROM #v
INSERT INTO #v SELECT CASE WHEN @mop = 0 THEN 1 WHEN @mop = 1 THEN 22 WHEN @gl <> 0 THEN @gl ELSE 23 END, abs(@due), CASE WHEN @due >= 0 THEN 'D' ELSE 'C' END, 'BILL NO.' + ltrim(str(@bno))
INSERT INTO vouchers (company, fy, grno, txndt, tmstmp, actnum, amt, amttyp, partic, billno, txnno2, txntype)
SELECT @company, @fy, @grno, @txndt, getdate(), actnum, amt, amttyp, partic, @bno, @cno, 'HB' FROM #v WHERE isnull(amt, 0) <> 0
IF @@ERROR <> 0 RAISERROR('Error in posting the Bill', 16, 1)
GO
-- serviceavouching: posts the accounts of a restaurant bill as one voucher group (txntype KB, txnno2 the bill number), replacing what was posted for it: the sales net of discount (16) and the taxes (55) credited, the bill's amount debited by its mode as kithist1.pmode holds it (1 cash 1, 5 card 22, 3 bills receivable 23, 4 the bill's GL account when it is a number, 2 room service receivable 24, 6 complimentary 26); updtbal moves the balances; callers: Frm_F12Sales.vb (voucher posting), spkblp, pbpkb1u, pbpk1106.
CREATE PROCEDURE serviceavouching @bno int
AS
SET NOCOUNT ON
DECLARE @company int, @fy int, @txndt datetime, @pmode int, @gl varchar(100), @grno int, @sales money, @tax money, @amt money
IF NOT EXISTS (SELECT * FROM kithist1 WHERE bno = @bno)
BEGIN
RAISERROR('Bill not found', 16, 1)
RETURN
END
SELECT @company = isnull((SELECT TOP 1 company FROM outlet WHERE code = k.outlet), 1), @txndt = isnull(k.txndt, getdate()), @pmode = isnull(k.pmode, 0), @gl = isnull(k.gl, ''), @amt = isnull(k.finalamt, 0) FROM kithist1 k WHERE k.bno = @bno
IF isnull(@company, 0) = 0 SET @company = 1
SET @fy = dbo.findfy(@company, @txndt)
SELECT @tax = isnull(sum(isnull(tax, 0) + isnull(st, 0) + isnull(cess, 0) + isnull(cess2, 0)), 0) FROM kithist WHERE bno = @bno
SET @sales = @amt - @tax
DELETE FROM vouchers WHERE txntype = 'KB' AND txnno2 = @bno
SELECT @grno = isnull(max(grno), 0) + 1 FROM vouchers
INSERT INTO vouchers (company, fy, grno, txndt, tmstmp, actnum, amt, amttyp, partic, billno, txnno2, txntype)
SELECT @company, @fy, @grno, @txndt, getdate(), a, v, t, 'RESTAURANT BILL NO.' + ltrim(str(@bno)), @bno, @bno, 'KB' FROM (
SELECT 16 AS a, @sales AS v, 'C' AS t UNION ALL SELECT 55, @tax, 'C'
UNION ALL SELECT CASE @pmode WHEN 1 THEN 1 WHEN 5 THEN 22 WHEN 3 THEN 23 WHEN 4 THEN CASE WHEN isnumeric(@gl) = 1 THEN convert(int, @gl) ELSE 23 END WHEN 2 THEN 24 WHEN 6 THEN 26 ELSE 1 END, @amt, 'D') x
WHERE v <> 0
IF @@ERROR <> 0 RAISERROR('Error in posting the Restaurant Bill', 16, 1)
GO
-- cashflow: each account of a company's year with its group, category and P/L sub-group names and its flow of each calendar month (credit minus debit); read by Frm_CashFlow.
CREATE VIEW cashflow AS
SELECT g.[company], g.[fy], g.[grp], g.[flag], isnull(r.[name], '') AS [grpname], isnull(f.[name], '') AS [flgname], isnull(s.[name], '') AS [sgrpname], g.[cgp_desc] AS [Title of Account], isnull(g.[opgbal], 0) AS [opgbal], isnull(g.[balance], 0) AS [balance],
isnull(g.[credit1], 0) - isnull(g.[debit1], 0) AS [January], isnull(g.[credit2], 0) - isnull(g.[debit2], 0) AS [February], isnull(g.[credit3], 0) - isnull(g.[debit3], 0) AS [March], isnull(g.[credit4], 0) - isnull(g.[debit4], 0) AS [April],
isnull(g.[credit5], 0) - isnull(g.[debit5], 0) AS [May], isnull(g.[credit6], 0) - isnull(g.[debit6], 0) AS [June], isnull(g.[credit7], 0) - isnull(g.[debit7], 0) AS [July], isnull(g.[credit8], 0) - isnull(g.[debit8], 0) AS [August],
isnull(g.[credit9], 0) - isnull(g.[debit9], 0) AS [September], isnull(g.[credit10], 0) - isnull(g.[debit10], 0) AS [October], isnull(g.[credit11], 0) - isnull(g.[debit11], 0) AS [November], isnull(g.[credit12], 0) - isnull(g.[debit12], 0) AS [December]
FROM glprimld g LEFT JOIN glgroup r ON r.code = g.grp LEFT JOIN glflag f ON f.code = g.flag LEFT JOIN glsubgrp s ON s.code = g.subgrp
GO
-- shiftf12: fills temps12 with the sundry debtors (flag 3) of the first company for the financial year of a date: the name (aname), the net due over the linked companies as debit (negative) or credit balance, then a block per company (company 1 and each company marked link='Y', by number) of the link to its ledger (hyperN, 'shiftf12?fy=..&actno=..'), its balance (balance + company number), year (fy, fyN) and number (coN), and last the account's linkid in linker; a debtor whose companies' balances net to zero is kept only when @linked is 1; caller: Frm_ShiftF12.vb (select * from temps12).
CREATE PROCEDURE shiftf12 @dt datetime, @linked int = 0
AS
SET NOCOUNT ON
IF object_id('temps12') IS NOT NULL DROP TABLE temps12
DECLARE @d varchar(30), @co int, @n int, @bal varchar(1000), @cols varchar(4000), @sum varchar(1000), @any varchar(1000), @sql varchar(8000)
SELECT @d = '''' + convert(varchar(30), @dt, 106) + '''', @co = 1, @n = 1, @sum = 'balance1', @any = 'balance1 <> 0'
SET @cols = '''shiftf12?fy='' + ltrim(str(g.fy)) + ''&actno='' + ltrim(str(g.cgp_actno)) AS hyper1, isnull(g.balance, 0) AS balance1, g.fy AS fy, 1 AS co1'
WHILE 1 = 1
BEGIN
SET @co = (SELECT min(company) FROM company WHERE link = 'Y' AND company > @co)
IF @co IS NULL BREAK
SET @n = @n + 1
SET @bal = '(SELECT isnull(sum(g2.balance), 0) FROM linker l1 JOIN linker l2 ON l2.linkid = l1.linkid JOIN glprimld g2 ON g2.company = l2.company AND g2.cgp_actno = l2.actnum WHERE l1.company = 1 AND l1.actnum = g.cgp_actno AND l2.company = ' + ltrim(str(@co)) + ' AND g2.fy = dbo.findfy(' + ltrim(str(@co)) + ', ' + @d + '))'
SET @cols = @cols + ', ''shiftf12?fy='' + ltrim(str(dbo.findfy(' + ltrim(str(@co)) + ', ' + @d + '))) + ''&actno='' + ltrim(str(isnull((SELECT TOP 1 l2.actnum FROM linker l1 JOIN linker l2 ON l2.linkid = l1.linkid WHERE l1.company = 1 AND l1.actnum = g.cgp_actno AND l2.company = ' + ltrim(str(@co)) + '), 0))) AS hyper' + ltrim(str(@n))
+ ', ' + @bal + ' AS balance' + ltrim(str(@co)) + ', dbo.findfy(' + ltrim(str(@co)) + ', ' + @d + ') AS fy' + ltrim(str(@n)) + ', ' + ltrim(str(@co)) + ' AS co' + ltrim(str(@n))
SELECT @sum = @sum + ' + balance' + ltrim(str(@co)), @any = @any + ' OR balance' + ltrim(str(@co)) + ' <> 0'
END
SET @sql = 'SELECT g.cgp_desc AS aname, convert(money, 0) AS debitbal, convert(money, 0) AS creditbal, ' + @cols + ', (SELECT TOP 1 linkid FROM linker WHERE company = 1 AND actnum = g.cgp_actno) AS linkid INTO temps12 FROM glprimld g WHERE g.company = 1 AND g.fy = dbo.findfy(1, ' + @d + ') AND g.flag = 3 ORDER BY g.cgp_desc'
EXEC (@sql)
SET @sql = 'DELETE FROM temps12 WHERE NOT (' + @any + ')' + CASE WHEN @linked = 1 THEN '' ELSE ' OR ' + @sum + ' = 0' END
EXEC (@sql)
SET @sql = 'UPDATE temps12 SET debitbal = CASE WHEN ' + @sum + ' < 0 THEN ' + @sum + ' ELSE 0 END, creditbal = CASE WHEN ' + @sum + ' > 0 THEN ' + @sum + ' ELSE 0 END'
EXEC (@sql)
GO
-- smsinfo: the day's figures for the owner's SMS: rooms occupied, cash received (restaurant cash bills and cash advances), rent charged and banquet advances; caller: ModuleSMS.vb.
CREATE PROCEDURE smsinfo @dt datetime, @rooms numeric(18,0) = NULL OUTPUT, @cash money = NULL OUTPUT, @rent money = NULL OUTPUT, @banquet money = NULL OUTPUT
AS
SET NOCOUNT ON
SELECT @rooms = count(*) FROM guest WHERE datediff(d, ci_date, @dt) >= 0 AND (co_date IS NULL OR datediff(d, @dt, co_date) > 0)
SELECT @cash = isnull((SELECT sum(finalamt) FROM kithist1 WHERE pmode = 1 AND datediff(d, txndt, @dt) = 0), 0) + isnull((SELECT sum(amount) FROM advance WHERE mop = 1 AND datediff(d, txndt, @dt) = 0), 0)
SELECT @rent = isnull(sum(rent), 0) FROM billhist WHERE datediff(d, txndt, @dt) = 0
SELECT @banquet = isnull(sum(amount), 0) FROM banqadv WHERE datediff(d, txndt, @dt) = 0
GO
-- speptr: puts a telephone call record (epbx) on a guest's account, or with guest 0 records it paid in cash; the guest's name or CASH goes in its name, as EPBX Call Details lists it; caller: Frm_EPBXVou.vb.
CREATE PROCEDURE speptr @ctrlno int, @gno int = 0
AS
SET NOCOUNT ON
UPDATE epbx SET gno = isnull(@gno, 0), name = CASE WHEN isnull(@gno, 0) = 0 THEN 'CASH' ELSE (SELECT name FROM guest WHERE gno = @gno) END WHERE ctrlno = @ctrlno
GO
-- spexro: charges the extra bed of a guest for a day once (heads above the room's capacity at the guest's extra bed charge); caller: HMSMain.AccountsAndTimer.vb (auto charges).
CREATE PROCEDURE spexro @gno int, @dt datetime, @heads int, @rno int
AS
SET NOCOUNT ON
DECLARE @extra int
SELECT @extra = @heads - isnull(capacity, 0) FROM room WHERE rno = @rno
IF isnull(@extra, 0) > 0 AND NOT EXISTS (SELECT * FROM extrabed WHERE gno = @gno AND datediff(d, txndt, @dt) = 0)
INSERT INTO extrabed (gno, txndt, amt) SELECT @gno, @dt, @extra * isnull(extrabedcharges, 0) FROM guest WHERE gno = @gno
GO
-- sphsnocode: the HSN/SAC summary of the period for the GST return, B2B (bills with a GSTIN, @b2b 1) or B2CS (without): restaurant bills by their outlet's SAC and rate, room bills under 996311; caller: Frm_GSTHSNReport.vb (the report's "command" table).
CREATE PROCEDURE sphsnocode @d1 datetime, @d2 datetime, @b2b int
AS
SET NOCOUNT ON
SELECT hsn, description, uqc = 'OTH', sum(qty) AS qty, rate, sum(taxable) AS taxable, 0 AS igst, round(sum(tax) / 2, 2) AS cgst, sum(tax) - round(sum(tax) / 2, 2) AS sgst, sum(cess) AS cess, sum(taxable + tax + cess) AS total FROM (
SELECT isnull(o.sac, '') AS hsn, isnull(o.name, '') AS description, isnull(h.qty, 0) AS qty, isnull(h.strate, 0) AS rate, isnull(h.qty, 0) * isnull(h.rate, 0) - isnull(h.discount, 0) AS taxable, isnull(h.st, 0) + isnull(h.tax, 0) AS tax, isnull(h.cess, 0) + isnull(h.cess2, 0) AS cess
FROM kithist h JOIN kithist1 k ON k.bno = h.bno LEFT JOIN outlet o ON o.code = k.outlet
WHERE datediff(d, @d1, k.txndt) >= 0 AND datediff(d, k.txndt, @d2) >= 0 AND isnull(k.pmode, 0) <> 6 AND (CASE WHEN rtrim(isnull(k.gstin, '')) = '' THEN 0 ELSE 1 END) = @b2b
UNION ALL
SELECT '996311', 'ROOM RENT', 1, CASE WHEN isnull(b.rent, 0) - isnull(b.discount, 0) = 0 THEN 0 ELSE round(isnull(b.st, 0) * 100 / (isnull(b.rent, 0) - isnull(b.discount, 0)), 0) END, isnull(b.rent, 0) - isnull(b.discount, 0), isnull(b.st, 0), isnull(b.cess, 0) + isnull(b.cess2, 0)
FROM billhist b JOIN billhist1 h1 ON h1.cno = b.cno
WHERE datediff(d, @d1, h1.txndt) >= 0 AND datediff(d, h1.txndt, @d2) >= 0 AND h1.split NOT IN ('C', 'F') AND (CASE WHEN rtrim(isnull(h1.gstin, '')) = '' THEN 0 ELSE 1 END) = @b2b
) x GROUP BY hsn, description, rate ORDER BY hsn, rate
GO
-- spkblnew: raises the bills of the pending KOTs of a table, room or door customer (pend_type, pend_code): one bill per outlet (kithist1, next bno, next serial of the outlet, kept on its KOT lines too as the settlement list shows it; split 'N', a bill to e-invoice), the outlet's discount and coupon amount from the work tables, the KOT lines numbered with the bill, with their VAT on the quantity billed, their GST and cesses (getservicetaxr, for an outlet that attracts it; the bill's in each line's servicetax and cess, as the settlement list adds them) and the bill's round-off and the outlet's VAT-after-discount and VAT-on-GST flags that the sale tax report reads and the lines' waiter, as the KOT-wise report joins it (an outlet that rounds off: a fraction over 0.5, or of 0.5 with setting g_kitroff 1, rounds up) as the order screens work them out, and copied to kithist; each new bill's number and amounts go into the work table @kftable (a copy of DUMMYKF); callers: Frm_KOT_Final.BillSettle.vb, Frm_TouchFinal.vb.
CREATE PROCEDURE spkblnew @pendtype int, @pcode varchar(100), @disctable varchar(100) = '', @kftable varchar(100) = '', @pax int = 1, @coupontable varchar(100) = '', @usernm varchar(100) = '', @packing money = 0, @gstin varchar(100) = '', @guestname varchar(100) = ''
AS
SET NOCOUNT ON
DECLARE @outlet int, @bno int, @sno int, @disc money, @coupon money, @sql varchar(1000), @k int, @amt money, @dt datetime, @st decimal(14,2), @cs decimal(14,2), @cs2 money, @tot money, @ro money
SET @dt = getdate()
CREATE TABLE #d (outlet int, discount money, couponamt money)
IF rtrim(isnull(@disctable, '')) <> '' EXEC ('insert into #d (outlet,discount,couponamt) select outlet,discount,couponamt from ' + @disctable)
CREATE TABLE #c (outlet int, amt money)
IF rtrim(isnull(@coupontable, '')) <> '' EXEC ('insert into #c (outlet,amt) select outlet,amt from ' + @coupontable)
SET @outlet = -1
WHILE EXISTS (SELECT * FROM currentkot WHERE pend_type = @pendtype AND pend_code = @pcode AND isnull(bno, 0) = 0 AND outlet > @outlet)
BEGIN
SELECT @outlet = min(outlet) FROM currentkot WHERE pend_type = @pendtype AND pend_code = @pcode AND isnull(bno, 0) = 0 AND outlet > @outlet
SELECT @bno = isnull(max(bno), 0) + 1 FROM kithist1
SELECT @sno = isnull(max(sno), 0) + 1 FROM kithist1 WHERE outlet = @outlet
SELECT @disc = isnull(max(discount), 0) FROM #d WHERE outlet = @outlet
SELECT @coupon = isnull(sum(amt), 0) FROM #c WHERE outlet = @outlet
UPDATE currentkot SET bno = @bno, sno = @sno, drate = @disc, damt = round(isnull(qty, 0) * isnull(rate, 0) * @disc / 100, 2), packingchgs = @packing, ppcouponamt = @coupon
WHERE pend_type = @pendtype AND pend_code = @pcode AND isnull(bno, 0) = 0 AND outlet = @outlet
UPDATE currentkot SET tax = round(isnull(qty, 0) * isnull(rate, 0) * isnull(strate, 0) / 100, 2) WHERE bno = @bno
SET @k = 0
WHILE EXISTS (SELECT * FROM outlet WHERE code = @outlet AND servicetax = 'Y') AND EXISTS (SELECT * FROM currentkot WHERE bno = @bno AND kotctrlno > @k)
BEGIN
SELECT @k = min(kotctrlno) FROM currentkot WHERE bno = @bno AND kotctrlno > @k
SELECT @amt = isnull(qty, 0) * isnull(rate, 0) FROM currentkot WHERE kotctrlno = @k
EXEC getservicetaxr @amt, @dt, @st OUTPUT, @cs OUTPUT, @outlet, 1000, @cs2 OUTPUT
UPDATE currentkot SET st1 = @st, cess1 = @cs, cess21 = @cs2 WHERE kotctrlno = @k
END
SELECT @st = sum(isnull(st1, 0)), @cs = sum(isnull(cess1, 0) + isnull(cess21, 0)) FROM currentkot WHERE bno = @bno
UPDATE currentkot SET servicetax = @st, cess = @cs WHERE bno = @bno
SELECT @tot = sum(isnull(qty, 0) * isnull(rate, 0) + isnull(tax, 0) - isnull(damt, 0) + isnull(st1, 0) + isnull(cess1, 0) + isnull(sc1, 0) + isnull(cess21, 0)) + @packing - @coupon FROM currentkot WHERE bno = @bno
SET @ro = 0
IF EXISTS (SELECT * FROM outlet WHERE code = @outlet AND roundoff = 'Y') SET @ro = CASE WHEN @tot - floor(@tot) > 0.5 OR (@tot - floor(@tot) = 0.5 AND isnull((SELECT TOP 1 g_kitroff FROM setting), 0) = 1) THEN ceiling(@tot) - @tot ELSE floor(@tot) - @tot END
UPDATE currentkot SET roamt = @ro WHERE bno = @bno
INSERT INTO kithist1 (bno, sno, outlet, txndt, txntime, ptype, gno, rno, name, guestname, gstin, usernm, pmode, packingchgs, ppcouponamt, roamt, finalamt, tno, pax, stset, vatonst, wno, split)
SELECT @bno, @sno, @outlet, getdate(), convert(varchar(8), getdate(), 108), @pendtype, CASE WHEN @pendtype = 2 AND isnumeric(@pcode) = 1 THEN convert(int, @pcode) ELSE 0 END,
CASE WHEN @pendtype = 2 AND isnumeric(@pcode) = 1 THEN isnull((SELECT TOP 1 rno FROM guest WHERE gno = convert(int, @pcode)), 0) ELSE 0 END,
@guestname, @guestname, @gstin, @usernm, -1, @packing, @coupon, max(isnull(roamt, 0)),
sum(isnull(qty, 0) * isnull(rate, 0) + isnull(tax, 0) - isnull(damt, 0) + isnull(st1, 0) + isnull(cess1, 0) + isnull(sc1, 0) + isnull(cess21, 0)) + max(isnull(roamt, 0)) + @packing - @coupon,
CASE WHEN @pendtype = 1 AND isnumeric(@pcode) = 1 THEN convert(int, @pcode) ELSE 0 END, @pax, (SELECT TOP 1 isnull(stset, 0) FROM outlet WHERE code = @outlet), (SELECT TOP 1 isnull(vatonst, 0) FROM outlet WHERE code = @outlet), max(isnull(waiter, 0)), 'N'
FROM currentkot WHERE bno = @bno
INSERT INTO kithist (bno, code, name, qty, rate, tax, discount, st, cess, cess2, sc, strate, kot, preference)
SELECT bno, code, name, qty, rate, tax, damt, st1, cess1, cess21, sc1, strate, kot, preference FROM currentkot WHERE bno = @bno
SET @sql = 'insert into ' + @kftable + ' (bno,amt,servicetax,cess,scamt,roamt,packingchgs,ppcouponamt,ppc) select bno,finalamt,servicetax,cess,scamt,roamt,packingchgs,ppcouponamt,ppcouponamt from kithist1 where bno=' + convert(varchar(20), @bno)
IF rtrim(isnull(@kftable, '')) <> '' EXEC (@sql)
END
GO
-- spkblp: settles restaurant bills: the bill given (or, with bill 0, every raised bill of the table, room or door customer) takes the mode of payment (1 cash, 2 the guest's room, 3 bill receivable, 4 GL account: its number in @gno, else its name, 5 card, 6 complimentary), the card holder, party or account name (@billagainst, kept in crname as the bill print shows it; a complimentary bill's party also in name, as the complimentary report reads it) or the part payment's, a part payment and its mode, and the GSTINs; its accounts are posted (serviceavouching) and its KOT lines leave the running orders (currentkot), freeing the table; callers: Frm_KOT_Final.BillSettle.vb, Frm_KOT_Pymt.vb, Frm_TouchSettle.vb.
CREATE PROCEDURE spkblp @pcode varchar(100), @pmode int = 0, @gno int = 0, @billagainst varchar(100) = '', @crno varchar(100) = '', @cardtype varchar(100) = '', @ptype int = 0, @p8 varchar(100) = '', @bno int = 0, @partamt money = 0,
@crname varchar(100) = '', @crnum varchar(100) = '', @crtype varchar(100) = '', @billnogiven int = 0, @partmop int = 0, @gstin varchar(100) = '', @gstinsplit varchar(100) = ''
AS
SET NOCOUNT ON
DECLARE @b int
CREATE TABLE #b (bno int)
IF isnull(@bno, 0) <> 0 INSERT INTO #b VALUES (@bno)
ELSE INSERT INTO #b SELECT DISTINCT bno FROM currentkot WHERE pend_code = @pcode AND (pend_type = @ptype OR isnull(@ptype, 0) = 0) AND isnull(bno, 0) <> 0 AND bno IN (SELECT bno FROM kithist1 WHERE isnull(pmode, -1) = -1)
IF NOT EXISTS (SELECT * FROM kithist1 WHERE bno IN (SELECT bno FROM #b))
BEGIN
RAISERROR('There is no bill to settle', 16, 1)
RETURN
END
IF @pmode = 2 AND NOT EXISTS (SELECT * FROM guest WHERE gno = @gno AND co_date IS NULL)
BEGIN
RAISERROR('The guest is not in house. The bill can not be put on the room', 16, 1)
RETURN
END
UPDATE kithist1 SET pmode = @pmode, pmode1 = @partmop, partpayment = isnull(@partamt, 0),
gno = CASE WHEN @pmode = 2 THEN @gno ELSE gno END, rno = CASE WHEN @pmode = 2 THEN isnull((SELECT TOP 1 rno FROM guest WHERE gno = @gno), rno) ELSE rno END,
crname = CASE WHEN @pmode <> 2 AND rtrim(isnull(@billagainst, '')) <> '' THEN @billagainst WHEN rtrim(isnull(@crname, '')) <> '' THEN @crname ELSE crname END, name = CASE WHEN @pmode = 6 AND rtrim(isnull(@billagainst, '')) <> '' THEN @billagainst ELSE name END, gl = CASE WHEN @pmode = 4 THEN CASE WHEN isnull(@gno, 0) <> 0 THEN convert(varchar(100), @gno) ELSE @billagainst END ELSE gl END,
gstin = CASE WHEN rtrim(isnull(@gstin, '')) <> '' THEN @gstin ELSE gstin END, split = CASE WHEN rtrim(isnull(@gstinsplit, '')) <> '' THEN 'Y' ELSE split END
WHERE bno IN (SELECT bno FROM #b)
SET @b = 0
WHILE EXISTS (SELECT * FROM #b WHERE bno > @b)
BEGIN
SELECT @b = min(bno) FROM #b WHERE bno > @b
EXEC serviceavouching @b
END
DELETE FROM currentkot WHERE bno IN (SELECT bno FROM #b)
GO
-- spltp: the luxury tax on a rent: the rate (lrate) of the lttable slab the rent falls in and the tax on the amount given; callers: Module4.vb, HKModule.vb, Frm_MIS.DailyRent.vb, Frm_MassRent.vb, Frm_BillModify4.RentUpdate.vb.
CREATE PROCEDURE spltp @amt money, @dt datetime = NULL, @ltamt money = NULL OUTPUT, @flag int = 0, @rno int = 0, @rent money = 0, @heads int = 1, @disc money = 0, @p9 money = 0, @renttype int = 1, @lrate money = NULL OUTPUT
AS
SET NOCOUNT ON
SELECT TOP 1 @lrate = lrate FROM lttable WHERE @amt BETWEEN samt AND eamt
SET @lrate = isnull(@lrate, 0)
SET @ltamt = round(@amt * @lrate / 100, 2)
GO
-- spltp2: as spltp with the slab taken from the original rent (@rent) rather than the amount taxed; caller: Frm_BillModify4.RentUpdate.vb.
CREATE PROCEDURE spltp2 @amt money, @dt datetime = NULL, @ltamt money = NULL OUTPUT, @flag int = 0, @rno int = 0, @rent money = 0, @heads int = 1, @disc money = 0, @p9 money = 0, @renttype int = 1, @lrate money = NULL OUTPUT
AS
SET NOCOUNT ON
SELECT TOP 1 @lrate = lrate FROM lttable WHERE CASE WHEN isnull(@rent, 0) = 0 THEN @amt ELSE @rent END BETWEEN samt AND eamt
SET @lrate = isnull(@lrate, 0)
SET @ltamt = round(@amt * @lrate / 100, 2)
GO
-- spshrm: shifts the guest of one room (room name rnoa) to another that is free: the guest and the rooms' occupants follow; refuses an empty source or an occupied target; caller: Frm_Occupancy.MouseAndDrag.vb (drag and drop).
CREATE PROCEDURE spshrm @fromrnoa varchar(100), @tornoa varchar(100)
AS
SET NOCOUNT ON
DECLARE @gno int, @from int, @to int
SELECT TOP 1 @from = rno, @gno = isnull(gno, 0) FROM room WHERE rtrim(rnoa) = rtrim(@fromrnoa)
SELECT TOP 1 @to = rno FROM room WHERE rtrim(rnoa) = rtrim(@tornoa)
IF isnull(@gno, 0) = 0 OR @to IS NULL
BEGIN
RAISERROR('There is no guest in the Room to shift', 16, 1)
RETURN
END
IF EXISTS (SELECT * FROM room WHERE rno = @to AND isnull(gno, 0) <> 0)
BEGIN
RAISERROR('The Room is already occupied', 16, 1)
RETURN
END
UPDATE room SET gno = @gno, guestname = (SELECT guestname FROM room WHERE rno = @from), grpname = (SELECT grpname FROM room WHERE rno = @from) WHERE rno = @to
UPDATE room SET gno = 0, guestname = '', grpname = '' WHERE rno = @from
UPDATE guest SET rno = @to WHERE gno = @gno
INSERT INTO acclog (narration, gno, txntype) VALUES ('Room shifted from ' + rtrim(@fromrnoa) + ' to ' + rtrim(@tornoa), @gno, 118)
GO
-- spstissueimmediate: issues at once to an outlet everything a store purchase brought in: a storebills row (D, txntyp I, next challan number of the store's issues, issued to the outlet) with a storehist line (D) per purchased line at its price, and the items' stock balances; caller: Frm_StorePurchase.Members.vb IssueImmediate.
CREATE PROCEDURE spstissueimmediate @bctrlno int, @outlet int = 0, @usernm varchar(100) = ''
AS
SET NOCOUNT ON
DECLARE @b int, @storeno int, @chlno int, @txndt datetime, @fy int
SELECT @storeno = storeno, @txndt = txndt FROM storebills WHERE bctrlno = @bctrlno AND amttyp = 'C'
IF @storeno IS NULL
BEGIN
RAISERROR('Purchase not found', 16, 1)
RETURN
END
SELECT @b = isnull(max(bctrlno), 0) + 1 FROM storebills
SELECT @chlno = isnull(max(chlno), 0) + 1 FROM storebills WHERE storeno = @storeno AND amttyp = 'D'
SET @fy = dbo.findfy(isnull((SELECT TOP 1 company FROM store WHERE storeno = @storeno), 1), @txndt)
INSERT INTO storebills (bctrlno, storeno, chlno, txndt, amttyp, adjust, txntyp, issuedtotype, issuedtocode, usernm)
VALUES (@b, @storeno, @chlno, @txndt, 'D', 'N', 'I', 1, @outlet, @usernm)
INSERT INTO storehist (ctrlno, bctrlno, qty, price, rate, damt, amttyp, adjust, txndt)
SELECT ctrlno, @b, qty, price, rate, 0, 'D', 'N', @txndt FROM storehist WHERE bctrlno = @bctrlno AND amttyp = 'C'
UPDATE storeprimary SET balance = isnull(balance, 0) - isnull((SELECT sum(qty) FROM storehist h WHERE h.bctrlno = @bctrlno AND h.amttyp = 'C' AND h.ctrlno = storeprimary.ictrlno), 0) WHERE fy = @fy AND ictrlno IN (SELECT ctrlno FROM storehist WHERE bctrlno = @bctrlno)
GO
-- spstpur: posts a store purchase (each line's price is its amount): a storebills row (next bctrlno, next challan number of the store's receipts, C, txntyp P) with the supplier, invoice and amounts, a storehist line (C) per line of the work table (a copy of DUMMYSP: ctrlno, qty in lowest units, price, damt, strate, saletax, ...) at its rate per higher unit (the reports value qty*rate/luperhu), the items' stock balances and their rate (the average of their purchases, which issues and stock values take), and, when the store posts to accounts (fa_posting Y), a voucher group (txntype SP): items' GL accounts, sale tax paid (54) and other charges (60) debited, discount (59) and the supplier's account for the year (cash 1 when bought for cash) credited; returns @bctrlno; caller: Frm_StorePurchase.vb.
CREATE PROCEDURE spstpur @storeno int, @txndt datetime, @table varchar(100), @saletax money = 0, @gstregistered int = 0, @party int = 0, @supplier int = 0, @invoice varchar(100) = '', @usernm varchar(100) = '', @othercharges money = 0, @discount money = 0, @prate money = 0,
@bctrlno numeric(18,0) = NULL OUTPUT, @credit int = 0, @tobecharged varchar(10) = 'N', @gstreglist int = 0, @sellername varchar(100) = '', @sellergstin varchar(100) = ''
AS
SET NOCOUNT ON
-- The form sends 1 in @gstregistered for a credit purchase; @credit carries its cash-in-hand or petty-cash choice.
SET @credit = CASE WHEN isnull(@gstregistered, 0) = 1 THEN 1 ELSE 0 END
DECLARE @chlno int, @company int, @fy int, @grno int, @amount money, @supgl int
CREATE TABLE #l (ctrlno int, qty decimal(18,3), price money, damt money, strate decimal(18,2), saletax money)
EXEC ('insert into #l (ctrlno,qty,price,damt,strate,saletax) select ctrlno,qty,price,damt,strate,saletax from ' + @table)
IF NOT EXISTS (SELECT * FROM #l WHERE isnull(qty, 0) <> 0)
BEGIN
RAISERROR('There are no items in the Purchase', 16, 1)
RETURN
END
IF isnull(@credit, 0) = 1 AND isnull(@supplier, 0) <> 0 AND NOT EXISTS (SELECT * FROM suppliers WHERE sid = @supplier)
BEGIN
RAISERROR('Supplier not found', 16, 1)
RETURN
END
SELECT @company = isnull((SELECT TOP 1 company FROM store WHERE storeno = @storeno), 1)
SET @fy = dbo.findfy(@company, @txndt)
SELECT @bctrlno = isnull(max(bctrlno), 0) + 1 FROM storebills
SELECT @chlno = isnull(max(chlno), 0) + 1 FROM storebills WHERE storeno = @storeno AND amttyp = 'C'
SELECT @amount = isnull(sum(isnull(price, 0) - isnull(damt, 0) + isnull(saletax, 0)), 0) FROM #l
SET @amount = @amount + isnull(@othercharges, 0) - isnull(@discount, 0)
INSERT INTO storebills (bctrlno, storeno, chlno, txndt, amttyp, adjust, txntyp, supplier, invoice, usernm, saletax, othercharges, discount, amount, cashpurchase, gstregistered, sellername, sellergstin, tobecharged)
VALUES (@bctrlno, @storeno, @chlno, @txndt, 'C', 'N', 'P', @supplier, ltrim(rtrim(@invoice)), @usernm, @saletax, @othercharges, @discount, @amount, CASE WHEN isnull(@credit, 0) = 0 THEN 'Y' ELSE 'N' END, @gstreglist, @sellername, @sellergstin, @tobecharged)
INSERT INTO storehist (ctrlno, bctrlno, qty, price, rate, damt, strate, saletax, amttyp, adjust, txndt)
SELECT l.ctrlno, @bctrlno, l.qty, l.price, l.price * isnull(i.luperhu, 1) / l.qty, l.damt, l.strate, l.saletax, 'C', 'N', @txndt FROM #l l JOIN storeitems i ON i.ctrlno = l.ctrlno WHERE isnull(l.qty, 0) <> 0
UPDATE storeprimary SET balance = isnull(balance, 0) + isnull((SELECT sum(qty) FROM #l WHERE #l.ctrlno = storeprimary.ictrlno), 0) WHERE fy = @fy AND ictrlno IN (SELECT ctrlno FROM #l)
UPDATE storeitems SET rate = isnull((SELECT sum(h.qty * h.rate) / sum(h.qty) FROM storehist h JOIN storebills b ON b.bctrlno = h.bctrlno WHERE h.ctrlno = storeitems.ctrlno AND h.amttyp = 'C' AND b.txntyp = 'P' AND h.qty > 0), rate) WHERE ctrlno IN (SELECT ctrlno FROM #l)
IF EXISTS (SELECT * FROM store WHERE storeno = @storeno AND fa_posting = 'Y')
BEGIN
SELECT @supgl = glactno FROM suppglac WHERE sid = @supplier AND fy = @fy
IF isnull(@credit, 0) = 1 AND isnull(@supplier, 0) <> 0 AND @supgl IS NULL
BEGIN
RAISERROR('The Supplier has no account for the year', 16, 1)
RETURN
END
SELECT @grno = isnull(max(grno), 0) + 1 FROM vouchers
INSERT INTO vouchers (company, fy, grno, txndt, tmstmp, actnum, amt, amttyp, partic, billno, txnno2, txntype, [user])
SELECT @company, @fy, @grno, @txndt, getdate(), a, v, t, 'PURCHASE INV.' + ltrim(rtrim(@invoice)), @chlno, @bctrlno, 'SP', @usernm FROM (
SELECT CASE WHEN isnumeric(i.glactno) = 1 THEN convert(int, i.glactno) ELSE 64 END AS a, sum(isnull(l.price, 0) - isnull(l.damt, 0)) AS v, 'D' AS t FROM #l l JOIN storeitems i ON i.ctrlno = l.ctrlno GROUP BY CASE WHEN isnumeric(i.glactno) = 1 THEN convert(int, i.glactno) ELSE 64 END
UNION ALL SELECT 54, (SELECT isnull(sum(saletax), 0) FROM #l), 'D'
UNION ALL SELECT 60, isnull(@othercharges, 0), 'D'
UNION ALL SELECT 59, isnull(@discount, 0), 'C'
UNION ALL SELECT CASE WHEN isnull(@credit, 0) = 1 AND @supgl IS NOT NULL THEN @supgl ELSE 1 END, @amount, 'C') x
WHERE v <> 0
END
GO
-- spstrewritestopgbal: works out again the stock ledger of a store item year by year: each year's opening balance is the previous year's closing one, and its balance the opening plus the year's receipts less issues; callers: Frm_StorePrimary.vb, Frm_RewriteStock.vb.
CREATE PROCEDURE spstrewritestopgbal @ctrlno int
AS
SET NOCOUNT ON
DECLARE @fy int, @prev decimal(18,3), @first int, @company int
SELECT @company = isnull((SELECT TOP 1 s.company FROM store s JOIN storeitems i ON i.storeno = s.storeno WHERE i.ctrlno = @ctrlno), 1)
EXEC storecreateac @ctrlno
SELECT @fy = min(fy) FROM storeprimary WHERE ictrlno = @ctrlno
SET @first = 1
WHILE @fy IS NOT NULL
BEGIN
IF @first = 0 UPDATE storeprimary SET opgbal = @prev WHERE ictrlno = @ctrlno AND fy = @fy
UPDATE storeprimary SET balance = isnull(opgbal, 0) + isnull((SELECT sum(CASE WHEN h.amttyp = 'C' THEN h.qty ELSE -h.qty END) FROM storehist h WHERE h.ctrlno = @ctrlno AND dbo.findfy(@company, h.txndt) = @fy), 0) WHERE ictrlno = @ctrlno AND fy = @fy
SELECT @prev = balance FROM storeprimary WHERE ictrlno = @ctrlno AND fy = @fy
SET @first = 0
SELECT @fy = min(fy) FROM storeprimary WHERE ictrlno = @ctrlno AND fy > @fy
END
GO
-- sptbbq: books a banquet: the banquet row (bnqno the banquet master chosen, which the caller sends first; company that master's company) with the party, function, dates, pax, rates, hall and contact, its instructions (first work table, a copy of DUMMYBNQ1: details, mode 0/1, gridno) into banquet1 and the food items chosen (second work table: the banqfood code in mode) into banquet2, and an advance (with its mode and card or cheque details) into banqadv; returns the banquet's ctrlno and bnqno; caller: Frm_BnqBooking.vb.
CREATE PROCEDURE sptbbq @company int, @gcompany int, @sdof varchar(50), @edof datetime, @ftype int, @minpax int, @maxpax int, @rate money, @hall decimal(18,2), @contactperson varchar(100), @contactno varchar(100),
@table1 varchar(100), @table2 varchar(100), @advance money = 0, @mop int = 0, @x varchar(100) = '', @y varchar(100) = '', @z varchar(100) = '',
@address varchar(50) = '', @name varchar(100) = '', @add1 varchar(500) = '', @add2 varchar(500) = '', @add3 varchar(500) = '', @city varchar(100) = '', @state varchar(100) = '', @pin varchar(20) = '', @phone varchar(100) = '', @fax varchar(100) = '', @email varchar(100) = '', @foodrate money = 0, @gstin varchar(50) = '',
@ctrlno numeric(18,0) = NULL OUTPUT, @cnt numeric(18,0) = NULL OUTPUT, @advdt datetime = NULL
AS
SET NOCOUNT ON
DECLARE @c varchar(20)
SET @cnt = @company
INSERT INTO banquet (bnqno, company, gcompany, sdof, edof, ftype, minpax, maxpax, rate, hall, contactperson, contactno, address, name, add1, add2, add3, city, state, pin, phone, fax, email, foodrate, gstin, dob, status, mop)
VALUES (@cnt, isnull((SELECT TOP 1 company FROM banqmaster WHERE bnqno = @cnt), 1), @gcompany, @sdof, @edof, @ftype, @minpax, @maxpax, @rate, @hall, @contactperson, @contactno, @address, @name, @add1, @add2, @add3, @city, @state, @pin, @phone, @fax, @email, @foodrate, @gstin, getdate(), '', @mop)
IF @@ERROR <> 0
BEGIN
RAISERROR('Error in saving the Banquet booking', 16, 1)
RETURN
END
SET @ctrlno = @@IDENTITY
SET @c = convert(varchar(20), @ctrlno)
EXEC ('insert into banquet1 (ctrlno,detail,mode) select ' + @c + ',details,mode from ' + @table1 + ' where rtrim(isnull(details,''''))<>'''' order by mode,gridno')
EXEC ('insert into banquet2 (ctrlno,foodcode) select ' + @c + ',mode from ' + @table2 + ' order by gridno')
IF isnull(@advance, 0) > 0
INSERT INTO banqadv (bnqctrlno, advrno, amount, mop, crname, txndt, usernm)
VALUES (@ctrlno, isnull((SELECT max(advrno) FROM banqadv), 0) + 1, @advance, @mop, rtrim(@y) + CASE WHEN rtrim(isnull(@x, '')) = '' THEN '' ELSE ' ' + rtrim(@x) END + CASE WHEN rtrim(isnull(@z, '')) = '' THEN '' ELSE ' ' + rtrim(@z) END, isnull(@advdt, getdate()), (SELECT TOP 1 usernm FROM comuser WHERE [host_id] = host_id()))
GO
-- sptbbqc: cancels a banquet booking: status C, the date, the reason and how the advance goes back (0 cash, 1 a GL account); caller: Frm_BNQCancel.vb.
CREATE PROCEDURE sptbbqc @ctrlno int, @mop int = 0, @gl varchar(100) = '', @gltext varchar(100) = '', @gltype varchar(100) = '', @reason varchar(500) = ''
AS
SET NOCOUNT ON
IF NOT EXISTS (SELECT * FROM banquet WHERE ctrlno = @ctrlno AND isnull(status, '') <> 'C')
BEGIN
RAISERROR('The Banquet booking is not found or already cancelled', 16, 1)
RETURN
END
UPDATE banquet SET status = 'C', cancelledon = getdate(), cancellmop = @mop, cancellglac = CASE WHEN isnumeric(@gl) = 1 THEN convert(int, @gl) ELSE 0 END, cancellreason = @reason,
cancelledby = isnull((SELECT TOP 1 usernm FROM comuser WHERE [host_id] = host_id()), '')
WHERE ctrlno = @ctrlno
GO
-- sptcac_single: moves one voucher line to another account (updtbal takes it off the old balance and puts it on the new); caller: Frm_BalanceTrFr.vb (transfer of entries).
CREATE PROCEDURE sptcac_single @ctrlno int, @actnum int
AS
SET NOCOUNT ON
IF NOT EXISTS (SELECT * FROM glprimld g JOIN vouchers v ON v.company = g.company AND v.fy = g.fy WHERE v.ctrlno = @ctrlno AND g.cgp_actno = @actnum)
BEGIN
RAISERROR('The account to transfer to is not found', 16, 1)
RETURN
END
UPDATE vouchers SET actnum = @actnum WHERE ctrlno = @ctrlno
GO
-- sptt11: after a chalan's travel agent amount is changed, keeps its agent on it (whether it went through an agent, and which); caller: Frm_ChalanEdit.vb (inside the caller's transaction).
CREATE PROCEDURE sptt11 @chctrlno int, @notravelagent int = 0, @travelagent int = 0
AS
SET NOCOUNT ON
UPDATE chalan SET notravelagent = @notravelagent, travelagent = @travelagent WHERE chctrlno = @chctrlno
IF @@ROWCOUNT = 0 RAISERROR('Chalan not found', 16, 1)
GO
-- sptt2: saves a travel desk ticket chalan (chalan: next chctrlno, the outlet's next chalan number unless one is given, the guest's name and address, the ticket details as its purpose, mode, agent (notravelagent 1 through an agent, as the TT chalans keep it), amounts, guest; chalan type 2, ticketing, while TT chalans are 1) and returns its chctrlno as the return value; caller: Frm_Chalan2.vb (exec @ctrlno = sptt2 ...).
CREATE PROCEDURE sptt2 @outlet int, @chldate datetime, @name varchar(500) = '', @add1 varchar(500) = '', @add2 varchar(500) = '', @add3 varchar(100) = '', @city varchar(100) = '', @p8 varchar(100) = '', @details varchar(500) = '', @mop int = 0, @ta int = 0, @gl int = 0,
@amt money = 0, @purchase money = 0, @servicetax money = 0, @discount money = 0, @servicechgs money = 0, @tt int = 0, @chlno int = 0, @gno int = 0, @tkttype int = 0, @tab int = 0, @itinerary int = 0, @cess money = 0, @phone varchar(100) = ''
AS
SET NOCOUNT ON
DECLARE @chctrlno int
SELECT @chctrlno = isnull(max(chctrlno), 0) + 1 FROM chalan
IF isnull(@chlno, 0) = 0 SELECT @chlno = isnull(max(chlno), 0) + 1 FROM chalan WHERE outlet = @outlet
INSERT INTO chalan (chctrlno, chlno, chldate, outlet, add1, add2, add3, city, destination, name, mop, travelagent, notravelagent, amt, finalbasic, finaltax, discount, otherchgs, finalamt, gno, stype, tttype, phone)
VALUES (@chctrlno, @chlno, @chldate, @outlet, @add1, @add2, @add3, @city, @details, @name, @mop, @ta, CASE WHEN isnull(@ta, 0) = 0 THEN 0 ELSE 1 END, @amt, @purchase, @servicetax + isnull(@cess, 0), @discount, @servicechgs,
@amt + @servicetax + isnull(@cess, 0) + @servicechgs - @discount, @gno, '2', convert(varchar(10), @tt), @phone)
IF @@ERROR <> 0
BEGIN
RAISERROR('Error in saving the Chalan', 16, 1)
RETURN 0
END
RETURN @chctrlno
GO
-- storecreateac: opens the stock ledger of a new store item (storeprimary, opening and balance 0) for every financial year of its store's company; caller: Frm_StoreItemsMaster.vb (after the item is inserted).
CREATE PROCEDURE storecreateac @ctrlno int
AS
SET NOCOUNT ON
INSERT INTO storeprimary (ictrlno, fy, opgbal, balance)
SELECT @ctrlno, f.fy, 0, 0 FROM finyear f WHERE f.company = isnull((SELECT TOP 1 s.company FROM store s JOIN storeitems i ON i.storeno = s.storeno WHERE i.ctrlno = @ctrlno), 1)
AND NOT EXISTS (SELECT * FROM storeprimary p WHERE p.ictrlno = @ctrlno AND p.fy = f.fy)
GO
-- ta_updtperiodtable: keeps the tour rate periods of each hotel back to back after one is edited: each period ends the day before the next one starts; caller: Frm_TA_RatePeriod.vb.
CREATE PROCEDURE ta_updtperiodtable
AS
SET NOCOUNT ON
UPDATE ta_rateperiod SET edt = dateadd(d, -1, (SELECT min(r.sdt) FROM ta_rateperiod r WHERE r.hotelno = ta_rateperiod.hotelno AND r.sdt > ta_rateperiod.sdt))
WHERE EXISTS (SELECT * FROM ta_rateperiod r WHERE r.hotelno = ta_rateperiod.hotelno AND r.sdt > ta_rateperiod.sdt)
GO
-- updatevattabler: keeps the VAT periods of an outlet back to back after one is edited: each period ends the day before the next one starts; caller: Frm_VATTABLER.vb.
CREATE PROCEDURE updatevattabler @outlet int
AS
SET NOCOUNT ON
UPDATE vattabler SET edt = convert(varchar(11), dateadd(d, -1, (SELECT min(convert(datetime, v.sdt)) FROM vattabler v WHERE v.outlet = vattabler.outlet AND convert(datetime, v.sdt) > convert(datetime, vattabler.sdt))), 106)
WHERE outlet = @outlet AND EXISTS (SELECT * FROM vattabler v WHERE v.outlet = vattabler.outlet AND convert(datetime, v.sdt) > convert(datetime, vattabler.sdt))
GO
-- updatexxx123: fills the age analysis work table xxx123 (a copy of linker): each linked account's name, on-account flag and balance, the bills on its side (D for debtors, C for creditors) of the year by age (up to 30, 31-60, 61-90, above 90 days) and the amounts against them on account; caller: Frm_AgeAnalysis.vb CollectiveDues.
CREATE PROCEDURE updatexxx123 @asset varchar(1)
AS
SET NOCOUNT ON
UPDATE xxx123 SET cgp_desc = g.cgp_desc, onac = isnull(g.onac, ''), balance = isnull(g.balance, 0) FROM glprimld g WHERE g.company = xxx123.company AND g.fy = xxx123.fy AND g.cgp_actno = xxx123.actnum
UPDATE xxx123 SET
d30 = isnull((SELECT sum(amt) FROM vouchers v WHERE v.company = xxx123.company AND v.fy = xxx123.fy AND v.actnum = xxx123.actnum AND v.amttyp = @asset AND datediff(d, v.txndt, getdate()) <= 30), 0),
d60 = isnull((SELECT sum(amt) FROM vouchers v WHERE v.company = xxx123.company AND v.fy = xxx123.fy AND v.actnum = xxx123.actnum AND v.amttyp = @asset AND datediff(d, v.txndt, getdate()) BETWEEN 31 AND 60), 0),
d90 = isnull((SELECT sum(amt) FROM vouchers v WHERE v.company = xxx123.company AND v.fy = xxx123.fy AND v.actnum = xxx123.actnum AND v.amttyp = @asset AND datediff(d, v.txndt, getdate()) BETWEEN 61 AND 90), 0),
a90 = isnull((SELECT sum(amt) FROM vouchers v WHERE v.company = xxx123.company AND v.fy = xxx123.fy AND v.actnum = xxx123.actnum AND v.amttyp = @asset AND datediff(d, v.txndt, getdate()) > 90), 0),
balonac = isnull((SELECT sum(amt) FROM vouchers v WHERE v.company = xxx123.company AND v.fy = xxx123.fy AND v.actnum = xxx123.actnum AND v.amttyp <> @asset), 0)
UPDATE xxx123 SET total = d30 + d60 + d90 + a90, tot = d30 + d60 + d90 + a90 - balonac
GO
-- updtrentperiod: keeps the rent periods of a rent type back to back after one is edited: each period ends the day before the next one starts; caller: Frm_RentPeriod.vb.
CREATE PROCEDURE updtrentperiod @rtype int
AS
SET NOCOUNT ON
UPDATE rentperiod SET edt = dateadd(d, -1, (SELECT min(r.sdt) FROM rentperiod r WHERE r.rtype = rentperiod.rtype AND r.sdt > rentperiod.sdt))
WHERE rtype = @rtype AND EXISTS (SELECT * FROM rentperiod r WHERE r.rtype = rentperiod.rtype AND r.sdt > rentperiod.sdt)
GO
-- advrecpt: the advance receipts (advance.cno with their amounts) of the guests under a room bill, for the line under the bill; callers: Module4.GSTBillReport.vb, Modulenew.vb.
CREATE FUNCTION advrecpt (@cno int)
RETURNS varchar(1500)
AS
BEGIN
DECLARE @s varchar(1500)
SET @s = ''
SELECT @s = @s + CASE WHEN @s = '' THEN 'Advance Receipt No. ' ELSE ', ' END + ltrim(str(cno)) + ' (' + ltrim(convert(varchar(20), amount)) + ')' FROM advance WHERE gno IN (SELECT gno FROM dbo.billguests(@cno)) ORDER BY cno
RETURN @s
END
GO
-- billamtcno: the amount of a room bill: its rent lines' totals less the special discount plus the food bills put on it; callers: Frm_Bills.vb, Frm_MassRent.vb.
CREATE FUNCTION billamtcno (@cno int)
RETURNS money
AS
BEGIN
RETURN isnull((SELECT sum(total) FROM billhist WHERE cno = @cno), 0) - isnull((SELECT spldiscount FROM billhist1 WHERE cno = @cno), 0) + isnull((SELECT convert(money, CASE WHEN isnumeric(foodbill) = 1 THEN foodbill ELSE '0' END) FROM billhist1 WHERE cno = @cno), 0)
END
GO
-- findlt: the luxury tax on a rent (as spltp) for the in-house list; caller: Frm_MIS.RunReports.vb.
CREATE FUNCTION findlt (@amt money, @dt datetime, @flag int, @rno int, @rent money, @heads int, @p7 money, @p8 money, @renttype int)
RETURNS money
AS
BEGIN
RETURN round(@amt * isnull((SELECT TOP 1 lrate FROM lttable WHERE @amt BETWEEN samt AND eamt), 0) / 100, 2)
END
GO
-- findrentsimple: a rent that includes the luxury tax, net of it; callers: Frm_MIS.RunReports.vb, Frm_MIS.ReportGrid.vb.
CREATE FUNCTION findrentsimple (@rent money, @dt datetime)
RETURNS money
AS
BEGIN
RETURN round(@rent * 100 / (100 + isnull((SELECT TOP 1 lrate FROM lttable WHERE @rent BETWEEN samt AND eamt), 0)), 2)
END
GO
-- getblockstatus: 'Y' when a room is blocked for a reservation that covers the date, else 'N'; caller: Frm_Occupancy.RoomChart.vb.
CREATE FUNCTION getblockstatus (@rno int, @dt datetime)
RETURNS varchar(100)
AS
BEGIN
IF EXISTS (SELECT * FROM sptbrooms b JOIN sptbrs1 d ON d.myctrlno = b.myctrlno JOIN sptbrs r ON r.ctrlno = d.ctrlno WHERE b.rno = @rno AND isnull(b.status1, '') <> 'Y' AND datediff(d, r.arrivaldate, @dt) >= 0 AND datediff(d, @dt, r.departuredate) > 0 AND r.cancelledon IS NULL) RETURN 'Y'
RETURN 'N'
END
GO
-- getdetails: the line shown for an occupied room: guest, city, group and company; caller: Frm_Occupancy.RoomChart.vb.
CREATE FUNCTION getdetails (@gno int)
RETURNS varchar(500)
AS
BEGIN
RETURN isnull((SELECT TOP 1 rtrim(isnull(name, '')) + CASE WHEN rtrim(isnull(city, '')) = '' THEN '' ELSE ', ' + rtrim(city) END + CASE WHEN rtrim(isnull(grpname, '')) = '' THEN '' ELSE ' (' + rtrim(grpname) + ')' END FROM guest WHERE gno = @gno), '')
END
GO
-- getgstbillno: the GST invoice number of a room bill: the company's bill prefix, S for a supplementary (split Y) bill, and the bill number; callers: ModuleCreateBill.vb, Module4.GSTBillReport.vb, Module4.RoomBillEInvoice.vb, Frm_GST1Addon.vb.
CREATE FUNCTION getgstbillno (@company int, @bno int, @dt datetime, @split varchar(10))
RETURNS varchar(100)
AS
BEGIN
RETURN rtrim(isnull((SELECT TOP 1 billprefix FROM company WHERE company = @company), '')) + CASE WHEN @split = 'Y' THEN 'S' ELSE '' END + ltrim(str(@bno))
END
GO
-- getgstbillnoservice: the GST invoice number of a service bill (type 1 restaurant, 2 telephone): the outlet's bill prefix (the company's when it has none) and the serial number; callers: Frm_GST1Addon.vb, Module3.AutoCutBill.vb, Module3.PhoneBill.vb.
CREATE FUNCTION getgstbillnoservice (@company int, @sno int, @dt datetime, @type int, @outlet int)
RETURNS varchar(100)
AS
BEGIN
DECLARE @p varchar(100)
SELECT TOP 1 @p = rtrim(isnull(billprefix, '')) FROM outlet WHERE code = @outlet
IF isnull(@p, '') = '' SELECT TOP 1 @p = rtrim(isnull(billprefix, '')) FROM company WHERE company = @company
RETURN isnull(@p, '') + ltrim(str(@sno))
END
GO
-- getgstbillnoservice1: as getgstbillnoservice for the e-invoices (the last argument is not used); callers: Module4.RestaurantEInvoice.vb, Module4_Einvoice.vb.
CREATE FUNCTION getgstbillnoservice1 (@company int, @sno int, @dt datetime, @type int, @outlet int, @p6 int)
RETURNS varchar(100)
AS
BEGIN
RETURN dbo.getgstbillnoservice(@company, @sno, @dt, @type, @outlet)
END
GO
-- getgstrater: the GST rate of an outlet for an amount on a date, from its sttabler slab (rate less its discount); callers: Frm_SaleTax.vb, Frm_F12Full1.vb.
CREATE FUNCTION getgstrater (@outlet int, @amt money, @dt datetime, @p4 int)
RETURNS money
AS
BEGIN
RETURN isnull((SELECT TOP 1 rate - rate * isnull(discount, 0) / 100 FROM sttabler WHERE sttableno = (SELECT TOP 1 sttableno FROM outlet WHERE code = @outlet) AND @amt BETWEEN samt AND eamt AND datediff(d, sdt, @dt) >= 0 AND datediff(d, @dt, edt) >= 0), 0)
END
GO
-- getnschgs: the no-show charges taken on a reservation line; caller: Frm_Reserve_Reg.RegisterList.vb.
CREATE FUNCTION getnschgs (@myctrlno int)
RETURNS money
AS
BEGIN
RETURN isnull((SELECT sum(amount) FROM sptbrs_noshow WHERE myctrlno = @myctrlno), 0)
END
GO
-- getpreference: the cooking preferences of an item (kept separated by ***) as a list to show; callers: Frm_FlexiRateBillingNEW.vb, Frm_KitchenNEW.ItemEntry.vb, Frm_Kitchen_KOT.ItemSelection.vb.
CREATE FUNCTION getpreference (@preference varchar(500))
RETURNS varchar(500)
AS
BEGIN
RETURN replace(isnull(@preference, ''), '***', ', ')
END
GO
-- getrent: the tariff of a room for a rent type, single (1) or double (2); caller: Frm_Occupancy.RoomChart.vb.
CREATE FUNCTION getrent (@rtype int, @rno int, @dt datetime, @heads int)
RETURNS money
AS
BEGIN
RETURN isnull((SELECT TOP 1 CASE WHEN @heads <= 1 THEN rent1 ELSE rent2 END FROM rentmaster WHERE rtypectrlno = @rtype AND rno = @rno), 0)
END
GO
-- getrentminuscommn: a guest's rent less the travel agent's commission recorded on the check-in; caller: Frm_MIS.ReportGrid.vb.
CREATE FUNCTION getrentminuscommn (@gno int)
RETURNS money
AS
BEGIN
RETURN isnull((SELECT TOP 1 rent FROM guest WHERE gno = @gno), 0) - isnull((SELECT TOP 1 o.commission FROM otacommission o JOIN guest g ON g.otacommctrlno = o.ctrlno WHERE g.gno = @gno), 0)
END
GO
-- getstockfast (three arguments, as Frm_StorePI.vb:40 passes them): the stock of a store item (lowest units) on a date: its opening balance of the financial year plus what came in (C) less what went out (D) from the year's start up to the date; callers: Frm_StorePI.vb, getstocknew, spstissueimmediate.
CREATE FUNCTION getstockfast (@ctrlno int, @dt datetime, @fy int)
RETURNS decimal(18,3)
AS
BEGIN
DECLARE @bofy datetime
SELECT TOP 1 @bofy = convert(datetime, f.[date]) FROM finyear f JOIN store s ON s.company = f.company JOIN storeitems i ON i.storeno = s.storeno WHERE i.ctrlno = @ctrlno AND f.fy = @fy
SET @bofy = isnull(@bofy, dbo.getbofy(@dt))
RETURN isnull((SELECT TOP 1 opgbal FROM storeprimary WHERE ictrlno = @ctrlno AND fy = @fy), 0)
+ isnull((SELECT sum(CASE WHEN amttyp = 'C' THEN qty ELSE -qty END) FROM storehist WHERE ctrlno = @ctrlno AND datediff(d, @bofy, txndt) >= 0 AND datediff(d, txndt, @dt) >= 0), 0)
END
GO
-- getstocknew: the stock of a store item on a date (as getstockfast); callers: Frm_StorePurchase.Members.vb, Frm_StoreEditPurchase.TotalsAndItems.vb, Frm_POEdit.ItemsAndSavedEntries.vb (balance column of the item list).
CREATE FUNCTION getstocknew (@ctrlno int, @dt datetime, @fy int, @p4 int)
RETURNS decimal(18,3)
AS
BEGIN
RETURN dbo.getstockfast(@ctrlno, @dt, @fy)
END
GO
-- shfrooms: the rooms a guest of a room bill was shifted from (the rooms of its rent lines other than its present room), comma separated; callers: Module4.GSTBillReport.vb, Modulenew.vb (Shifted Rooms).
CREATE FUNCTION shfrooms (@cno int)
RETURNS varchar(500)
AS
BEGIN
DECLARE @s varchar(500)
SET @s = ''
SELECT @s = @s + CASE WHEN @s = '' THEN '' ELSE ',' END + rtrim(isnull((SELECT TOP 1 rnoa FROM room WHERE rno = b.rno), ltrim(str(b.rno))))
FROM (SELECT DISTINCT h.rno FROM billhist h JOIN guest g ON g.gno = h.gno WHERE h.cno = @cno AND h.rno <> g.rno) b
RETURN @s
END
GO
-- spkblnewfunction: the amount of the pending (not yet billed) KOTs of a table, room or door customer in an outlet (@opt 0) or in all outlets (@opt 1 and 2: food, other); callers: Frm_KOT_Final.Grids.vb, Frm_KOT_Final.BillPreview.vb.
CREATE FUNCTION spkblnewfunction (@outlet int, @pendtype int, @pcode varchar(500), @opt int)
RETURNS money
AS
BEGIN
RETURN isnull((SELECT sum(isnull(qty, 0) * isnull(rate, 0) + isnull(tax, 0) - isnull(damt, 0) + isnull(st1, 0) + isnull(cess1, 0) + isnull(sc1, 0) + isnull(cess21, 0)) FROM currentkot
WHERE pend_type = @pendtype AND pend_code = @pcode AND isnull(bno, 0) = 0 AND (outlet = @outlet OR @opt <> 0)), 0)
END
GO
-- ttsttype: how the desk's tax goes on a chalan of the given type: for a TT chalan (stype 1) the method of the desk's cab tax setting (ta_servicetaxsetting, service type 0: 1 on the difference from the agent's amount, 0 on the full amount), 0 for the others; caller: frm_mis2.vb.
CREATE FUNCTION ttsttype (@outlet int, @stype varchar(10))
RETURNS int
AS
BEGIN
RETURN CASE WHEN ltrim(rtrim(isnull(@stype, ''))) = '1' THEN isnull((SELECT TOP 1 convert(int, method) FROM ta_servicetaxsetting WHERE outlet = @outlet AND servicetype = 0), 0) ELSE 0 END
END
GO
-- The routines below take the parameters their callers pass and do nothing on purpose: saleadj* rewrite recorded cash sales with other items to lower the tax shown (Frm_SaleAdjust, Frm_SaleAdjust1) and spchnno/spchnnob renumber issued bills (Frm_KitRenumbering, Frm_BatchPosting); they are not written.
GO
-- saleadj: called by Frm_SaleAdjust.vb:162
CREATE PROCEDURE saleadj @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL, @p3 decimal(18,2) = NULL, @p4 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO
-- saleadj1: called by Frm_SaleAdjust.vb:191
CREATE PROCEDURE saleadj1 @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO
-- saleadj11: called by Frm_SaleAdjust1.vb:198
CREATE PROCEDURE saleadj11 @p1 varchar(500) = NULL, @p2 decimal(18,2) = NULL, @p3 datetime = NULL, @p4 datetime = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,2) = NULL, @p7 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO
-- saleadj111: called by Frm_SaleAdjust1.vb:258
CREATE PROCEDURE saleadj111 @p1 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO
-- saleadj2: called by Frm_SaleAdjust1.vb:162
CREATE PROCEDURE saleadj2 @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO
-- spchnno: called by Frm_BatchPosting.vb:21, Frm_KitRenumbering.vb:74
CREATE PROCEDURE spchnno @p1 decimal(18,2) = NULL, @p2 datetime = NULL, @p3 datetime = NULL, @p4 decimal(18,2) = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO
-- spchnnob: called by Frm_KitRenumbering.vb:116
CREATE PROCEDURE spchnnob @p1 decimal(18,2) = NULL, @p2 datetime = NULL, @p3 datetime = NULL, @p4 decimal(18,2) = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO
