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
-- getlic1, getlic2, getlic3: the licence lines printed on a company's bills, from the latest companylic row in force on the date (Frm_LIC keeps them); callers: ModuleBill2.vb, Modulenew.vb, Module4.4.vb.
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
-- updtbal: keeps glprimld.balance and ltxndt for the accounts that vouchers are posted to, removed from or changed on; Main1 refuses to start without it.
CREATE TRIGGER updtbal ON vouchers AFTER INSERT, UPDATE, DELETE
AS
SET NOCOUNT ON
UPDATE glprimld SET balance = balance - isnull((SELECT sum(CASE WHEN d.amttyp = 'C' THEN d.amt ELSE -d.amt END) FROM deleted d WHERE d.company = glprimld.company AND d.fy = glprimld.fy AND d.actnum = glprimld.cgp_actno), 0)
WHERE EXISTS (SELECT * FROM deleted d WHERE d.company = glprimld.company AND d.fy = glprimld.fy AND d.actnum = glprimld.cgp_actno)
UPDATE glprimld SET balance = balance + isnull((SELECT sum(CASE WHEN i.amttyp = 'C' THEN i.amt ELSE -i.amt END) FROM inserted i WHERE i.company = glprimld.company AND i.fy = glprimld.fy AND i.actnum = glprimld.cgp_actno), 0),
ltxndt = (SELECT max(i.txndt) FROM inserted i WHERE i.company = glprimld.company AND i.fy = glprimld.fy AND i.actnum = glprimld.cgp_actno)
WHERE EXISTS (SELECT * FROM inserted i WHERE i.company = glprimld.company AND i.fy = glprimld.fy AND i.actnum = glprimld.cgp_actno)
GO
-- spcu: brings the chart entry of an account (or the whole chart, called without one) into glprimld for every company and financial year: adds the missing ledger and renews its description and flags; callers: Form1.UpDtChart (003), Frm_Chart.vb:195.
CREATE PROCEDURE spcu @actno int = NULL
AS
SET NOCOUNT ON
INSERT INTO glprimld (company, fy, cgp_actno, cgp_desc, flag, tdno, asset, onac, grp, permit, opgbal, balance)
SELECT f.company, f.fy, c.cgp_actno, c.cgp_desc, c.flag, c.tdno, c.asset, c.onac, c.grp, c.permit, 0, 0
FROM chart c CROSS JOIN finyear f
WHERE (@actno IS NULL OR c.cgp_actno = @actno)
AND NOT EXISTS (SELECT * FROM glprimld g WHERE g.company = f.company AND g.fy = f.fy AND g.cgp_actno = c.cgp_actno)
UPDATE glprimld SET cgp_desc = c.cgp_desc, flag = c.flag, tdno = c.tdno, asset = c.asset, onac = c.onac, grp = c.grp, permit = c.permit
FROM chart c WHERE glprimld.cgp_actno = c.cgp_actno AND (@actno IS NULL OR c.cgp_actno = @actno)
IF @@ERROR <> 0 RAISERROR('Error in updating Ledger from Chart', 16, 1)
GO
-- checksystems: answers cnt 1 for a blank computer name, cnt 2 for a computer not registered in systems or when systems holds more than the allowed count, cnt 0 only for a registered computer within the count; caller: Module1.3.vb Main2 (encoded computer name, G_AllowedatServer).
CREATE PROCEDURE checksystems @cname varchar(200), @allowed int = 0
AS
SET NOCOUNT ON
IF ltrim(rtrim(isnull(@cname, ''))) = '' SELECT 1 AS cnt
ELSE IF NOT EXISTS (SELECT * FROM systems WHERE rtrim(cname) = rtrim(@cname)) SELECT 2 AS cnt
ELSE IF (SELECT count(*) FROM systems) > @allowed SELECT 2 AS cnt
ELSE SELECT 0 AS cnt
GO
-- spupdusr: records the logged-in user on this computer's comuser row (user name, version, user number); refuses a blank computer name with an error; caller: Module1.2.vb Main1.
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
-- sptbrs_v1: one row per reserved room line (sptbrs1) with its reservation (sptbrs), company shown as the gcompany name; read by the reservation registers (Frm_Reserve_Reg, Frm_ExpectedArrivals, ModuleSMS).
CREATE VIEW sptbrs_v1 AS
SELECT r.[ctrlno], r.[add1], r.[add2], r.[add3], r.[address], r.[advanceadjd], r.[advancerecd], r.[arrivaldate], r.[bookedby], r.[bookingdate], r.[cancelledon], r.[channel], r.[channelamt], r.[city], r.[commgst], r.[commgstrate], r.[commission], r.[commrate], r.[commtcs], r.[commtcsrate], r.[commtds], r.[commtdsrate], r.[departuredate], r.[details], r.[email], r.[emailsent], r.[extrabedalloted], r.[extrabedcharges], r.[extrabeds], r.[fax], r.[gstin], r.[ischannel], r.[mktmgr], r.[name], r.[phone], r.[pickup], r.[pickupfltno], r.[pickupinstrn], r.[pickupstation], r.[pickuptime], r.[pin], r.[refundamount], r.[renttype], r.[sms1time], r.[smssent], r.[smssent1], r.[smstime], r.[staahid], r.[state], r.[tent_upto], r.[tent_user], r.[tentative], r.[status], r.[noshow], r.[pickupdriver], r.[pickupsenttime], r.[pickuptaxino], r.[glactno], r.[usernm], r.[autobillamt], d.[myctrlno], d.[arrivedrooms], d.[cancelledrooms], d.[fptype], d.[lttype], d.[noofrooms], d.[rent], d.[roomtype], d.[rent1], d.[rent2], d.[discount], d.[sc], d.[food], d.[extrabed], (SELECT TOP 1 name FROM gcompany WHERE comno = r.company) AS [company]
FROM sptbrs r JOIN sptbrs1 d ON d.ctrlno = r.ctrlno
GO
-- sptbrooms_v: the rooms blocked for each reserved room line, with the line and its reservation dates; read by Frm_Reservation (FindStatus, GridBlock_Click) and the room availability checks.
CREATE VIEW sptbrooms_v AS
SELECT b.[myctrlno], b.[rno], b.[status1], room.[rnoa], d.[ctrlno], d.[roomtype], d.[noofrooms], d.[arrivedrooms], d.[cancelledrooms], r.[arrivaldate], r.[departuredate]
FROM sptbrooms b JOIN sptbrs1 d ON d.myctrlno = b.myctrlno JOIN sptbrs r ON r.ctrlno = d.ctrlno LEFT JOIN room ON room.rno = b.rno
GO
-- randfile: a fresh name for a work table, e.g. T1A2B3C4D; caller: ModuleJALLELIN.vb RandFile (declare @ret_val varchar(10) exec randfile @ret_val out).
CREATE PROCEDURE randfile @ret_val varchar(10) OUTPUT
AS
SET @ret_val = 'T' + left(replace(convert(varchar(36), newid()), '-', ''), 9)
GO
-- spglno: opens a new ledger account (next number above the chart and every account opened so far) for a company and year and returns its number; callers: Frm_GCompany.vb, Frm_PhOutletOpen.vb, Frm_TA_RatePeriod.vb, Frm_CouponPrePaidNewAccount.vb.
CREATE PROCEDURE spglno @company int, @fy int, @desc varchar(100) = '', @asset varchar(10) = '', @onac varchar(10) = '', @flag int = 0, @grp int = 0, @add1 varchar(500) = '', @add2 varchar(500) = '', @city varchar(100) = '', @phone varchar(100) = '', @p12 varchar(100) = '', @glactno numeric(18,0) = NULL OUTPUT, @permit varchar(10) = 'N', @gstin varchar(100) = ''
AS
SET NOCOUNT ON
SELECT @glactno = isnull(max(cgp_actno), 0) + 1 FROM glprimld
IF @glactno < 1001 SET @glactno = 1001
INSERT INTO glprimld (company, fy, cgp_actno, cgp_desc, asset, onac, flag, grp, add1, add2, city, phone, permit, gstin, opgbal, balance)
VALUES (@company, @fy, @glactno, upper(ltrim(rtrim(@desc))), ltrim(rtrim(@asset)), ltrim(rtrim(@onac)), @flag, @grp, @add1, @add2, @city, @phone, @permit, @gstin, 0, 0)
IF @@ERROR <> 0 RAISERROR('Error in opening new GL Account', 16, 1)
GO
-- pbpv1u: posts the voucher lines of a work table (a copy of DUMMYVCH) into vouchers as one group (grno), a new group when @grno is 0; updtbal then moves the balances; callers: Frm_VPost_New.6.vb, Frm_VCH_Edit.vb.
CREATE PROCEDURE pbpv1u @table varchar(100), @channelcode varchar(50) = '', @grno int = 0, @ogrno numeric(18,0) = NULL OUTPUT, @mvchno int = 0, @txntype varchar(10) = '', @user varchar(100) = ''
AS
SET NOCOUNT ON
DECLARE @sql varchar(4000)
IF isnull(@grno, 0) = 0 SELECT @grno = isnull(max(grno), 0) + 1 FROM vouchers
SET @ogrno = @grno
SET @sql = 'insert into vouchers (company,fy,grno,mvchno,channelcode,[user],tmstmp,txndt,actno,actnum,amt,amttyp,partic,payee,billno,billdate_closedate,cashpurchase,chlno_rtxnno,fdrsno,gstin,percentage,seller,sellername,taxtype,totamt_balance,txnno2,txntype) '
+ 'select company,dbo.findfy(company,txndt),' + convert(varchar(20), @grno) + ',' + convert(varchar(20), isnull(@mvchno, 0)) + ',''' + replace(isnull(@channelcode, ''), '''', '''''') + ''',''' + replace(isnull(@user, ''), '''', '''''') + ''',getdate(),txndt,actno,actnum,amt,amttyp,partic,payee,billno,billdate_closedate,cashpurchase,chlno_rtxnno,fdrsno,gstin,percentage,seller,sellername,taxtype,totamt_balance,txnno2,'
+ 'case when ''' + replace(isnull(@txntype, ''), '''', '''''') + '''='''' then txntyp else ''' + replace(isnull(@txntype, ''), '''', '''''') + ''' end from ' + ltrim(rtrim(@table))
EXEC (@sql)
IF @@ERROR <> 0 RAISERROR('Error in posting Vouchers', 16, 1)
GO
-- delgrno: removes a posted voucher group of a company and year (updtbal takes its amounts off the balances) and returns how many lines went; caller: Frm_VCH_Edit.vb (delete, and edit before pbpv1u posts again).
CREATE PROCEDURE delgrno @company int, @fy int, @grno int, @txndt datetime, @out int = NULL OUTPUT
AS
SET NOCOUNT ON
DELETE FROM vouchers WHERE company = @company AND fy = @fy AND grno = @grno
SET @out = @@ROWCOUNT
GO
-- getopgbal: balance of an account of a company before a date (Frm_MIS.5.vb passes the next day to get the closing balance); callers: Frm_CashBook.vb, Frm_MIS.5.vb.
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
-- mop, getpmode, advancemop: the name of a payment mode (0 cash, 1 credit card, 2 bill receivable, 3 GL account, 4 room account), as frm_mis2.vb splits them; callers: Frm_BNQDisp.vb, Frm_SERVICEB_NARRATION.vb, Frm_MIS.5.vb.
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
RETURN dbo.mop(@pmode)
END
GO
CREATE FUNCTION advancemop (@mop int)
RETURNS varchar(100)
AS
BEGIN
RETURN dbo.mop(@mop)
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
-- getheads: guests (male + female) of a check-in; caller: Frm_MIS.5.vb check-in list.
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
-- pbpa1u: takes an advance from a guest into advance (room from room.gno, today's date) and returns its cno (as OUTPUT and as return value); callers: Frm_ResMarkArrived.vb (advance moved from a reservation), Frm_Advance.vb.
CREATE PROCEDURE pbpa1u @gno int, @amount money, @company int, @mop int, @crnum varchar(100) = '', @crname varchar(100) = '', @crbank varchar(100) = '', @txntype int = 0, @split varchar(1) = 'N', @cno numeric(18,0) = NULL OUTPUT, @narration varchar(500) = ''
AS
SET NOCOUNT ON
INSERT INTO advance (gno, company, split, amount, mop, narration, rnoa, txndt)
VALUES (@gno, @company, @split, @amount, @mop, @narration, isnull((SELECT TOP 1 rnoa FROM room WHERE gno = @gno), ''), getdate())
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
INSERT INTO sptbrs1 (ctrlno, roomtype, noofrooms, rent, rent1, rent2, discount, sc, lttype, fptype, renttype, food, extrabed, autobillamt, arrivaldate, departuredate, name, arrivedrooms, cancelledrooms)
SELECT @resno, l.roomtype, l.noofrooms, l.rent1, l.rent1, l.rent2, l.discount, l.sc, l.lttype, l.fptype, l.renttype, l.food, l.extrabed, l.autobillamt, r.arrivaldate, r.departuredate, r.name,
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
INSERT INTO sptbrs_ad (ctrlno, amount, mop, crnum, crname, crtype, glactno, txndt, usernm) VALUES (@resno, @advance, @mop, @crnum, @crname, @crtype, @glactno, getdate(), @usernm)
GO
-- sprsup1: saves an edited reservation: its sptbrs row and, from the room-line table @table, its sptbrs1 lines and blocked rooms (through sprsuplines); caller: Frm_ReserveEdit.2.vb:226.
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
-- getservicetaxr: service tax and the two cesses on an amount of an outlet on a date, from the outlet's row of sttabler (rate less its discount; each cess on the tax or on the amount as cessonwhat says), as GetServiceTax in ModuleKIT.vb works them out; callers: Frm_EditKOT.vb, Frm_KitchenNEW.2.vb, Frm_Kitchen_KOT.2.vb, Frm_TouchFinal.vb, Frm_FlexiRateBillingNEW.vb.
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
-- getservicetaxr1: as getservicetaxr for an amount that includes the tax and cesses: returns the amount net of them in @amt1 and the tax and cesses on that net amount; callers: Frm_EditKOT.vb, Frm_KitchenNEW.2.vb (tax-inclusive outlets).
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
-- getst: tax and cesses on a room's rent less its discount on a date, from the room's row of sttabler; callers: Module4.vb (bill of a guest), Frm_MassRent.vb.
CREATE PROCEDURE getst @txndt datetime, @rno int, @rent money, @disc money = 0, @st money = 0 OUTPUT, @cess money = 0 OUTPUT, @p7 int = 0, @cess2 money = 0 OUTPUT
AS
SET NOCOUNT ON
DECLARE @amt money, @rate money, @cessr money, @cessonwhat int, @cessr2 money, @cessonwhat2 int
SET @amt = @rent - isnull(@disc, 0)
SELECT TOP 1 @rate = rate - rate * isnull(discount, 0) / 100, @cessr = isnull(cess, 0), @cessonwhat = isnull(cessonwhat, 0), @cessr2 = isnull(cess2, 0), @cessonwhat2 = isnull(cessonwhat2, 0)
FROM sttabler WHERE sttableno = isnull((SELECT TOP 1 sttableno FROM room WHERE rno = @rno), 0) AND @rent BETWEEN samt AND eamt AND datediff(d, sdt, @txndt) >= 0 AND datediff(d, @txndt, edt) >= 0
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
-- spdrs: deletes a reservation with its room lines, blocked rooms and advances; caller: Frm_Reserve_Reg.3.vb.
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
-- The routines below take the parameters and OUTPUT parameters their callers pass; their bodies are still to be written (procedures set their OUTPUT parameters to 0 or blank and return 0, functions return 0 or blank).
GO
-- checkltontariff: called by HMSMain.2.vb:171
CREATE PROCEDURE checkltontariff 
AS
SET NOCOUNT ON
RETURN 0
GO

-- codate: called by Frm_CoDate.vb:65, Frm_CoDate.vb:68
CREATE PROCEDURE codate @p1 varchar(500) = NULL, @p2 decimal(18,2) = NULL, @p3 varchar(500) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- createbill: called by Frm_BillFormat3.vb:14, ModuleCreateBill.vb:100, ModuleCreateBill.vb:129, ModuleCreateBill.vb:69
CREATE PROCEDURE createbill @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL, @p3 varchar(500) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- createbill2gst: called by ModuleBill2.vb:83
CREATE PROCEDURE createbill2gst @p1 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- createbillgst: called by Module4.4.vb:250, Modulenew.vb:176
CREATE PROCEDURE createbillgst @p1 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- createproforma: called by ModuleCreateProforma.vb:46
CREATE PROCEDURE createproforma @p1 varchar(500) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- fillfyforlinker: called by Frm_BR.vb:14
CREATE PROCEDURE fillfyforlinker @p1 datetime = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- findrent: called by Module4.vb:289
CREATE PROCEDURE findrent @p1 decimal(18,2) = NULL, @p2 varchar(100) = NULL, @p3 decimal(18,2) = NULL, @p4 datetime = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,0) = NULL OUTPUT
AS
SET NOCOUNT ON
SET @p6 = 0
RETURN 0
GO

-- getgrprooms: called by Module4.4.vb:260, ModuleCreateBill.vb:491, Modulenew.vb:186
CREATE PROCEDURE getgrprooms @p1 decimal(18,2) = NULL, @p2 varchar(8000) = NULL OUTPUT, @p3 varchar(8000) = NULL OUTPUT, @p4 varchar(8000) = NULL OUTPUT
AS
SET NOCOUNT ON
SET @p2 = ''
SET @p3 = ''
SET @p4 = ''
RETURN 0
GO

-- getgrprooms1: called by Module3.3.vb:68
CREATE PROCEDURE getgrprooms1 @p1 varchar(500) = NULL, @p2 varchar(5000) = NULL OUTPUT, @p3 varchar(5000) = NULL OUTPUT, @p4 varchar(5000) = NULL OUTPUT
AS
SET NOCOUNT ON
SET @p2 = ''
SET @p3 = ''
SET @p4 = ''
RETURN 0
GO

-- getnettrent: called by Module4.5.vb:21
CREATE PROCEDURE getnettrent @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL, @p3 decimal(18,2) = NULL, @p4 decimal(18,2) = NULL, @p5 varchar(500) = NULL, @p6 decimal(18,2) = NULL, @p7 decimal(18,2) = NULL, @p8 numeric(18,2) = NULL OUTPUT, @p9 decimal(18,2) = NULL, @p10 decimal(18,2) = NULL
AS
SET NOCOUNT ON
SET @p8 = 0
RETURN 0
GO

-- grpred: called by Frm_GroupRed.vb:92
CREATE PROCEDURE grpred @p1 decimal(18,2) = NULL, @p2 varchar(500) = NULL, @p3 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- invoice_2_bill: called by Frm_Invoice_2_Bill.vb:7
CREATE PROCEDURE invoice_2_bill @p1 decimal(18,2) = NULL, @p2 datetime = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- miscashbox: called by Frm_MIS.6.vb:717
CREATE PROCEDURE miscashbox @p1 datetime = NULL, @p2 datetime = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- otacommentry: called by Frm_OTACommLeftOut.vb:39, Frm_QCheckUNew.6.vb:320
CREATE PROCEDURE otacommentry @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL, @p3 decimal(18,2) = NULL, @p4 decimal(18,2) = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,2) = NULL, @p7 varchar(100) = NULL, @p8 varchar(100) = NULL, @p9 varchar(100) = NULL OUTPUT, @p10 varchar(100) = NULL, @p11 numeric(18,0) = NULL OUTPUT
AS
SET NOCOUNT ON
SET @p9 = ''
SET @p11 = 0
RETURN 0
GO

-- pbpa1508: called by Frm_AdvInd.vb:72, Frm_AdvRegister.vb:173, Frm_MassRent.vb:125
CREATE PROCEDURE pbpa1508 @p1 decimal(18,2) = NULL, @p2 varchar(500) = NULL, @p3 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- pbpc1iq: called by Frm_QCheckUNew.6.vb:457, Frm_QCheckUNew.6.vb:714
CREATE PROCEDURE pbpc1iq @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL, @p3 varchar(500) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- pbpga1: called by Frm_Occupancy.2.vb:159
CREATE PROCEDURE pbpga1 @p1 datetime = NULL, @p2 datetime = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- pbpga1_hourly: called by Frm_ResHourly.vb:19
CREATE PROCEDURE pbpga1_hourly @p1 datetime = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- pbpga2: called by Frm_Occupancy.2.vb:375
CREATE PROCEDURE pbpga2 @p1 datetime = NULL, @p2 datetime = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- pbpk1106: called by Frm_EditKOT.vb:890
CREATE PROCEDURE pbpk1106 @p1 varchar(500) = NULL, @p2 decimal(18,2) = NULL, @p3 decimal(18,2) = NULL, @p4 decimal(18,2) = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,2) = NULL, @p7 decimal(18,2) = NULL, @p8 decimal(18,2) = NULL, @p9 decimal(18,2) = NULL, @p10 decimal(18,2) = NULL, @p11 decimal(18,2) = NULL, @p12 decimal(18,2) = NULL, @p13 decimal(18,2) = NULL, @p14 decimal(18,2) = NULL, @p15 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- pbpk1508: called by Frm_F12Sales.vb:243, Frm_F12Sales.vb:264
CREATE PROCEDURE pbpk1508 @p1 decimal(18,2) = NULL, @p2 varchar(500) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- pbpkb1u: called by Frm_KitchenNEW.vb:239
CREATE PROCEDURE pbpkb1u @p1 varchar(100) = NULL, @p2 decimal(18,2) = NULL, @p3 datetime = NULL, @p4 decimal(18,2) = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,2) = NULL, @p7 varchar(500) = NULL, @p8 varchar(500) = NULL, @p9 varchar(500) = NULL, @p10 decimal(18,2) = NULL, @p11 decimal(18,2) = NULL, @p12 decimal(18,2) = NULL, @p13 decimal(18,2) = NULL, @p14 decimal(18,2) = NULL, @p15 decimal(18,2) = NULL, @p16 decimal(18,2) = NULL, @p17 decimal(18,2) = NULL, @p18 int = NULL OUTPUT, @p19 varchar(100) = NULL, @p20 varchar(500) = NULL, @p21 varchar(500) = NULL, @p22 varchar(500) = NULL, @p23 varchar(500) = NULL, @p24 varchar(500) = NULL, @p25 varchar(500) = NULL, @p26 varchar(500) = NULL, @p27 varchar(500) = NULL, @p28 varchar(500) = NULL, @p29 varchar(500) = NULL
AS
SET NOCOUNT ON
SET @p18 = 0
RETURN 0
GO

-- pbpkb1u_co: called by Frm_KitchenNEW.vb:235
CREATE PROCEDURE pbpkb1u_co @p1 varchar(100) = NULL, @p2 decimal(18,2) = NULL, @p3 datetime = NULL, @p4 decimal(18,2) = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,2) = NULL, @p7 varchar(500) = NULL, @p8 varchar(500) = NULL, @p9 varchar(500) = NULL, @p10 decimal(18,2) = NULL, @p11 decimal(18,2) = NULL, @p12 decimal(18,2) = NULL, @p13 decimal(18,2) = NULL, @p14 decimal(18,2) = NULL, @p15 decimal(18,2) = NULL, @p16 decimal(18,2) = NULL, @p17 decimal(18,2) = NULL, @p18 int = NULL OUTPUT, @p19 varchar(100) = NULL, @p20 varchar(500) = NULL, @p21 varchar(500) = NULL, @p22 varchar(500) = NULL, @p23 varchar(500) = NULL, @p24 varchar(500) = NULL, @p25 varchar(500) = NULL, @p26 varchar(500) = NULL, @p27 varchar(500) = NULL, @p28 varchar(500) = NULL, @p29 varchar(500) = NULL
AS
SET NOCOUNT ON
SET @p18 = 0
RETURN 0
GO

-- pbpp1u: called by Frm_ServiceCBilling.vb:179
CREATE PROCEDURE pbpp1u @p1 varchar(500) = NULL, @p2 decimal(18,2) = NULL, @p3 datetime = NULL, @p4 decimal(18,2) = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,2) = NULL, @p7 varchar(500) = NULL, @p8 varchar(500) = NULL, @p9 varchar(500) = NULL, @p10 decimal(18,2) = NULL, @p11 int = NULL OUTPUT, @p12 decimal(18,2) = NULL, @p13 decimal(18,2) = NULL, @p14 decimal(18,2) = NULL, @p15 decimal(18,2) = NULL, @p16 decimal(18,2) = NULL, @p17 varchar(500) = NULL
AS
SET NOCOUNT ON
SET @p11 = 0
RETURN 0
GO

-- pbvc: called by Frm_AdvInd.vb:141, Frm_AdvInd.vb:147, Frm_MassRent.vb:129, Frm_RentPosting.vb:21
CREATE PROCEDURE pbvc @p1 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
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
CREATE PROCEDURE saleadj111 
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

-- serviceavouching: called by Frm_F12Sales.vb:554
CREATE PROCEDURE serviceavouching 
AS
SET NOCOUNT ON
RETURN 0
GO

-- shiftf12: called by Frm_ShiftF12.vb:34
CREATE PROCEDURE shiftf12 @p1 datetime = NULL, @p2 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- smsinfo: called by ModuleSMS.vb:62
CREATE PROCEDURE smsinfo @p1 datetime = NULL, @p2 numeric(18,0) = NULL OUTPUT, @p3 money = NULL OUTPUT, @p4 money = NULL OUTPUT, @p5 money = NULL OUTPUT
AS
SET NOCOUNT ON
SET @p2 = 0
SET @p3 = 0
SET @p4 = 0
SET @p5 = 0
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

-- speptr: called by Frm_EPBXVou.vb:35, Frm_EPBXVou.vb:44
CREATE PROCEDURE speptr @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- spexro: called by HMSMain.3.vb:367
CREATE PROCEDURE spexro @p1 decimal(18,2) = NULL, @p2 datetime = NULL, @p3 decimal(18,2) = NULL, @p4 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- sphsnocode: called by Frm_GSTHSNReport.vb:48
CREATE PROCEDURE sphsnocode @p1 datetime = NULL, @p2 datetime = NULL, @p3 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- spkblnew: called by Frm_KOT_Final.5.vb:242, Frm_TouchFinal.vb:385
CREATE PROCEDURE spkblnew @p1 decimal(18,2) = NULL, @p2 varchar(500) = NULL, @p3 varchar(500) = NULL, @p4 varchar(500) = NULL, @p5 decimal(18,2) = NULL, @p6 varchar(500) = NULL, @p7 varchar(500) = NULL, @p8 decimal(18,2) = NULL, @p9 decimal(18,2) = NULL, @p10 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- spkblp: called by Frm_KOT_Final.5.vb:281, Frm_KOT_Final.5.vb:318, Frm_KOT_Pymt.vb:414, Frm_TouchSettle.vb:164
CREATE PROCEDURE spkblp @p1 varchar(500) = NULL, @p2 decimal(18,2) = NULL, @p3 varchar(500) = NULL, @p4 decimal(18,2) = NULL, @p5 decimal(18,2) = NULL, @p6 varchar(500) = NULL, @p7 varchar(500) = NULL, @p8 varchar(500) = NULL, @p9 decimal(18,2) = NULL, @p10 decimal(18,2) = NULL, @p11 decimal(18,2) = NULL, @p12 decimal(18,2) = NULL, @p13 decimal(18,2) = NULL, @p14 decimal(18,2) = NULL, @p15 decimal(18,2) = NULL, @p16 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- spltp: called by Frm_BillModify4.2.vb:86, Frm_BillModify4.2.vb:88, Frm_BillModify4.2.vb:93, Frm_BillModify4.2.vb:95
CREATE PROCEDURE spltp @p1 decimal(18,2) = NULL, @p2 datetime = NULL, @p3 money = NULL OUTPUT, @p4 decimal(18,2) = NULL, @p5 varchar(100) = NULL, @p6 decimal(18,2) = NULL, @p7 decimal(18,2) = NULL, @p8 decimal(18,2) = NULL, @p9 decimal(18,2) = NULL, @p10 decimal(18,2) = NULL, @p11 money = NULL OUTPUT
AS
SET NOCOUNT ON
SET @p3 = 0
SET @p11 = 0
RETURN 0
GO

-- spltp2: called by Frm_BillModify4.2.vb:101, Frm_BillModify4.2.vb:43, Frm_BillModify4.2.vb:99
CREATE PROCEDURE spltp2 @p1 decimal(18,2) = NULL, @p2 datetime = NULL, @p3 money = NULL OUTPUT, @p4 decimal(18,2) = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,2) = NULL, @p7 decimal(18,2) = NULL, @p8 decimal(18,2) = NULL, @p9 decimal(18,2) = NULL, @p10 decimal(18,2) = NULL, @p11 money = NULL OUTPUT
AS
SET NOCOUNT ON
SET @p3 = 0
SET @p11 = 0
RETURN 0
GO

-- spshrm: called by Frm_Occupancy.3.vb:324
CREATE PROCEDURE spshrm @p1 varchar(500) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- spstissueimmediate: called by Frm_StorePurchase.Members.vb:111
CREATE PROCEDURE spstissueimmediate @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL, @p3 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- spstpur: called by Frm_StorePurchase.vb:101
CREATE PROCEDURE spstpur @p1 decimal(18,2) = NULL, @p2 datetime = NULL, @p3 varchar(100) = NULL, @p4 decimal(18,2) = NULL, @p5 decimal(18,2) = NULL, @p6 decimal(18,2) = NULL, @p7 decimal(18,2) = NULL, @p8 varchar(500) = NULL, @p9 varchar(100) = NULL, @p10 decimal(18,2) = NULL, @p11 decimal(18,2) = NULL, @p12 decimal(18,2) = NULL, @p13 numeric(18,0) = NULL OUTPUT, @p14 decimal(18,2) = NULL, @p15 varchar(100) = NULL, @p16 decimal(18,2) = NULL, @p17 varchar(500) = NULL, @p18 varchar(100) = NULL
AS
SET NOCOUNT ON
SET @p13 = 0
RETURN 0
GO

-- spstrewritestopgbal: called by Frm_RewriteStock.vb:33, Frm_StorePrimary.vb:126, Frm_StorePrimary.vb:142
CREATE PROCEDURE spstrewritestopgbal @p1 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- sptbbq: called by Frm_BnqBooking.vb:273
CREATE PROCEDURE sptbbq @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL, @p3 decimal(18,2) = NULL, @p4 decimal(18,2) = NULL, @p5 numeric(18,0) = NULL OUTPUT, @p6 numeric(18,0) = NULL OUTPUT, @p7 datetime = NULL
AS
SET NOCOUNT ON
SET @p5 = 0
SET @p6 = 0
RETURN 0
GO

-- sptbbqc: called by Frm_BNQCancel.vb:65
CREATE PROCEDURE sptbbqc 
AS
SET NOCOUNT ON
RETURN 0
GO

-- sptcac_single: called by Frm_BalanceTrFr.vb:198
CREATE PROCEDURE sptcac_single @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- sptt11: called by Frm_ChalanEdit.vb:341
CREATE PROCEDURE sptt11 @p1 decimal(18,2) = NULL, @p2 decimal(18,2) = NULL, @p3 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- sptt2: called by Frm_Chalan2.vb:440
CREATE PROCEDURE sptt2 @p1 decimal(18,2) = NULL, @p2 datetime = NULL, @p3 varchar(500) = NULL, @p4 varchar(500) = NULL, @p5 varchar(500) = NULL, @p6 varchar(500) = NULL, @p7 varchar(500) = NULL, @p8 varchar(500) = NULL, @p9 varchar(500) = NULL, @p10 decimal(18,2) = NULL, @p11 decimal(18,2) = NULL, @p12 decimal(18,2) = NULL, @p13 decimal(18,2) = NULL, @p14 decimal(18,2) = NULL, @p15 decimal(18,2) = NULL, @p16 decimal(18,2) = NULL, @p17 decimal(18,2) = NULL, @p18 decimal(18,2) = NULL, @p19 decimal(18,2) = NULL, @p20 decimal(18,2) = NULL, @p21 decimal(18,2) = NULL, @p22 decimal(18,2) = NULL, @p23 decimal(18,2) = NULL, @p24 decimal(18,2) = NULL, @p25 varchar(100) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- storecreateac: called by Frm_StoreItemsMaster.vb:346
CREATE PROCEDURE storecreateac @p1 decimal(18,2) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- ta_updtperiodtable: called by Frm_TA_RatePeriod.vb:113
CREATE PROCEDURE ta_updtperiodtable 
AS
SET NOCOUNT ON
RETURN 0
GO

-- updatevattabler: called by Frm_VATTABLER.vb:136
CREATE PROCEDURE updatevattabler 
AS
SET NOCOUNT ON
RETURN 0
GO

-- updatexxx123: called by Frm_AgeAnalysis.vb:388
CREATE PROCEDURE updatexxx123 @p1 varchar(500) = NULL
AS
SET NOCOUNT ON
RETURN 0
GO

-- updtrentperiod: called by Frm_RentPeriod.vb:198
CREATE PROCEDURE updtrentperiod 
AS
SET NOCOUNT ON
RETURN 0
GO

-- advrecpt: called by Module4.4.vb:65, Modulenew.vb:56
CREATE FUNCTION advrecpt (@p1 decimal(18,2))
RETURNS varchar(1500)
AS
BEGIN
RETURN ''
END
GO

-- billamtcno: called by Frm_Bills.vb:11, Frm_MassRent.vb:131, Frm_MassRent.vb:166, Frm_MassRent.vb:172
CREATE FUNCTION billamtcno (@p1 decimal(18,2))
RETURNS money
AS
BEGIN
RETURN 0
END
GO

-- findlt: called by Frm_MIS.5.vb:291
CREATE FUNCTION findlt (@p1 decimal(18,2), @p2 datetime, @p3 decimal(18,2), @p4 varchar(100), @p5 decimal(18,2), @p6 decimal(18,2), @p7 decimal(18,2), @p8 decimal(18,2), @p9 decimal(18,2))
RETURNS money
AS
BEGIN
RETURN 0
END
GO

-- findrentsimple: called by Frm_MIS.5.vb:333, Frm_MIS.6.vb:904
CREATE FUNCTION findrentsimple (@p1 decimal(18,2), @p2 datetime)
RETURNS money
AS
BEGIN
RETURN 0
END
GO

-- getblockstatus: called by Frm_Occupancy.2.vb:127
CREATE FUNCTION getblockstatus (@p1 varchar(100), @p2 datetime)
RETURNS varchar(100)
AS
BEGIN
RETURN ''
END
GO

-- getdetails: called by Frm_Occupancy.2.vb:127
CREATE FUNCTION getdetails (@p1 decimal(18,2))
RETURNS varchar(500)
AS
BEGIN
RETURN ''
END
GO

-- getgstbillno: called by Frm_GST1Addon.vb:63, Frm_GST1Addon.vb:86, Module4.4.vb:320, Module4.6.vb:55
CREATE FUNCTION getgstbillno (@p1 decimal(18,2), @p2 decimal(18,2), @p3 datetime, @p4 varchar(500))
RETURNS varchar(100)
AS
BEGIN
RETURN ''
END
GO

-- getgstbillnoservice: called by Frm_GST1Addon.vb:63, Frm_GST1Addon.vb:86, Module3.2.vb:425, Module3.4.vb:90
CREATE FUNCTION getgstbillnoservice (@p1 decimal(18,2), @p2 decimal(18,2), @p3 datetime, @p4 decimal(18,2), @p5 decimal(18,2))
RETURNS varchar(100)
AS
BEGIN
RETURN ''
END
GO

-- getgstbillnoservice1: called by Module4.8.vb:46, Module4_Einvoice.vb:34, Module4_Einvoice.vb:42, Module4_Einvoice.vb:58
CREATE FUNCTION getgstbillnoservice1 (@p1 decimal(18,2), @p2 decimal(18,2), @p3 datetime, @p4 decimal(18,2), @p5 decimal(18,2), @p6 decimal(18,2))
RETURNS varchar(100)
AS
BEGIN
RETURN ''
END
GO

-- getgstrater: called by Frm_F12Full1.vb:597, Frm_SaleTax.vb:180, Frm_SaleTax.vb:329
CREATE FUNCTION getgstrater (@p1 decimal(18,2), @p2 decimal(18,2), @p3 datetime, @p4 decimal(18,2))
RETURNS money
AS
BEGIN
RETURN 0
END
GO

-- getnschgs: called by Frm_Reserve_Reg.2.vb:57, Frm_Reserve_Reg.2.vb:81
CREATE FUNCTION getnschgs (@p1 decimal(18,2))
RETURNS money
AS
BEGIN
RETURN 0
END
GO

-- getpreference: called by Frm_FlexiRateBillingNEW.vb:322, Frm_KitchenNEW.3.vb:104, Frm_Kitchen_KOT.3.vb:84, Frm_Kitchen_KOT.3.vb:88
CREATE FUNCTION getpreference (@p1 varchar(100))
RETURNS varchar(100)
AS
BEGIN
RETURN ''
END
GO

-- getrent: called by Frm_Occupancy.2.vb:127
CREATE FUNCTION getrent (@p1 decimal(18,2), @p2 varchar(100), @p3 datetime, @p4 decimal(18,2))
RETURNS money
AS
BEGIN
RETURN 0
END
GO

-- getrentminuscommn: called by Frm_MIS.5.vb:337, Frm_MIS.5.vb:343, Frm_MIS.5.vb:41, Frm_MIS.6.vb:36
CREATE FUNCTION getrentminuscommn (@p1 decimal(18,2))
RETURNS money
AS
BEGIN
RETURN 0
END
GO

-- getstockfast: called by Frm_StorePI.vb:40, Frm_StorePI.vb:57
CREATE FUNCTION getstockfast (@p1 decimal(18,2), @p2 decimal(18,2), @p3 decimal(18,2), @p4 decimal(18,2))
RETURNS decimal(18,3)
AS
BEGIN
RETURN 0
END
GO

-- getstocknew: called by Frm_POEdit.2.vb:53, Frm_StoreEditPurchase.3.vb:125, Frm_StorePurchase.Members.vb:52
CREATE FUNCTION getstocknew (@p1 decimal(18,2), @p2 datetime, @p3 decimal(18,2), @p4 decimal(18,2))
RETURNS decimal(18,3)
AS
BEGIN
RETURN 0
END
GO

-- shfrooms: called by Module4.4.vb:396, Modulenew.vb:305
CREATE FUNCTION shfrooms (@p1 decimal(18,2))
RETURNS varchar(500)
AS
BEGIN
RETURN ''
END
GO

-- spkblnewfunction: called by Frm_KOT_Final.3.vb:142, Frm_KOT_Final.7.vb:76, Frm_KOT_Final.7.vb:83, Frm_KOT_Final.7.vb:90
CREATE FUNCTION spkblnewfunction (@p1 decimal(18,2), @p2 decimal(18,2), @p3 varchar(500), @p4 decimal(18,2))
RETURNS money
AS
BEGIN
RETURN 0
END
GO

-- ttsttype: called by frm_mis2.vb:36
CREATE FUNCTION ttsttype (@p1 decimal(18,2), @p2 decimal(18,2))
RETURNS int
AS
BEGIN
RETURN 0
END
GO
