-- Main database of the suite. Tables, columns and types are inferred from 006's SQL: FROM/JOIN/INTO/UPDATE names, INSERT column lists, UPDATE SETs, single-table SELECT lists and WHERE terms, and DataRow reads (dr("col"), rs!col, RSSETTING("col")) after a select * of the table.
-- Types: compared with quoted text -> varchar; with numbers -> int/money/decimal; names of dates and getdate() values -> datetime; ctrlno -> IDENTITY where the code never inserts it.
-- DUMMY* tables are the templates 006 copies with SELECT INTO; their columns come from the inserts into the copies (positional inserts keep the order the code writes).
-- Names the code reads as views are views in Procedures.sql (sptbrs_v1, sptbrooms_v, kit_room1, ph_room1, guest_view1, roomduesvcon, ...); the rest of such names are kept here as tables with the columns read from them.
-- gimages is in both databases: ModuleBill2.vb reads its empty layout from the main one, the photos live in the images one.
-- vouchers: the posted voucher lines (actnum, amt, amttyp D/C, company, fy, grno); columns also from DUMMYVCH and the vouhist union in Frm_VouHist.vb.
GO
-- acclogusr: the user logged in on the connection's computer (comuser, written at login by spupdusr); acclog's default user.
if object_id('acclogusr') is null exec('CREATE FUNCTION acclogusr () RETURNS varchar(100) AS BEGIN RETURN isnull((SELECT TOP 1 usernm FROM comuser WHERE computer = host_name() AND [host_id] = host_id()), '''') END')
GO
CREATE TABLE acclog (
    [computer] varchar(100) NULL DEFAULT host_name(),
    [gno] int NULL DEFAULT 0,
    [narration] varchar(500) NULL DEFAULT '',
    [txntrace] varchar(100) NULL DEFAULT '',
    [txntype] int NULL DEFAULT 0,
    [username] varchar(500) NULL DEFAULT dbo.acclogusr(),
    [usernm] varchar(100) NULL DEFAULT dbo.acclogusr(),
    [txndt] datetime NULL DEFAULT getdate()
)
GO

CREATE TABLE acclogaction (
    [code] int NULL DEFAULT 0,
    [action] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE address (
    [addr] varchar(100) NULL DEFAULT '',
    [cess] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [item1] decimal(18,2) NULL DEFAULT 0,
    [item10] decimal(18,2) NULL DEFAULT 0,
    [item2] decimal(18,2) NULL DEFAULT 0,
    [item3] decimal(18,2) NULL DEFAULT 0,
    [item4] decimal(18,2) NULL DEFAULT 0,
    [item5] decimal(18,2) NULL DEFAULT 0,
    [item6] decimal(18,2) NULL DEFAULT 0,
    [item7] decimal(18,2) NULL DEFAULT 0,
    [item8] decimal(18,2) NULL DEFAULT 0,
    [item9] decimal(18,2) NULL DEFAULT 0,
    [lt] decimal(18,2) NULL DEFAULT 0,
    [rent] money NULL DEFAULT 0,
    [sc] money NULL DEFAULT 0,
    [servicetax] money NULL DEFAULT 0,
    [txndt] datetime NULL
)
GO

CREATE TABLE advance (
    [cno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [amount] money NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [eno] int NULL DEFAULT 0,
    [gno] int NULL DEFAULT 0,
    [grpname] varchar(500) NULL DEFAULT '',
    [mop] int NULL DEFAULT 0,
    [narration] varchar(200) NULL DEFAULT '',
    [rnoa] varchar(10) NULL DEFAULT '',
    [split] varchar(1) NULL DEFAULT '',
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT '',
    [crcardbank] varchar(100) NULL DEFAULT '',
    [crcardname] varchar(100) NULL DEFAULT '',
    [crcardno] varchar(100) NULL DEFAULT '',
    [crcardnum] varchar(100) NULL DEFAULT '',
    [ano] int NULL DEFAULT 0
)
GO

CREATE TABLE advance_total (
    [gno] int NULL DEFAULT 0,
    [total] money NULL DEFAULT 0
)
GO

CREATE TABLE banqacno (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [amttyp] varchar(1) NULL DEFAULT '',
    [cgp_actno] int NULL DEFAULT 0,
    [description] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE banqadv (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [advrno] int NULL DEFAULT 0,
    [amount] money NULL DEFAULT 0,
    [bnqctrlno] int NULL DEFAULT 0,
    [crname] varchar(100) NULL DEFAULT '',
    [mop] int NULL DEFAULT 0,
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE banqco (
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [bnqname] varchar(500) NULL DEFAULT '',
    [city] varchar(100) NULL DEFAULT '',
    [company] int NULL DEFAULT 0,
    [email] varchar(500) NULL DEFAULT '',
    [info1] varchar(500) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT '',
    [state] varchar(100) NULL DEFAULT '',
    [website] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE banqfood (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [foodtype] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [veg] int NULL DEFAULT 0
)
GO

CREATE TABLE banqfunction (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [company] int NULL DEFAULT 0,
    [ftype] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE banqhall (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE banqmaster (
    [billdate] datetime NULL,
    [billno] int NULL DEFAULT 0,
    [bno] varchar(100) NULL DEFAULT '',
    [bnqno] varchar(100) NULL DEFAULT '',
    [company] int NULL DEFAULT 0,
    [edof] varchar(100) NULL DEFAULT '',
    [ftype] varchar(100) NULL DEFAULT '',
    [gstin] varchar(20) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [sdof] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE banquet (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [bnqno] int NULL DEFAULT 0,
    [cancellglac] int NULL DEFAULT 0,
    [dob] datetime NULL,
    [einvoice] varchar(100) NULL DEFAULT '',
    [ftype] int NULL DEFAULT 0,
    [hall] decimal(18,2) NULL DEFAULT 0,
    [mop] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [sdof] varchar(100) NULL DEFAULT '',
    [status] varchar(100) NULL DEFAULT '',
    [edof] datetime NULL,
    [maxpax] int NULL DEFAULT 0,
    [minpax] int NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0,
    [cancelledon] datetime NULL,
    [cancellmop] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [gcompany] int NULL DEFAULT 0,
    [contactperson] varchar(100) NULL DEFAULT '',
    [contactno] varchar(100) NULL DEFAULT '',
    [address] varchar(50) NULL DEFAULT '',
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [city] varchar(100) NULL DEFAULT '',
    [state] varchar(100) NULL DEFAULT '',
    [pin] varchar(20) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT '',
    [fax] varchar(100) NULL DEFAULT '',
    [email] varchar(100) NULL DEFAULT '',
    [foodrate] money NULL DEFAULT 0,
    [gstin] varchar(50) NULL DEFAULT '',
    [cancellreason] varchar(500) NULL DEFAULT '',
    [cancelledby] varchar(100) NULL DEFAULT '',
    [billdate] datetime NULL,
    [billno] int NULL DEFAULT 0,
    [crname] varchar(100) NULL DEFAULT '',
    [billamount] money NULL DEFAULT 0
)
GO

CREATE TABLE banquet1 (
    [ctrlno] int NULL DEFAULT 0,
    [detail] varchar(500) NULL DEFAULT '',
    [mode] int NULL DEFAULT 0
)
GO

CREATE TABLE banquet2 (
    [ctrlno] int NULL DEFAULT 0,
    [foodcode] int NULL DEFAULT 0
)
GO

CREATE TABLE banquetirn (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ackdt] varchar(100) NULL DEFAULT '',
    [ackno] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [invoice] varchar(100) NULL DEFAULT '',
    [irn] varchar(100) NULL DEFAULT '',
    [qrcode] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE basic (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [userno] int NULL DEFAULT 0,
    [code1] varchar(255) NULL DEFAULT '',
    [code2] varchar(255) NULL DEFAULT '',
    [code3] varchar(255) NULL DEFAULT '',
    [code4] varchar(255) NULL DEFAULT '',
    [code5] varchar(255) NULL DEFAULT '',
    [code6] varchar(255) NULL DEFAULT '',
    [code7] varchar(255) NULL DEFAULT '',
    [code8] varchar(255) NULL DEFAULT '',
    [code9] varchar(255) NULL DEFAULT '',
    [vpdays] int NULL DEFAULT 0
)
GO

CREATE TABLE bill2 (
    [cess] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0,
    [cno] int NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [item1] money NULL DEFAULT 0,
    [item10] money NULL DEFAULT 0,
    [item2] money NULL DEFAULT 0,
    [item3] money NULL DEFAULT 0,
    [item4] money NULL DEFAULT 0,
    [item5] money NULL DEFAULT 0,
    [item6] money NULL DEFAULT 0,
    [item7] money NULL DEFAULT 0,
    [item8] money NULL DEFAULT 0,
    [item9] money NULL DEFAULT 0,
    [lrate] money NULL DEFAULT 0,
    [lt] decimal(18,2) NULL DEFAULT 0,
    [payment1] varchar(100) NULL DEFAULT '',
    [rent] money NULL DEFAULT 0,
    [sc] money NULL DEFAULT 0,
    [servicetax] money NULL DEFAULT 0,
    [supp] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL
)
GO

CREATE TABLE billhist (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [cess] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0,
    [cno] int NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [exbedgst] money NULL DEFAULT 0,
    [extrabed] decimal(18,2) NULL DEFAULT 0,
    [food] decimal(18,2) NULL DEFAULT 0,
    [foodgst] money NULL DEFAULT 0,
    [gno] int NULL DEFAULT 0,
    [item1] money NULL DEFAULT 0,
    [lrate] money NULL DEFAULT 0,
    [lt] decimal(18,2) NULL DEFAULT 0,
    [ltamt] money NULL DEFAULT 0,
    [otherchgs] money NULL DEFAULT 0,
    [rent] money NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [sc] money NULL DEFAULT 0,
    [st] money NULL DEFAULT 0,
    [taxable] money NULL DEFAULT 0,
    [total] money NULL DEFAULT 0,
    [txndt] datetime NULL,
    [item2] money NULL DEFAULT 0,
    [item3] money NULL DEFAULT 0,
    [item4] money NULL DEFAULT 0,
    [item5] money NULL DEFAULT 0,
    [item6] money NULL DEFAULT 0,
    [item7] money NULL DEFAULT 0,
    [item8] money NULL DEFAULT 0,
    [item9] money NULL DEFAULT 0,
    [item10] money NULL DEFAULT 0,
    [gstexbed] money NULL DEFAULT 0
)
GO

CREATE TABLE billhist1 (
    [advance] money NULL DEFAULT 0,
    [bno] varchar(100) NULL DEFAULT '',
    [brno] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [crdetail] varchar(500) NULL DEFAULT '',
    [crname] varchar(100) NULL DEFAULT '',
    [crnum] varchar(100) NULL DEFAULT '',
    [crtype] varchar(100) NULL DEFAULT '',
    [foodbill] money NULL DEFAULT 0,
    [glactno] varchar(100) NULL DEFAULT '',
    [gstin] varchar(100) NULL DEFAULT '',
    [irnsuppress] decimal(18,2) NULL DEFAULT 0,
    [mop] int NULL DEFAULT 0,
    [narration] varchar(500) NULL DEFAULT '',
    [nogroupname] int NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [rnoa] varchar(100) NULL DEFAULT '',
    [spldiscauth] varchar(100) NULL DEFAULT '',
    [spldiscount] money NULL DEFAULT 0,
    [spldiscreason] varchar(500) NULL DEFAULT '',
    [split] varchar(100) NULL DEFAULT '',
    [total1] money NULL DEFAULT 0,
    [txndt] datetime NULL
)
GO

CREATE TABLE billhistirn (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ackdt] datetime NULL,
    [ackno] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [eno] int NULL DEFAULT 0,
    [invoice] varchar(100) NULL DEFAULT '',
    [irn] varchar(500) NULL DEFAULT '',
    [qrcode] varchar(100) NULL DEFAULT '',
    [rnoa] varchar(10) NULL DEFAULT ''
)
GO

CREATE TABLE billmode (
    [mop] int NULL DEFAULT 0,
    [payment] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE bills (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [amount] money NULL DEFAULT 0,
    [bno] int NULL DEFAULT 0,
    [custid] int NULL DEFAULT 0,
    [email] varchar(500) NULL DEFAULT '',
    [txndt] datetime NULL,
    [btype] int NULL DEFAULT 0,
    [samt] money NULL DEFAULT 0,
    [st] money NULL DEFAULT 0,
    [cess] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0,
    [tamt] money NULL DEFAULT 0,
    [cess1] money NULL DEFAULT 0,
    [narration] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE billshist (
    [amount] money NULL DEFAULT 0,
    [bctrlno] int NULL DEFAULT 0,
    [bno] int NULL DEFAULT 0,
    [txndt] datetime NULL,
    [sno] int NULL DEFAULT 0,
    [narration] varchar(500) NULL DEFAULT '',
    [amttyp] varchar(1) NULL DEFAULT ''
)
GO

CREATE TABLE blockrooms (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [fromdate] datetime NULL,
    [noofrooms] varchar(100) NULL DEFAULT '',
    [roomtype] varchar(100) NULL DEFAULT '',
    [todate] datetime NULL
)
GO

CREATE TABLE bnq_mis (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [billdate] datetime NULL,
    [mop] int NULL DEFAULT 0,
    [billno] int NULL DEFAULT 0,
    [bnqname] varchar(500) NULL DEFAULT '',
    [billamt] money NULL DEFAULT 0,
    [company] int NULL DEFAULT 0
)
GO

CREATE TABLE cashbox (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [enddate] datetime NULL,
    [opgbal] money NULL DEFAULT 0,
    [payments] decimal(18,2) NULL DEFAULT 0,
    [receipts] decimal(18,2) NULL DEFAULT 0,
    [status] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL
)
GO

CREATE TABLE cashboxhist (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [amt] money NULL DEFAULT 0,
    [amttyp] varchar(1) NULL DEFAULT '',
    [cashboxno] money NULL DEFAULT 0,
    [computername] varchar(100) NULL DEFAULT '',
    [partic] varchar(500) NULL DEFAULT '',
    [txndt] datetime NULL,
    [txnno] int NULL DEFAULT 0,
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE cashboxuser (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [cashboxno] int NULL DEFAULT 0,
    [computername] varchar(100) NULL DEFAULT '',
    [status] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT '',
    [userno] int NULL DEFAULT 0
)
GO

CREATE TABLE chalan (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [amt] money NULL DEFAULT 0,
    [chctrlno] int NULL DEFAULT 0,
    [chldate] datetime NULL,
    [chlno] int NULL DEFAULT 0,
    [city] varchar(100) NULL DEFAULT '',
    [destination] varchar(100) NULL DEFAULT '',
    [discount] money NULL DEFAULT 0,
    [einvoice] varchar(100) NULL DEFAULT '',
    [finalamt_t] money NULL DEFAULT 0,
    [finalbasic] money NULL DEFAULT 0,
    [finalbasic_t] money NULL DEFAULT 0,
    [finalbata] money NULL DEFAULT 0,
    [finalbata_t] money NULL DEFAULT 0,
    [finaldate] datetime NULL,
    [finaltax] money NULL DEFAULT 0,
    [gno] int NULL DEFAULT 0,
    [mop] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [notravelagent] decimal(18,2) NULL DEFAULT 0,
    [ogno] int NULL DEFAULT 0,
    [otherchgs] money NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [phone] varchar(100) NULL DEFAULT '',
    [stype] varchar(100) NULL DEFAULT '',
    [travelagent] int NULL DEFAULT 0,
    [tttype] varchar(100) NULL DEFAULT '',
    [finalamt] money NULL DEFAULT 0,
    [split] varchar(1) NULL DEFAULT '',
    [basicamt] money NULL DEFAULT 0,
    [basicamt_t] money NULL DEFAULT 0,
    [bata] money NULL DEFAULT 0,
    [bata_t] money NULL DEFAULT 0,
    [maxkm] decimal(18,2) NULL DEFAULT 0,
    [maxkm_t] decimal(18,2) NULL DEFAULT 0,
    [maxhours] decimal(18,2) NULL DEFAULT 0,
    [maxhours_t] decimal(18,2) NULL DEFAULT 0,
    [perkm] decimal(18,2) NULL DEFAULT 0,
    [perkm_t] decimal(18,2) NULL DEFAULT 0,
    [perhour] decimal(18,2) NULL DEFAULT 0,
    [perhour_t] decimal(18,2) NULL DEFAULT 0,
    [minkm] decimal(18,2) NULL DEFAULT 0,
    [minkm_t] decimal(18,2) NULL DEFAULT 0,
    [meterreading] decimal(18,2) NULL DEFAULT 0,
    [vehicletype] varchar(100) NULL DEFAULT '',
    [vehiclemake] varchar(100) NULL DEFAULT '',
    [vehicleno] varchar(100) NULL DEFAULT '',
    [drivername] varchar(100) NULL DEFAULT '',
    [driverno] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE changes (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [txndt] datetime NULL,
    [description] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE chart (
    [cgp_actno] int NULL DEFAULT 0,
    [cgp_desc] varchar(100) NULL DEFAULT '',
    [flag] int NULL DEFAULT 0,
    [tdno] int NULL DEFAULT 0,
    [asset] varchar(10) NULL DEFAULT '',
    [onac] varchar(10) NULL DEFAULT '',
    [grp] int NULL DEFAULT 0,
    [permit] varchar(1) NULL DEFAULT ''
)
GO

CREATE TABLE chq (
    [amount] varchar(100) NULL DEFAULT '',
    [chqdt] datetime NULL,
    [chqno] int NULL DEFAULT 0,
    [hname] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE chqformat (
    [chqmodel] varchar(100) NULL DEFAULT '',
    [e1width] decimal(18,2) NULL DEFAULT 0,
    [iheight] decimal(18,2) NULL DEFAULT 0,
    [ileft] decimal(18,2) NULL DEFAULT 0,
    [iname] varchar(500) NULL DEFAULT '',
    [item] varchar(100) NULL DEFAULT '',
    [itop] decimal(18,2) NULL DEFAULT 0,
    [logodata] image NULL,
    [orientation] decimal(18,2) NULL DEFAULT 0,
    [printvou] decimal(18,2) NULL DEFAULT 0
)
GO

CREATE TABLE chqmatch (
    [bankname] varchar(500) NULL DEFAULT '',
    [cgp_desc] varchar(100) NULL DEFAULT '',
    [chqmodel] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE clients (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [amount] money NULL DEFAULT 0,
    [city] varchar(100) NULL DEFAULT '',
    [custid] int NULL DEFAULT 0,
    [ddate] datetime NULL,
    [email] varchar(100) NULL DEFAULT '',
    [gstin] varchar(50) NULL DEFAULT '',
    [hrsno] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT '',
    [ptype] int NULL DEFAULT 0
)
GO

CREATE TABLE colorform (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [c1] varchar(20) NULL DEFAULT '',
    [c2] varchar(20) NULL DEFAULT '',
    [c3] varchar(20) NULL DEFAULT '',
    [c4] varchar(20) NULL DEFAULT '',
    [c5] varchar(20) NULL DEFAULT '',
    [c6] varchar(20) NULL DEFAULT '',
    [c7] varchar(20) NULL DEFAULT '',
    [c8] varchar(20) NULL DEFAULT ''
)
GO

CREATE TABLE company (
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [advrdt] datetime NULL,
    [advrno] money NULL DEFAULT 0,
    [bdt] datetime NULL,
    [bdt1] datetime NULL,
    [bdt2] datetime NULL,
    [billprefix] varchar(100) NULL DEFAULT '',
    [bno] int NULL DEFAULT 0,
    [bno1] int NULL DEFAULT 0,
    [bno2] int NULL DEFAULT 0,
    [city] varchar(100) NULL DEFAULT '',
    [company] int NULL DEFAULT 0,
    [country] varchar(100) NULL DEFAULT '',
    [email] varchar(500) NULL DEFAULT '',
    [encryption] varchar(100) NULL DEFAULT '',
    [fax] varchar(100) NULL DEFAULT '',
    [g_finalbillul] varchar(100) NULL DEFAULT '',
    [gstin] varchar(100) NULL DEFAULT '',
    [gstinname] varchar(100) NULL DEFAULT '',
    [info1] varchar(500) NULL DEFAULT '',
    [info2] varchar(500) NULL DEFAULT '',
    [link] varchar(1) NULL DEFAULT '',
    [logo] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT '',
    [pin] varchar(20) NULL DEFAULT '',
    [serialno] int NULL DEFAULT 0,
    [website] varchar(100) NULL DEFAULT '',
    [lic1] varchar(100) NULL DEFAULT '',
    [lic2] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE companylic (
    [company] int NULL DEFAULT 0,
    [fromdate] datetime NULL,
    [lic1] varchar(100) NULL DEFAULT '',
    [lic2] varchar(100) NULL DEFAULT '',
    [lic3] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE companylogo (
    [company] int NULL DEFAULT 0,
    [footerdata] image NULL,
    [logodata] image NULL
)
GO

CREATE TABLE comparty (
    [code] int IDENTITY(1,1) NOT NULL,
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE computerol (
    [computer] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0
)
GO

CREATE TABLE comtest1 (
    [epbx] int NULL DEFAULT 0,
    [system] int NULL DEFAULT 0,
    [sms] int NULL DEFAULT 0,
    [systemsms] int NULL DEFAULT 0
)
GO

CREATE TABLE comuser (
    [cashbox] varchar(100) NULL DEFAULT '',
    [chktime] datetime NULL,
    [computer] varchar(100) NULL DEFAULT '',
    [control] varchar(100) NULL DEFAULT '',
    [host_id] int NULL DEFAULT 0,
    [inet] int NULL DEFAULT 0,
    [sessionid] varchar(100) NULL DEFAULT '',
    [usernm] varchar(100) NULL DEFAULT '',
    [userno] int NULL DEFAULT 0,
    [version_no] varchar(50) NULL DEFAULT ''
)
GO

CREATE TABLE crcardhold (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [amount] money NULL DEFAULT 0,
    [crbank] varchar(100) NULL DEFAULT '',
    [crname] varchar(100) NULL DEFAULT '',
    [crnum] varchar(100) NULL DEFAULT '',
    [gno] int NULL DEFAULT 0,
    [holdtype] int NULL DEFAULT 0,
    [status] varchar(1) NULL DEFAULT ' '
)
GO

CREATE TABLE creative (
    [alarm] varchar(100) NULL DEFAULT '',
    [extn] decimal(18,2) NULL DEFAULT 0,
    [message] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE crsinv (
    [message] varchar(500) NULL DEFAULT '',
    [status] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL
)
GO

CREATE TABLE currentkot (
    [kotctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [billtime] varchar(100) NULL DEFAULT '',
    [bno] int NULL DEFAULT 0,
    [cess] money NULL DEFAULT 0,
    [cess1] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0,
    [cess21] money NULL DEFAULT 0,
    [chldate] datetime NULL,
    [chlno] int NULL DEFAULT 0,
    [code] int NULL DEFAULT 0,
    [damt] money NULL DEFAULT 0,
    [drate] money NULL DEFAULT 0,
    [gno] int NULL DEFAULT 0,
    [grp] int NULL DEFAULT 0,
    [gstin] varchar(100) NULL DEFAULT '',
    [kot] int NULL DEFAULT 0,
    [kotconstant] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [nett] money NULL DEFAULT 0,
    [olname] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [packingchgs] money NULL DEFAULT 0,
    [pend_code] varchar(100) NULL DEFAULT '',
    [pend_type] int NULL DEFAULT 0,
    [ppcouponamt] money NULL DEFAULT 0,
    [preference] varchar(100) NULL DEFAULT '',
    [qty] int NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0,
    [ratetype] money NULL DEFAULT 0,
    [roamt] money NULL DEFAULT 0,
    [sc1] money NULL DEFAULT 0,
    [scamt] money NULL DEFAULT 0,
    [scrate] money NULL DEFAULT 0,
    [servicetax] money NULL DEFAULT 0,
    [sno] int NULL DEFAULT 0,
    [sqno] int NULL DEFAULT 0,
    [st1] money NULL DEFAULT 0,
    [strate] money NULL DEFAULT 0,
    [tax] money NULL DEFAULT 0,
    [txndt] datetime NULL,
    [waiter] decimal(18,2) NULL DEFAULT 0
)
GO

CREATE TABLE currentkotbill (
    [bno] int NULL DEFAULT 0,
    [status] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE currentkotdeleted (
    [billtime] varchar(100) NULL DEFAULT '',
    [bno] int NULL DEFAULT 0,
    [cess] money NULL DEFAULT 0,
    [cess1] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0,
    [cess21] money NULL DEFAULT 0,
    [chldate] datetime NULL,
    [chlno] int NULL DEFAULT 0,
    [code] int NULL DEFAULT 0,
    [damt] money NULL DEFAULT 0,
    [drate] money NULL DEFAULT 0,
    [gno] int NULL DEFAULT 0,
    [grp] int NULL DEFAULT 0,
    [gstin] varchar(100) NULL DEFAULT '',
    [kot] int NULL DEFAULT 0,
    [kotconstant] int NULL DEFAULT 0,
    [kotctrlno] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [nett] money NULL DEFAULT 0,
    [olname] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [packingchgs] money NULL DEFAULT 0,
    [pend_code] varchar(100) NULL DEFAULT '',
    [pend_type] int NULL DEFAULT 0,
    [ppcouponamt] money NULL DEFAULT 0,
    [preference] varchar(100) NULL DEFAULT '',
    [qty] int NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0,
    [ratetype] money NULL DEFAULT 0,
    [roamt] money NULL DEFAULT 0,
    [sc1] money NULL DEFAULT 0,
    [scamt] money NULL DEFAULT 0,
    [scrate] money NULL DEFAULT 0,
    [servicetax] money NULL DEFAULT 0,
    [sno] int NULL DEFAULT 0,
    [sqno] int NULL DEFAULT 0,
    [st1] money NULL DEFAULT 0,
    [strate] money NULL DEFAULT 0,
    [tax] money NULL DEFAULT 0,
    [txndt] datetime NULL,
    [waiter] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE currentkotsqno (
    [sqno] int NULL DEFAULT 0,
    [status] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE doorcust (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [area] varchar(100) NULL DEFAULT '',
    [birthday] varchar(100) NULL DEFAULT '',
    [code] int NULL DEFAULT 0,
    [greetingline] varchar(100) NULL DEFAULT '',
    [gstin] varchar(100) NULL DEFAULT '',
    [marriageday] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE doorcust_id (
    [id] varchar(100) NULL DEFAULT '',
    [ctrlno] int NULL DEFAULT 0
)
GO

CREATE TABLE dummybillpbacc (
    [amount] money NULL DEFAULT 0,
    [amttyp] varchar(1) NULL DEFAULT '',
    [narration] varchar(500) NULL DEFAULT '',
    [sno] int NULL DEFAULT 0
)
GO

CREATE TABLE dummybnq1 (
    [details] varchar(500) NULL DEFAULT '',
    [gridno] int NULL DEFAULT 0,
    [mode] int NULL DEFAULT 0
)
GO

CREATE TABLE dummyco (
    [company] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [supp] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE dummycoupon (
    [amt] money NULL DEFAULT 0,
    [couponno] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0
)
GO

CREATE TABLE dummydisc (
    [couponamt] money NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0
)
GO

CREATE TABLE dummygco (
    [gno] int NULL DEFAULT 0
)
GO

CREATE TABLE dummygd (
    [age] varchar(100) NULL DEFAULT '',
    [father] varchar(100) NULL DEFAULT '',
    [job] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [sex] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE dummykf (
    [amt] money NULL DEFAULT 0,
    [bno] int NULL DEFAULT 0,
    [cess] money NULL DEFAULT 0,
    [packingchgs] money NULL DEFAULT 0,
    [ppc] decimal(18,2) NULL DEFAULT 0,
    [ppcouponamt] money NULL DEFAULT 0,
    [roamt] money NULL DEFAULT 0,
    [scamt] money NULL DEFAULT 0,
    [servicetax] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE dummykit (
    [code] int NULL DEFAULT 0,
    [qty] int NULL DEFAULT 0,
    [orate] money NULL DEFAULT 0,
    [strate] money NULL DEFAULT 0,
    [amount] varchar(100) NULL DEFAULT '',
    [tax] money NULL DEFAULT 0,
    [disc1] money NULL DEFAULT 0,
    [kot] int NULL DEFAULT 0,
    [sqno] int NULL DEFAULT 0,
    [pend_type] int NULL DEFAULT 0,
    [pend_code] varchar(50) NULL DEFAULT '',
    [st1] money NULL DEFAULT 0,
    [cess1] money NULL DEFAULT 0,
    [sc1] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0
)
GO

CREATE TABLE dummymis (
    [billtype] varchar(100) NULL DEFAULT '',
    [cash] money NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [companyname] varchar(500) NULL DEFAULT '',
    [complementary] decimal(18,2) NULL DEFAULT 0,
    [crcard] varchar(100) NULL DEFAULT '',
    [ctrlno] int NULL DEFAULT 0,
    [ddch] decimal(18,2) NULL DEFAULT 0,
    [details] varchar(500) NULL DEFAULT '',
    [glac] varchar(100) NULL DEFAULT '',
    [otarent] money NULL DEFAULT 0,
    [otherroomacbr] decimal(18,2) NULL DEFAULT 0,
    [refno] varchar(100) NULL DEFAULT '',
    [roomservice] decimal(18,2) NULL DEFAULT 0,
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE dummypcc (
    [actno] int NULL DEFAULT 0,
    [amt] money NULL DEFAULT 0,
    [narration] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE dummyph (
    [name] varchar(100) NULL DEFAULT '',
    [amt] money NULL DEFAULT 0
)
GO

CREATE TABLE dummypp (
    [addressinindia] varchar(500) NULL DEFAULT '',
    [arrivedfromport] varchar(100) NULL DEFAULT '',
    [country2p] varchar(100) NULL DEFAULT '',
    [doa] datetime NULL,
    [dob] datetime NULL,
    [email] varchar(500) NULL DEFAULT '',
    [employed] varchar(100) NULL DEFAULT '',
    [imagectrlno] int NULL DEFAULT 0,
    [lpsi] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [nationality] varchar(100) NULL DEFAULT '',
    [nationalitybybirth] varchar(100) NULL DEFAULT '',
    [nativeaddress] varchar(500) NULL DEFAULT '',
    [parentage] money NULL DEFAULT 0,
    [phoneno] int NULL DEFAULT 0,
    [place2p] varchar(100) NULL DEFAULT '',
    [port] varchar(100) NULL DEFAULT '',
    [pp_issuedate] datetime NULL,
    [pp_issueplace] varchar(100) NULL DEFAULT '',
    [pp_no] int NULL DEFAULT 0,
    [pped] varchar(100) NULL DEFAULT '',
    [purpose] varchar(100) NULL DEFAULT '',
    [regndate] datetime NULL,
    [regnno] int NULL DEFAULT 0,
    [regnoffice] varchar(100) NULL DEFAULT '',
    [rno] varchar(100) NULL DEFAULT '',
    [sex] varchar(100) NULL DEFAULT '',
    [stayduration] varchar(100) NULL DEFAULT '',
    [surname] varchar(100) NULL DEFAULT '',
    [vid] int NULL DEFAULT 0,
    [vip] varchar(100) NULL DEFAULT '',
    [visalifetime] datetime NULL,
    [vno] int NULL DEFAULT 0,
    [vtype] int NULL DEFAULT 0,
    [vvd] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE dummyrent (
    [cess] money NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [lt] decimal(18,2) NULL DEFAULT 0,
    [otherchgs] money NULL DEFAULT 0,
    [rent] money NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [sc] money NULL DEFAULT 0,
    [st] money NULL DEFAULT 0,
    [txndt] datetime NULL
)
GO

CREATE TABLE dummyreserve (
    [autobillamt] money NULL DEFAULT 0,
    [blocked] varchar(500) NULL DEFAULT '',
    [discount] money NULL DEFAULT 0,
    [extrabed] int NULL DEFAULT 0,
    [food] money NULL DEFAULT 0,
    [fptype] int NULL DEFAULT 0,
    [lttype] int NULL DEFAULT 0,
    [noofrooms] int NULL DEFAULT 0,
    [rent1] money NULL DEFAULT 0,
    [rent2] money NULL DEFAULT 0,
    [renttype] int NULL DEFAULT 0,
    [roomtype] varchar(100) NULL DEFAULT '',
    [sc] money NULL DEFAULT 0,
    [wingno] int NULL DEFAULT 0,
    [channelexbed] decimal(18,2) NULL DEFAULT 0,
    [rentagreed] money NULL DEFAULT 0,
    [instructions] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE dummysale (
    [code] int NULL DEFAULT 0,
    [qty] int NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0
)
GO

CREATE TABLE dummysp (
    [cessamt] money NULL DEFAULT 0,
    [cessrate] money NULL DEFAULT 0,
    [cgstamt] money NULL DEFAULT 0,
    [cgstrate] money NULL DEFAULT 0,
    [ctrlno] int NULL DEFAULT 0,
    [damt] money NULL DEFAULT 0,
    [drate] money NULL DEFAULT 0,
    [exciseamt] money NULL DEFAULT 0,
    [exciserate] money NULL DEFAULT 0,
    [glactno] int NULL DEFAULT 0,
    [igstamt] money NULL DEFAULT 0,
    [igstrate] money NULL DEFAULT 0,
    [oldctrlno] int NULL DEFAULT 0,
    [oldqty] decimal(18,3) NULL DEFAULT 0,
    [price] money NULL DEFAULT 0,
    [qty] int NULL DEFAULT 0,
    [saletax] money NULL DEFAULT 0,
    [sgstamt] money NULL DEFAULT 0,
    [sgstrate] money NULL DEFAULT 0,
    [sno] int NULL DEFAULT 0,
    [strate] money NULL DEFAULT 0,
    [tcsamt] money NULL DEFAULT 0,
    [tcsrate] money NULL DEFAULT 0
)
GO

CREATE TABLE dummysplit (
    [chtype] int NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0
)
GO

CREATE TABLE dummyvch (
    [actno] int NULL DEFAULT 0,
    [actnum] int NULL DEFAULT 0,
    [amt] money NULL DEFAULT 0,
    [amttyp] varchar(1) NULL DEFAULT '',
    [billdate_closedate] datetime NULL,
    [billno] varchar(100) NULL DEFAULT '',
    [cashpurchase] money NULL DEFAULT 0,
    [chlno_rtxnno] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [fdrsno] varchar(100) NULL DEFAULT '',
    [gstin] varchar(100) NULL DEFAULT '',
    [partic] varchar(500) NULL DEFAULT '',
    [payee] varchar(100) NULL DEFAULT '',
    [percentage] money NULL DEFAULT 0,
    [seller] decimal(18,2) NULL DEFAULT 0,
    [sellername] varchar(100) NULL DEFAULT '',
    [taxtype] money NULL DEFAULT 0,
    [totamt_balance] money NULL DEFAULT 0,
    [txndt] datetime NULL,
    [txnno2] int NULL DEFAULT 0,
    [txntyp] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE editasst (
    [comno] int NULL DEFAULT 0,
    [computername] varchar(100) NULL DEFAULT '',
    [resdt1] datetime NULL,
    [resdt2] datetime NULL,
    [resdt3] datetime NULL,
    [resdt4] datetime NULL,
    [resdt5] datetime NULL,
    [resdt6] datetime NULL,
    [resdt7] datetime NULL,
    [time1] varchar(100) NULL DEFAULT '',
    [time2] varchar(100) NULL DEFAULT '',
    [time3] varchar(100) NULL DEFAULT '',
    [time4] varchar(100) NULL DEFAULT '',
    [time5] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE einvoiceaccess (
    [access] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0
)
GO

CREATE TABLE einvoiceheader (
    [apiid] varchar(100) NULL DEFAULT '',
    [apisecret] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [customerid] varchar(100) NULL DEFAULT '',
    [encryption] varchar(100) NULL DEFAULT '',
    [format] varchar(100) NULL DEFAULT '',
    [gstin] varchar(100) NULL DEFAULT '',
    [password] varchar(100) NULL DEFAULT '',
    [source] varchar(100) NULL DEFAULT '',
    [type] varchar(100) NULL DEFAULT '',
    [username] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE emailreport (
    [addressee] varchar(500) NULL DEFAULT '',
    [message] varchar(500) NULL DEFAULT '',
    [status] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE epbx (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [amount] money NULL DEFAULT 0,
    [e_extn] varchar(100) NULL DEFAULT '',
    [gno] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [phone_num] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE epbxmodel (
    [epbxmodel] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE epbxstatus (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [extn] varchar(100) NULL DEFAULT '',
    [guestname] varchar(100) NULL DEFAULT '',
    [occupancy] int NULL DEFAULT 0,
    [clean] varchar(10) NULL DEFAULT '',
    [alarm1] varchar(10) NULL DEFAULT '',
    [alarm2] varchar(10) NULL DEFAULT '',
    [alarm3] varchar(10) NULL DEFAULT '',
    [callset] varchar(1) NULL DEFAULT '',
    [message] varchar(500) NULL DEFAULT '',
    [guestgroup] varchar(100) NULL DEFAULT '',
    [dnd] varchar(10) NULL DEFAULT '',
    [txndt] datetime NULL
)
GO

CREATE TABLE exbedco (
    [name] varchar(100) NULL DEFAULT '',
    [narration] varchar(500) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0
)
GO

CREATE TABLE extension (
    [extn] int NULL DEFAULT 0,
    [guestname] varchar(500) NULL DEFAULT '',
    [occupancy] int NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0
)
GO

CREATE TABLE extrabed (
    [amt] money NULL DEFAULT 0,
    [gno] int NULL DEFAULT 0,
    [txndt] datetime NULL
)
GO

CREATE TABLE ffhist (
    [icode] int NULL DEFAULT 0,
    [issuedto] varchar(100) NULL DEFAULT '',
    [status] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE ffitems (
    [ctrlno] int NULL DEFAULT 0,
    [cvalue] money NULL DEFAULT 0,
    [depreciation] decimal(18,2) NULL DEFAULT 0,
    [dp] decimal(18,2) NULL DEFAULT 0,
    [icode] int NULL DEFAULT 0,
    [pdate] varchar(100) NULL DEFAULT '',
    [pvalue] money NULL DEFAULT 0,
    [status] varchar(100) NULL DEFAULT '',
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE ffmaster (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE finyear (
    [blockdate] datetime NULL,
    [company] int NULL DEFAULT 0,
    [date] varchar(100) NULL DEFAULT '',
    [description] varchar(500) NULL DEFAULT '',
    [fy] int NULL DEFAULT 0,
    [glac] varchar(100) NULL DEFAULT '',
    [linkid] int NULL DEFAULT 0
)
GO

CREATE TABLE gcompany (
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [city] varchar(100) NULL DEFAULT '',
    [commeligibility] decimal(18,2) NULL DEFAULT 0,
    [commglactno] int NULL DEFAULT 0,
    [commgstratetable] money NULL DEFAULT 0,
    [commratetable] money NULL DEFAULT 0,
    [commtcsratetable] money NULL DEFAULT 0,
    [commtdsratetable] money NULL DEFAULT 0,
    [comno] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [contact] varchar(100) NULL DEFAULT '',
    [email] varchar(500) NULL DEFAULT '',
    [fax] varchar(100) NULL DEFAULT '',
    [fooddiscount] money NULL DEFAULT 0,
    [gateway] decimal(18,2) NULL DEFAULT 0,
    [gstin] varchar(100) NULL DEFAULT '',
    [lttype] int NULL DEFAULT 0,
    [mktmgr] decimal(18,2) NULL DEFAULT 0,
    [name] varchar(500) NULL DEFAULT '',
    [onlineallowed] decimal(18,2) NULL DEFAULT 0,
    [phone] varchar(100) NULL DEFAULT '',
    [pin] varchar(100) NULL DEFAULT '',
    [profile] varchar(max) NULL DEFAULT '',
    [pw] varchar(100) NULL DEFAULT '',
    [renttype] money NULL DEFAULT 0,
    [renttype1] money NULL DEFAULT 0,
    [rrrrcommeligibility] varchar(100) NULL DEFAULT '',
    [state] varchar(100) NULL DEFAULT '',
    [stopservice] decimal(18,2) NULL DEFAULT 0
)
GO

CREATE TABLE gcompanyfooddiscount (
    [ci_date] datetime NULL,
    [code] int NULL DEFAULT 0,
    [comno] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [fooddiscount] money NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0
)
GO

CREATE TABLE gcomset (
    [comno] varchar(100) NULL DEFAULT '',
    [discount] money NULL DEFAULT 0,
    [fptype] int NULL DEFAULT 0,
    [lttype] int NULL DEFAULT 0,
    [rent1] money NULL DEFAULT 0,
    [rent2] money NULL DEFAULT 0,
    [renttype] money NULL DEFAULT 0,
    [renttype1] money NULL DEFAULT 0,
    [roomwing] varchar(100) NULL DEFAULT '',
    [sc] money NULL DEFAULT 0,
    [wingno] int NULL DEFAULT 0
)
GO

CREATE TABLE gfoodplan (
    [description] varchar(500) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [plantype] int NULL DEFAULT 0,
    [rent1] money NULL DEFAULT 0,
    [rent2] money NULL DEFAULT 0
)
GO

CREATE TABLE gimages (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [company] int NULL DEFAULT 0,
    [eno] int NULL DEFAULT 0,
    [rno] varchar(20) NULL DEFAULT '',
    [split] int NULL DEFAULT 0,
    [picdata] image NULL
)
GO

CREATE TABLE glflag (
    [code] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [group] int NULL DEFAULT 0,
    [acttype] varchar(10) NULL DEFAULT ''
)
GO

CREATE TABLE glgroup (
    [code] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE glprimld (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [actnum] int NULL DEFAULT 0,
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [advance] money NULL DEFAULT 0,
    [al] varchar(100) NULL DEFAULT '',
    [allowcredit] money NULL DEFAULT 0,
    [amount] money NULL DEFAULT 0,
    [asset] varchar(100) NULL DEFAULT '',
    [balance] money NULL DEFAULT 0,
    [cgp_actno] int NULL DEFAULT 0,
    [cgp_desc] varchar(100) NULL DEFAULT '',
    [city] varchar(100) NULL DEFAULT '',
    [code] int NULL DEFAULT 0,
    [commeligibility] decimal(18,2) NULL DEFAULT 0,
    [commglactno] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [credit1] money NULL DEFAULT 0,
    [credit10] money NULL DEFAULT 0,
    [credit11] money NULL DEFAULT 0,
    [credit12] money NULL DEFAULT 0,
    [credit2] money NULL DEFAULT 0,
    [credit3] money NULL DEFAULT 0,
    [credit4] money NULL DEFAULT 0,
    [credit5] money NULL DEFAULT 0,
    [credit6] money NULL DEFAULT 0,
    [credit7] money NULL DEFAULT 0,
    [credit8] money NULL DEFAULT 0,
    [credit9] money NULL DEFAULT 0,
    [dc_actnum] decimal(18,2) NULL DEFAULT 0,
    [debit1] money NULL DEFAULT 0,
    [debit10] money NULL DEFAULT 0,
    [debit11] money NULL DEFAULT 0,
    [debit12] money NULL DEFAULT 0,
    [debit2] money NULL DEFAULT 0,
    [debit3] money NULL DEFAULT 0,
    [debit4] money NULL DEFAULT 0,
    [debit5] money NULL DEFAULT 0,
    [debit6] money NULL DEFAULT 0,
    [debit7] money NULL DEFAULT 0,
    [debit8] money NULL DEFAULT 0,
    [debit9] money NULL DEFAULT 0,
    [deletable] varchar(100) NULL DEFAULT '',
    [details] varchar(500) NULL DEFAULT '',
    [email] varchar(500) NULL DEFAULT '',
    [flag] int NULL DEFAULT 0,
    [fy] int NULL DEFAULT 0,
    [gl_actnum] decimal(18,2) NULL DEFAULT 0,
    [glac] decimal(18,2) NULL DEFAULT 0,
    [grp] int NULL DEFAULT 0,
    [gstin] varchar(100) NULL DEFAULT '',
    [hno_htlbook] decimal(18,2) NULL DEFAULT 0,
    [hno_mybook] decimal(18,2) NULL DEFAULT 0,
    [ltxndt] datetime NULL,
    [mop] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [nextyearac] varchar(100) NULL DEFAULT '',
    [nextyearfy] varchar(100) NULL DEFAULT '',
    [onac] varchar(100) NULL DEFAULT '',
    [opgbal] money NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [permit] varchar(100) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT '',
    [selfdeal] decimal(18,2) NULL DEFAULT 0,
    [st_actnum] decimal(18,2) NULL DEFAULT 0,
    [status] varchar(100) NULL DEFAULT '',
    [sttableno] int NULL DEFAULT 0,
    [subgrp] int NULL DEFAULT 0,
    [tdno] int NULL DEFAULT 0,
    [txnglno] varchar(100) NULL DEFAULT '',
    [txnno] int NULL DEFAULT 0,
    [pan] varchar(20) NULL DEFAULT ''
)
GO

CREATE TABLE glsubgrp (
    [code] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE gm_master (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [gno] int NULL DEFAULT 0
)
GO

CREATE TABLE grent (
    [co_date] datetime NULL,
    [discount] money NULL DEFAULT 0,
    [female] int NULL DEFAULT 0,
    [gno] int NULL DEFAULT 0,
    [male] int NULL DEFAULT 0,
    [nettrent] money NULL DEFAULT 0,
    [rent] money NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [ci_date] datetime NULL
)
GO

CREATE TABLE groupconnection (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [company] int NULL DEFAULT 0,
    [glactno] varchar(100) NULL DEFAULT '',
    [groupdatabasename] varchar(500) NULL DEFAULT '',
    [grouppassword] varchar(100) NULL DEFAULT '',
    [groupservername] varchar(500) NULL DEFAULT '',
    [groupusername] varchar(500) NULL DEFAULT '',
    [hno] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE grouplinker (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [company] int NULL DEFAULT 0,
    [glactno] int NULL DEFAULT 0,
    [hno] int NULL DEFAULT 0,
    [linkid] int NULL DEFAULT 0
)
GO

CREATE TABLE gstactnum (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [actnum] int NULL DEFAULT 0,
    [cgp_actno] int NULL DEFAULT 0,
    [cgp_desc] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE guest (
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [address] varchar(500) NULL DEFAULT '',
    [autobill] varchar(1) NULL DEFAULT '',
    [bno] int NULL DEFAULT 0,
    [brno] int NULL DEFAULT 0,
    [carno] varchar(100) NULL DEFAULT '',
    [channel] int NULL DEFAULT 0,
    [channelamt] money NULL DEFAULT 0,
    [channelexbed] decimal(18,2) NULL DEFAULT 0,
    [child] int NULL DEFAULT 0,
    [ci_date] datetime NULL,
    [city] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [co_date] datetime NULL,
    [company] int NULL DEFAULT 0,
    [crname] varchar(500) NULL DEFAULT '',
    [datename] datetime NULL,
    [discount] money NULL DEFAULT 0,
    [email] varchar(500) NULL DEFAULT '',
    [eno] int NULL DEFAULT 0,
    [expecteddep] datetime NULL,
    [extrabed] decimal(18,2) NULL DEFAULT 0,
    [extrabedcharges] money NULL DEFAULT 0,
    [fax] varchar(100) NULL DEFAULT '',
    [female] int NULL DEFAULT 0,
    [food] varchar(100) NULL DEFAULT '',
    [foodplan] decimal(18,2) NULL DEFAULT 0,
    [gno] int NULL DEFAULT 0,
    [grpcounter] decimal(18,2) NULL DEFAULT 0,
    [grpname] varchar(500) NULL DEFAULT '',
    [gstin] varchar(100) NULL DEFAULT '',
    [gstinsplit] varchar(100) NULL DEFAULT '',
    [guestname] varchar(500) NULL DEFAULT '',
    [guests] varchar(100) NULL DEFAULT '',
    [idno] varchar(100) NULL DEFAULT '',
    [idtype] varchar(100) NULL DEFAULT '',
    [ischannel] int NULL DEFAULT 0,
    [lrate] money NULL DEFAULT 0,
    [lt] varchar(100) NULL DEFAULT '',
    [ltamt] money NULL DEFAULT 0,
    [ltontariff] varchar(100) NULL DEFAULT '',
    [lttype] int NULL DEFAULT 0,
    [male] int NULL DEFAULT 0,
    [mktmgr] decimal(18,2) NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [nationality] varchar(100) NULL DEFAULT '',
    [nettrent] money NULL DEFAULT 0,
    [nettrentexcludingst] money NULL DEFAULT 0,
    [opentoall] varchar(100) NULL DEFAULT '',
    [otacommctrlno] int NULL DEFAULT 0,
    [phone] varchar(100) NULL DEFAULT '',
    [pin] varchar(100) NULL DEFAULT '',
    [pmode] int NULL DEFAULT 0,
    [qcheck] varchar(100) NULL DEFAULT '',
    [qname] varchar(100) NULL DEFAULT '',
    [rent] money NULL DEFAULT 0,
    [renttype1] money NULL DEFAULT 0,
    [reserve_adv] money NULL DEFAULT 0,
    [reserve_adv_cno] money NULL DEFAULT 0,
    [reserve_ref] int NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [sc] money NULL DEFAULT 0,
    [smssent] varchar(100) NULL DEFAULT '',
    [split] varchar(100) NULL DEFAULT '',
    [staahid] int NULL DEFAULT 0,
    [state] varchar(100) NULL DEFAULT '',
    [status] varchar(100) NULL DEFAULT '',
    [stopextra] int NULL DEFAULT 0,
    [stopservice] decimal(18,2) NULL DEFAULT 0,
    [txncat] varchar(100) NULL DEFAULT '',
    [userchkin] varchar(100) NULL DEFAULT '',
    [userchkout] varchar(100) NULL DEFAULT '',
    [voucherno] int NULL DEFAULT 0,
    [whatsapp] varchar(100) NULL DEFAULT '',
    [ci_time] varchar(20) NULL DEFAULT '',
    [grno] int NULL DEFAULT 0,
    [co_time] varchar(20) NULL DEFAULT '',
    [smstime] datetime NULL,
    [finalamt] money NULL DEFAULT 0,
    [slave] varchar(100) NULL DEFAULT '',
    [master] varchar(100) NULL DEFAULT '',
    [fp_details] varchar(500) NULL DEFAULT '',
    [omale] varchar(100) NULL DEFAULT '',
    [arrivedfrom] varchar(100) NULL DEFAULT '',
    [destination] varchar(100) NULL DEFAULT '',
    [autoamt] money NULL DEFAULT 0,
    [autoitem] varchar(100) NULL DEFAULT '',
    [autoqty] varchar(100) NULL DEFAULT '',
    [cistatus] int NULL DEFAULT 0,
    [wustatus] int NULL DEFAULT 0,
    [wutimeset] varchar(100) NULL DEFAULT '',
    [tnxemailsent] varchar(100) NULL DEFAULT '',
    [emailtime] varchar(100) NULL DEFAULT '',
    [cardsissued] varchar(100) NULL DEFAULT '',
    [foodcoupon] varchar(100) NULL DEFAULT '',
    [gi] varchar(100) NULL DEFAULT '',
    [allinclusive] varchar(100) NULL DEFAULT '',
    [st] money NULL DEFAULT 0,
    [noshow] varchar(100) NULL DEFAULT '',
    [channelexbedok] varchar(100) NULL DEFAULT '',
    [dobm] datetime NULL,
    [dobd] datetime NULL,
    [domm] varchar(100) NULL DEFAULT '',
    [domd] varchar(100) NULL DEFAULT '',
    [dobsmssent] datetime NULL,
    [domsmssent] varchar(100) NULL DEFAULT '',
    [dobemailsent] datetime NULL,
    [domemailsent] varchar(100) NULL DEFAULT '',
    [inetsmssent] varchar(1) NULL DEFAULT '',
    [inetemailsent] varchar(1) NULL DEFAULT '',
    [porting] varchar(100) NULL DEFAULT '',
    [repup] varchar(100) NULL DEFAULT '',
    [fpname] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE guest2 (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [addltext] varchar(500) NULL DEFAULT '',
    [address] varchar(500) NULL DEFAULT '',
    [advance] money NULL DEFAULT 0,
    [billdate] datetime NULL,
    [billno] varchar(100) NULL DEFAULT '',
    [child] int NULL DEFAULT 0,
    [cid] varchar(100) NULL DEFAULT '',
    [city] varchar(100) NULL DEFAULT '',
    [clientco] varchar(100) NULL DEFAULT '',
    [cod] varchar(100) NULL DEFAULT '',
    [eno] varchar(100) NULL DEFAULT '',
    [female] int NULL DEFAULT 0,
    [fpname] varchar(100) NULL DEFAULT '',
    [gstin] varchar(100) NULL DEFAULT '',
    [header1] varchar(100) NULL DEFAULT '',
    [header10] varchar(100) NULL DEFAULT '',
    [header2] varchar(100) NULL DEFAULT '',
    [header3] varchar(100) NULL DEFAULT '',
    [header4] varchar(100) NULL DEFAULT '',
    [header5] varchar(100) NULL DEFAULT '',
    [header6] varchar(100) NULL DEFAULT '',
    [header7] varchar(100) NULL DEFAULT '',
    [header8] varchar(100) NULL DEFAULT '',
    [header9] varchar(100) NULL DEFAULT '',
    [male] int NULL DEFAULT 0,
    [mop] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [rno] varchar(100) NULL DEFAULT '',
    [spldiscount] money NULL DEFAULT 0
)
GO

CREATE TABLE guest_memo (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ctrlno_ref] varchar(100) NULL DEFAULT '',
    [details] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE guestad (
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [address] varchar(500) NULL DEFAULT '',
    [carno] int NULL DEFAULT 0,
    [city] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [dobd] datetime NULL,
    [dobm] datetime NULL,
    [domd] varchar(100) NULL DEFAULT '',
    [domm] varchar(100) NULL DEFAULT '',
    [email] varchar(100) NULL DEFAULT '',
    [fax] varchar(100) NULL DEFAULT '',
    [gstin] varchar(50) NULL DEFAULT '',
    [idno] varchar(100) NULL DEFAULT '',
    [idtype] varchar(100) NULL DEFAULT '',
    [likes] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT '',
    [pin] varchar(20) NULL DEFAULT '',
    [plantype] int NULL DEFAULT 0,
    [state] varchar(100) NULL DEFAULT '',
    [tkttaxrate] varchar(100) NULL DEFAULT '',
    [lastvisit] datetime NULL,
    [rent] money NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [sc] money NULL DEFAULT 0
)
GO

CREATE TABLE guestcard (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [details] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE guestset (
    [cno] varchar(100) NULL DEFAULT '',
    [discount] money NULL DEFAULT 0,
    [fptype] int NULL DEFAULT 0,
    [lttype] int NULL DEFAULT 0,
    [rent1] money NULL DEFAULT 0,
    [rent2] money NULL DEFAULT 0,
    [renttype] money NULL DEFAULT 0,
    [renttype1] money NULL DEFAULT 0,
    [roomtype] varchar(100) NULL DEFAULT '',
    [roomwing] varchar(100) NULL DEFAULT '',
    [sc] money NULL DEFAULT 0
)
GO

CREATE TABLE happyhours (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [code] varchar(100) NULL DEFAULT '',
    [drate] money NULL DEFAULT 0,
    [edt] varchar(100) NULL DEFAULT '',
    [etime] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [scset] decimal(18,2) NULL DEFAULT 0,
    [sdt] varchar(100) NULL DEFAULT '',
    [stime] varchar(100) NULL DEFAULT '',
    [stset] decimal(18,2) NULL DEFAULT 0,
    [vatonst] money NULL DEFAULT 0
)
GO

CREATE TABLE hkoutlet (
    [huname] varchar(100) NULL DEFAULT '',
    [iname] varchar(500) NULL DEFAULT '',
    [luperhu] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [price] money NULL DEFAULT 0,
    [qty] int NULL DEFAULT 0,
    [saletax] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE hmsfolder (
    [version_no] varchar(50) NULL DEFAULT '',
    [folder] varchar(200) NULL DEFAULT ''
)
GO

CREATE TABLE infosent (
    [amt] money NULL DEFAULT 0,
    [city] varchar(100) NULL DEFAULT '',
    [message] varchar(500) NULL DEFAULT '',
    [monthly] decimal(18,2) NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [smssent] varchar(100) NULL DEFAULT '',
    [smstime] datetime NULL,
    [txndt] datetime NULL
)
GO

CREATE TABLE invoice (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [amount] money NULL DEFAULT 0,
    [custid] int NULL DEFAULT 0,
    [ino] int NULL DEFAULT 0,
    [txndt] datetime NULL,
    [btype] int NULL DEFAULT 0,
    [samt] money NULL DEFAULT 0,
    [st] money NULL DEFAULT 0,
    [cess] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0
)
GO

CREATE TABLE jallelin (
    [icheck] varchar(100) NULL DEFAULT '',
    [ichecktxndt] datetime NULL,
    [images] varchar(100) NULL DEFAULT '',
    [imagestxndt] datetime NULL,
    [status] varchar(100) NULL DEFAULT '',
    [storeimages] varchar(100) NULL DEFAULT '',
    [storeimagestxndt] datetime NULL,
    [txndt] datetime NULL
)
GO

CREATE TABLE jsontopost (
    [jsontext] varchar(max) NULL DEFAULT '',
    [gcno] int NULL DEFAULT 0
)
GO

CREATE TABLE keycardmodel (
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE kitclass (
    [code] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE kitclass_2 (
    [code] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE kitgroup (
    [code] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [prnname] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE kitgrpsno (
    [grp] int NULL DEFAULT 0,
    [sno] int NULL DEFAULT 0,
    [txndt] datetime NULL
)
GO

CREATE TABLE kithist (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [bno] int NULL DEFAULT 0,
    [cess] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0,
    [code] int NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [kot] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [preference] varchar(100) NULL DEFAULT '',
    [qty] int NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0,
    [sc] money NULL DEFAULT 0,
    [st] money NULL DEFAULT 0,
    [strate] money NULL DEFAULT 0,
    [tax] money NULL DEFAULT 0
)
GO

CREATE TABLE kithist1 (
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [bno] int NULL DEFAULT 0,
    [cc] varchar(100) NULL DEFAULT '',
    [cess] money NULL DEFAULT 0,
    [city] varchar(100) NULL DEFAULT '',
    [crname] varchar(100) NULL DEFAULT '',
    [duplicate] decimal(18,2) NULL DEFAULT 0,
    [einvoice] varchar(100) NULL DEFAULT '',
    [email] varchar(100) NULL DEFAULT '',
    [finalamt] money NULL DEFAULT 0,
    [gl] varchar(100) NULL DEFAULT '',
    [gno] int NULL DEFAULT 0,
    [grp] int NULL DEFAULT 0,
    [grpname] varchar(500) NULL DEFAULT '',
    [gstin] varchar(50) NULL DEFAULT '',
    [guestname] varchar(500) NULL DEFAULT '',
    [kithist] money NULL DEFAULT 0,
    [kithist1] money NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [ndiscgst] money NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [packingchgs] money NULL DEFAULT 0,
    [partpayment] money NULL DEFAULT 0,
    [phone] varchar(50) NULL DEFAULT '',
    [pin] varchar(20) NULL DEFAULT '',
    [pmode] int NULL DEFAULT 0,
    [ppcouponamr] varchar(100) NULL DEFAULT '',
    [ppcouponamt] money NULL DEFAULT 0,
    [preference] varchar(100) NULL DEFAULT '',
    [ptype] int NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [roamt] money NULL DEFAULT 0,
    [scamt] money NULL DEFAULT 0,
    [scrate] money NULL DEFAULT 0,
    [servicetax] money NULL DEFAULT 0,
    [sno] int NULL DEFAULT 0,
    [split] varchar(100) NULL DEFAULT '',
    [strbno] varchar(100) NULL DEFAULT '',
    [tno] int NULL DEFAULT 0,
    [txncat] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL,
    [txntime] varchar(100) NULL DEFAULT '',
    [usernm] varchar(100) NULL DEFAULT '',
    [wno] int NULL DEFAULT 0,
    [ndiscount] money NULL DEFAULT 0,
    [pmode1] int NULL DEFAULT 0,
    [drate] decimal(18,2) NULL DEFAULT 0,
    [pax] int NULL DEFAULT 0,
    [ratetype] int NULL DEFAULT 0,
    [gno1] int NULL DEFAULT 0,
    [crname1] varchar(100) NULL DEFAULT '',
    [crnum1] varchar(100) NULL DEFAULT '',
    [crbank1] varchar(100) NULL DEFAULT '',
    [stset] decimal(18,2) NULL DEFAULT 0,
    [vatonst] money NULL DEFAULT 0,
    [vatonsc] int NULL DEFAULT 0
)
GO

CREATE TABLE kithistirn (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ackdt] varchar(100) NULL DEFAULT '',
    [ackno] varchar(100) NULL DEFAULT '',
    [bno] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [cocode] varchar(100) NULL DEFAULT '',
    [coname] decimal(18,2) NULL DEFAULT 0,
    [invoice] varchar(100) NULL DEFAULT '',
    [irn] varchar(100) NULL DEFAULT '',
    [qrcode] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE kitmast (
    [class] varchar(100) NULL DEFAULT '',
    [code] int NULL DEFAULT 0,
    [grp] int NULL DEFAULT 0,
    [icode] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [notaxcategory] int NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0,
    [rate1] money NULL DEFAULT 0,
    [rate2] money NULL DEFAULT 0,
    [status] varchar(10) NULL DEFAULT '',
    [subclass] varchar(100) NULL DEFAULT '',
    [tax] money NULL DEFAULT 0,
    [norate] varchar(1) NULL DEFAULT ''
)
GO

CREATE TABLE kitmis (
    [amount] varchar(100) NULL DEFAULT '',
    [complementary] decimal(18,2) NULL DEFAULT 0,
    [olname] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE kitprime (
    [class] varchar(100) NULL DEFAULT '',
    [grp] int NULL DEFAULT 0,
    [hsn] varchar(100) NULL DEFAULT '',
    [icode] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [norate] varchar(100) NULL DEFAULT '',
    [preference] varchar(100) NULL DEFAULT '',
    [rcode] int NULL DEFAULT 0,
    [shcode] int NULL DEFAULT 0,
    [shcodeud] varchar(100) NULL DEFAULT '',
    [subclass] varchar(100) NULL DEFAULT '',
    [taxorgst] money NULL DEFAULT 0
)
GO

CREATE TABLE kitviewf12total (
    [billrec] decimal(18,2) NULL DEFAULT 0,
    [cashsales] money NULL DEFAULT 0,
    [complementary] decimal(18,2) NULL DEFAULT 0,
    [creditcard] money NULL DEFAULT 0,
    [glaccount] int NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [split] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL
)
GO

CREATE TABLE kotcatelog (
    [cform] varchar(100) NULL DEFAULT '',
    [code] int NULL DEFAULT 0,
    [codecontrol] decimal(18,2) NULL DEFAULT 0,
    [computer] varchar(100) NULL DEFAULT '',
    [dcontrol] decimal(18,2) NULL DEFAULT 0,
    [mop] int NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0,
    [str1] decimal(18,2) NULL DEFAULT 0,
    [str2] decimal(18,2) NULL DEFAULT 0,
    [tax] money NULL DEFAULT 0,
    [taxorgst] money NULL DEFAULT 0,
    [value] money NULL DEFAULT 0,
    [wcontrol] decimal(18,2) NULL DEFAULT 0
)
GO

CREATE TABLE kottable (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [tno] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE linker (
    [actnum] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [fy] int NULL DEFAULT 0,
    [linkid] int NULL DEFAULT 0,
    [balance] money NULL DEFAULT 0
)
GO

CREATE TABLE ltmaster (
    [edt] datetime NULL,
    [glactno] varchar(100) NULL DEFAULT '',
    [ltname] varchar(500) NULL DEFAULT '',
    [ltshname] varchar(100) NULL DEFAULT '',
    [sdt] datetime NULL,
    [tno] int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE ltontariff (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [edt] datetime NULL,
    [ltontariff] varchar(100) NULL DEFAULT '',
    [ltrateontariff] varchar(100) NULL DEFAULT '',
    [sdt] datetime NULL,
    [starting] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE lttable (
    [eamt] money NULL DEFAULT 0,
    [famt] money NULL DEFAULT 0,
    [lrate] money NULL DEFAULT 0,
    [samt] money NULL DEFAULT 0,
    [tno] int NULL DEFAULT 0
)
GO

CREATE TABLE massdel (
    [amt] money NULL DEFAULT 0,
    [newamt] money NULL DEFAULT 0,
    [rent] money NULL DEFAULT 0,
    [txndt] datetime NULL
)
GO

CREATE TABLE mktmgr (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [doj] datetime NULL,
    [mktmgr] decimal(18,2) NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [status] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE nationality (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE occupancy (
    [c1] varchar(100) NULL DEFAULT '',
    [c10] varchar(100) NULL DEFAULT '',
    [c11] varchar(100) NULL DEFAULT '',
    [c12] varchar(100) NULL DEFAULT '',
    [c13] varchar(100) NULL DEFAULT '',
    [c14] varchar(100) NULL DEFAULT '',
    [c15] varchar(100) NULL DEFAULT '',
    [c16] varchar(100) NULL DEFAULT '',
    [c17] varchar(100) NULL DEFAULT '',
    [c18] varchar(100) NULL DEFAULT '',
    [c19] varchar(100) NULL DEFAULT '',
    [c2] varchar(100) NULL DEFAULT '',
    [c20] varchar(100) NULL DEFAULT '',
    [c3] varchar(100) NULL DEFAULT '',
    [c4] varchar(100) NULL DEFAULT '',
    [c5] varchar(100) NULL DEFAULT '',
    [c6] varchar(100) NULL DEFAULT '',
    [c7] varchar(100) NULL DEFAULT '',
    [c8] varchar(100) NULL DEFAULT '',
    [c9] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE onlineresponse (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [status] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE otaaccounts (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [glactno] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE otacommission (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [txndt] datetime NULL,
    [commrate] money NULL DEFAULT 0,
    [gstrate] money NULL DEFAULT 0,
    [tcsrate] money NULL DEFAULT 0,
    [commtdsrate] money NULL DEFAULT 0,
    [commission] money NULL DEFAULT 0,
    [gst] money NULL DEFAULT 0,
    [tcs] money NULL DEFAULT 0,
    [commtds] money NULL DEFAULT 0,
    [voucherno] varchar(100) NULL DEFAULT '',
    [usernm] varchar(100) NULL DEFAULT '',
    [status] varchar(1) NULL DEFAULT '',
    [grno] int NULL DEFAULT 0,
    [cno] int NULL DEFAULT 0,
    [entrydate] datetime NULL
)
GO

CREATE TABLE outlet (
    [autokot] varchar(100) NULL DEFAULT '',
    [billprefix] varchar(100) NULL DEFAULT '',
    [channel] int NULL DEFAULT 0,
    [cocode] int NULL DEFAULT 0,
    [code] int NULL DEFAULT 0,
    [comno] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [directtokitchen] decimal(18,2) NULL DEFAULT 0,
    [duplicate] decimal(18,2) NULL DEFAULT 0,
    [g_autobilloutlet] int NULL DEFAULT 0,
    [g_cutter] decimal(18,2) NULL DEFAULT 0,
    [g_staxincl] varchar(100) NULL DEFAULT '',
    [kotdate] datetime NULL,
    [name] varchar(100) NULL DEFAULT '',
    [norate] varchar(100) NULL DEFAULT '',
    [onepercent] money NULL DEFAULT 0,
    [roundoff] varchar(100) NULL DEFAULT '',
    [saletaxno] varchar(100) NULL DEFAULT '',
    [sc_door] decimal(18,2) NULL DEFAULT 0,
    [sc_room] decimal(18,2) NULL DEFAULT 0,
    [sc_table] decimal(18,2) NULL DEFAULT 0,
    [scrate] money NULL DEFAULT 0,
    [scset] decimal(18,2) NULL DEFAULT 0,
    [servicetax] varchar(1) NULL DEFAULT 'N',
    [showsc] money NULL DEFAULT 0,
    [stset] decimal(18,2) NULL DEFAULT 0,
    [sttableno] int NULL DEFAULT 0,
    [vatname] varchar(100) NULL DEFAULT '',
    [vatonst] money NULL DEFAULT 0,
    [sac] varchar(50) NULL DEFAULT '',
    [lux] varchar(1) NULL DEFAULT 'N',
    [throco1] varchar(1) NULL DEFAULT 'N',
    [scwithhotelbill] varchar(1) NULL DEFAULT 'N',
    [freefoodvouching] varchar(1) NULL DEFAULT 'Y',
    [guestdetails] int NULL DEFAULT 0,
    [coname] int NULL DEFAULT 0,
    [chname] int NULL DEFAULT 0,
    [olname] int NULL DEFAULT 0,
    [infoline] int NULL DEFAULT 0,
    [infolinedetail] varchar(100) NULL DEFAULT '',
    [greetingline] varchar(100) NULL DEFAULT '',
    [forstamp] int NULL DEFAULT 0,
    [nokotaddress] int NULL DEFAULT 0,
    [fssai] varchar(50) NULL DEFAULT '',
    [qtyfraction] int NULL DEFAULT 0,
    [rnoa] varchar(100) NULL DEFAULT '',
    [line1] varchar(100) NULL DEFAULT '',
    [line2] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE outletcomputersetting (
    [bno] varchar(100) NULL DEFAULT '',
    [code] int NULL DEFAULT 0,
    [computer] varchar(100) NULL DEFAULT '',
    [directtokitchen] decimal(18,2) NULL DEFAULT 0,
    [duplicate] decimal(18,2) NULL DEFAULT 0,
    [g_cutter] decimal(18,2) NULL DEFAULT 0,
    [grp] int NULL DEFAULT 0,
    [grpname] varchar(500) NULL DEFAULT '',
    [guestdetails] decimal(18,2) NULL DEFAULT 0,
    [iname] varchar(500) NULL DEFAULT '',
    [kottimes] decimal(18,2) NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [pend_code] varchar(100) NULL DEFAULT '',
    [pend_type] int NULL DEFAULT 0,
    [pmode] int NULL DEFAULT 0,
    [preference] varchar(100) NULL DEFAULT '',
    [qty] int NULL DEFAULT 0,
    [qtyfraction] int NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [sno] int NULL DEFAULT 0,
    [txndt] datetime NULL
)
GO

CREATE TABLE outletlogo (
    [bno] int NULL DEFAULT 0,
    [einvoice] varchar(100) NULL DEFAULT '',
    [logo] image NULL,
    [outlet] int NULL DEFAULT 0
)
GO

CREATE TABLE period (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [description] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE phhist (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [amount] money NULL DEFAULT 0,
    [cno] int NULL DEFAULT 0,
    [partic] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE phone (
    [cno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [damt] money NULL DEFAULT 0,
    [einvoice] varchar(100) NULL DEFAULT '',
    [finalamt] money NULL DEFAULT 0,
    [gno] int NULL DEFAULT 0,
    [gstin] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [pmode] int NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [scamt] money NULL DEFAULT 0,
    [scrate] money NULL DEFAULT 0,
    [sno] int NULL DEFAULT 0,
    [split] varchar(100) NULL DEFAULT '',
    [stamt] money NULL DEFAULT 0,
    [strate] money NULL DEFAULT 0,
    [txndt] datetime NULL,
    [txntime] varchar(100) NULL DEFAULT '',
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE phoneirn (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ackdt] varchar(100) NULL DEFAULT '',
    [ackno] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [coadd1] varchar(500) NULL DEFAULT '',
    [coname] varchar(500) NULL DEFAULT '',
    [invoice] varchar(100) NULL DEFAULT '',
    [irn] varchar(100) NULL DEFAULT '',
    [qrcode] varchar(100) NULL DEFAULT '',
    [stname] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE phoutlet (
    [billposition1] varchar(100) NULL DEFAULT '',
    [billprefix] varchar(100) NULL DEFAULT '',
    [bno] varchar(100) NULL DEFAULT '',
    [cardchargeoutlet] money NULL DEFAULT 0,
    [cgp_actno] int NULL DEFAULT 0,
    [cno] int NULL DEFAULT 0,
    [co1grno] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [dc_actnum] int NULL DEFAULT 0,
    [freefoodvouching] varchar(100) NULL DEFAULT '',
    [gl_actnum] int NULL DEFAULT 0,
    [glac] varchar(100) NULL DEFAULT '',
    [grno] int NULL DEFAULT 0,
    [grno_trf] decimal(18,2) NULL DEFAULT 0,
    [hno_htlbook] int NULL DEFAULT 0,
    [hno_mybook] int NULL DEFAULT 0,
    [lux] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [ocode] varchar(100) NULL DEFAULT '',
    [outlet] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [running] decimal(18,2) NULL DEFAULT 0,
    [sac] varchar(50) NULL DEFAULT '',
    [scrate] money NULL DEFAULT 0,
    [selfdeal] varchar(100) NULL DEFAULT '',
    [shname] varchar(500) NULL DEFAULT '',
    [st_actnum] int NULL DEFAULT 0,
    [stname] varchar(500) NULL DEFAULT '',
    [strate] money NULL DEFAULT 0,
    [sttableno] int NULL DEFAULT 0
)
GO

CREATE TABLE prepaidcouponmaster (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [city] varchar(100) NULL DEFAULT '',
    [company] int NULL DEFAULT 0,
    [contactperson] varchar(100) NULL DEFAULT '',
    [coupontype] int NULL DEFAULT 0,
    [email] varchar(500) NULL DEFAULT '',
    [glactno] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT '',
    [postpaidmaxlimit] money NULL DEFAULT 0,
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE prepaidcoupons (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [cno] int NULL DEFAULT 0,
    [fromno] int NULL DEFAULT 0,
    [tono] int NULL DEFAULT 0,
    [sdt] datetime NULL,
    [edt] datetime NULL,
    [denomination] varchar(100) NULL DEFAULT '',
    [discount] money NULL DEFAULT 0,
    [finalamount] money NULL DEFAULT 0,
    [usernm] varchar(100) NULL DEFAULT '',
    [mop] int NULL DEFAULT 0
)
GO

CREATE TABLE prepaidhist (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [couponno] varchar(50) NULL DEFAULT '',
    [txndt] datetime NULL,
    [amt] money NULL DEFAULT 0,
    [series] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE qrcode (
    [cno] int NULL DEFAULT 0,
    [data] varchar(100) NULL DEFAULT '',
    [type] int NULL DEFAULT 0
)
GO

CREATE TABLE recipe (
    [icode] int NULL DEFAULT 0,
    [ictrlno] int NULL DEFAULT 0,
    [qty] decimal(14,3) NULL DEFAULT 0
)
GO

CREATE TABLE rentmaster (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [rent1] money NULL DEFAULT 0,
    [rent2] money NULL DEFAULT 0,
    [renti1] money NULL DEFAULT 0,
    [renti2] money NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [rtypectrlno] int NULL DEFAULT 0
)
GO

CREATE TABLE rentperiod (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [edt] datetime NULL,
    [rtype] int NULL DEFAULT 0,
    [sdt] datetime NULL
)
GO

CREATE TABLE renttype (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [lrate] money NULL DEFAULT 0,
    [lt] varchar(100) NULL DEFAULT '',
    [ltamt] money NULL DEFAULT 0,
    [ltontariff] varchar(100) NULL DEFAULT '',
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE resrateidtable (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT '',
    [rentid] money NULL DEFAULT 0,
    [roomtype] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE restco (
    [billposition1] varchar(100) NULL DEFAULT '',
    [bno] int NULL DEFAULT 0,
    [channel] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [selfdeal] varchar(100) NULL DEFAULT '',
    [info] varchar(500) NULL DEFAULT '',
    [shname] varchar(10) NULL DEFAULT ''
)
GO

CREATE TABLE restpmode (
    [name] varchar(100) NULL DEFAULT '',
    [pmode] int NULL DEFAULT 0
)
GO

CREATE TABLE room (
    [address] varchar(500) NULL DEFAULT '',
    [capacity] int NULL DEFAULT 0,
    [checkout] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [cocode] int NULL DEFAULT 0,
    [code] varchar(100) NULL DEFAULT '',
    [crname] varchar(100) NULL DEFAULT '',
    [discount] money NULL DEFAULT 0,
    [drent] money NULL DEFAULT 0,
    [dset] int NULL DEFAULT 0,
    [everyex] varchar(100) NULL DEFAULT '',
    [exbed] decimal(18,2) NULL DEFAULT 0,
    [extn] varchar(100) NULL DEFAULT '',
    [gno] int NULL DEFAULT 0,
    [grp] int NULL DEFAULT 0,
    [grpname] varchar(500) NULL DEFAULT '',
    [guestname] varchar(500) NULL DEFAULT '',
    [hostid] varchar(100) NULL DEFAULT '',
    [kavachadd] decimal(18,2) NULL DEFAULT 0,
    [kot] int NULL DEFAULT 0,
    [lrate] money NULL DEFAULT 0,
    [ltontariff] decimal(18,2) NULL DEFAULT 0,
    [ndiscount] money NULL DEFAULT 0,
    [ol24ci] varchar(100) NULL DEFAULT '',
    [ontariff] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [pax] int NULL DEFAULT 0,
    [pend_code] varchar(100) NULL DEFAULT '',
    [plantype] int NULL DEFAULT 0,
    [pmode] int NULL DEFAULT 0,
    [preference] varchar(100) NULL DEFAULT '',
    [prnname] varchar(500) NULL DEFAULT '',
    [ptype] int NULL DEFAULT 0,
    [qcheck] varchar(100) NULL DEFAULT '',
    [rent1] money NULL DEFAULT 0,
    [rent2] money NULL DEFAULT 0,
    [rentrate21] money NULL DEFAULT 0,
    [rentrate22] money NULL DEFAULT 0,
    [renttype1] money NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [rnoa] varchar(10) NULL DEFAULT '',
    [roomtype] varchar(100) NULL DEFAULT '',
    [roomwing] int NULL DEFAULT 0,
    [saletaxno] money NULL DEFAULT 0,
    [sc] money NULL DEFAULT 0,
    [section] int NULL DEFAULT 0,
    [sl] varchar(100) NULL DEFAULT '',
    [sno] int NULL DEFAULT 0,
    [status] varchar(100) NULL DEFAULT ' ',
    [statusdate] datetime NULL,
    [statusupto] varchar(100) NULL DEFAULT '',
    [sttableno] int NULL DEFAULT 0,
    [tariff] varchar(100) NULL DEFAULT '',
    [time] datetime NULL,
    [tno] varchar(100) NULL DEFAULT '',
    [txntime] varchar(100) NULL DEFAULT '',
    [waiter] varchar(100) NULL DEFAULT '',
    [wname] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE roomdues (
    [amount] money NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [gno] int NULL DEFAULT 0,
    [txndt] datetime NULL
)
GO

CREATE TABLE roomsection (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT '',
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [city] varchar(100) NULL DEFAULT '',
    [pin] varchar(100) NULL DEFAULT '',
    [state] varchar(100) NULL DEFAULT '',
    [country] varchar(100) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT '',
    [email] varchar(500) NULL DEFAULT '',
    [website] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE scanbills (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [bctrlno] int NULL DEFAULT 0,
    [filename] varchar(200) NULL DEFAULT '',
    [picdata] image NULL,
    [txndt] datetime NULL,
    [typeid] int NULL DEFAULT 0
)
GO

CREATE TABLE serviceagrno (
    [grnobr] decimal(18,2) NULL DEFAULT 0,
    [grnocc] decimal(18,2) NULL DEFAULT 0,
    [grnogl] decimal(18,2) NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [usernm] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL
)
GO

CREATE TABLE servicecbill (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [gno] int NULL DEFAULT 0,
    [status] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE servicechist (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [bctrlno] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [qty] int NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0,
    [status] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE servicecitems (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ci_date] datetime NULL,
    [name] varchar(100) NULL DEFAULT '',
    [rate] money NULL DEFAULT 0
)
GO

CREATE TABLE servicenumbers (
    [defaultpermittedto] int NULL DEFAULT 0,
    [outlettype] int NULL DEFAULT 0,
    [servicename] varchar(500) NULL DEFAULT '',
    [serviceno] int NULL DEFAULT 0
)
GO

CREATE TABLE servicepermission (
    [outlet] int NULL DEFAULT 0,
    [outlettype] int NULL DEFAULT 0,
    [permission] varchar(1) NULL DEFAULT '',
    [serviceno] int NULL DEFAULT 0,
    [userno] int NULL DEFAULT 0
)
GO

CREATE TABLE setprinter (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [computername] varchar(100) NULL DEFAULT '',
    [printernumber] int NULL DEFAULT 0,
    [printername] varchar(200) NULL DEFAULT '',
    [printertype] int NULL DEFAULT 0
)
GO

CREATE TABLE setting (
    [advancename] varchar(100) NULL DEFAULT '',
    [allowcredit] int NULL DEFAULT 0,
    [autobundleexbed] int NULL DEFAULT 0,
    [banqdifferent] money NULL DEFAULT 0,
    [bhaorao] int NULL DEFAULT 0,
    [bnoiseno] int NULL DEFAULT 0,
    [checkvalidation] int NULL DEFAULT 0,
    [cloud] int NULL DEFAULT 0,
    [codue] varchar(100) NULL DEFAULT '',
    [currency1] varchar(100) NULL DEFAULT '',
    [currency2] varchar(100) NULL DEFAULT '',
    [d_color] int NULL DEFAULT 0,
    [dmppreprint1space] int NULL DEFAULT 0,
    [dmppreprint2space] int NULL DEFAULT 0,
    [dmppreprint3space] int NULL DEFAULT 0,
    [doubleyear] int NULL DEFAULT 0,
    [duelettertext] varchar(500) NULL DEFAULT '',
    [duplicateprint] int NULL DEFAULT 0,
    [enoisgno] int NULL DEFAULT 0,
    [exbedsplit] int NULL DEFAULT 0,
    [exbedwatcher] varchar(100) NULL DEFAULT '',
    [extrarentgracetime] int NULL DEFAULT 0,
    [fbfbold] int NULL DEFAULT 0,
    [fbfcolor] varchar(100) NULL DEFAULT 'Black',
    [fbfname] varchar(100) NULL DEFAULT 'Arial',
    [fbfsize] int NULL DEFAULT 12,
    [foodbillnarration] varchar(100) NULL DEFAULT '',
    [g_12_24_freeze] int NULL DEFAULT 0,
    [g_12_24_index] int NULL DEFAULT 0,
    [g_12noon] int NULL DEFAULT 0,
    [g_12noonstr] varchar(20) NULL DEFAULT '',
    [g_advance] varchar(100) NULL DEFAULT '',
    [g_advance_with_chkin] int NULL DEFAULT 0,
    [g_advprinter] int NULL DEFAULT 0,
    [g_alphaset] int NULL DEFAULT 0,
    [g_authorityforpurchaseorder] int NULL DEFAULT 0,
    [g_auto24end] int NULL DEFAULT 0,
    [g_auto24hour] int NULL DEFAULT 0,
    [g_auto24start] int NULL DEFAULT 0,
    [g_auto_rent] int NULL DEFAULT 0,
    [g_autobillcode] int NULL DEFAULT 0,
    [g_autobilloutlet] int NULL DEFAULT 0,
    [g_autobillshow] varchar(100) NULL DEFAULT '',
    [g_autologouttime] int NULL DEFAULT 0,
    [g_autospldisc] int NULL DEFAULT 0,
    [g_backupcomputer] varchar(100) NULL DEFAULT '',
    [g_bill_lh] varchar(100) NULL DEFAULT '',
    [g_billa5] int NULL DEFAULT 0,
    [g_billconsolidation] varchar(100) NULL DEFAULT '',
    [g_billconsolidationsplit] varchar(100) NULL DEFAULT '',
    [g_billformat] int NULL DEFAULT 0,
    [g_billformat2] int NULL DEFAULT 0,
    [g_billheaderheight] int NULL DEFAULT 0,
    [g_billprefix] varchar(100) NULL DEFAULT '',
    [g_billprinter] int NULL DEFAULT 0,
    [g_billtime] int NULL DEFAULT 0,
    [g_blockrooms] int NULL DEFAULT 0,
    [g_bno_generation] int NULL DEFAULT 0,
    [g_bnq_printer] int NULL DEFAULT 0,
    [g_callrate] int NULL DEFAULT 0,
    [g_cashbox] int NULL DEFAULT 0,
    [g_cashentries] int NULL DEFAULT 0,
    [g_cashier] varchar(100) NULL DEFAULT '',
    [g_cform_printer] int NULL DEFAULT 0,
    [g_chqprinter] varchar(100) NULL DEFAULT '',
    [g_cit_excuse] int NULL DEFAULT 0,
    [g_closeimmediate] int NULL DEFAULT 0,
    [g_commnprinter] int NULL DEFAULT 0,
    [g_confirmkotprint] int NULL DEFAULT 0,
    [g_conrent] int NULL DEFAULT 0,
    [g_coprinter] int NULL DEFAULT 0,
    [g_cot_excuse] int NULL DEFAULT 0,
    [g_couponprinter] int NULL DEFAULT 0,
    [g_defaultnationality] varchar(100) NULL DEFAULT '',
    [g_deletetemptablescomputer] varchar(100) NULL DEFAULT '',
    [g_disablespldiscount] int NULL DEFAULT 0,
    [g_disc_allow] int NULL DEFAULT 0,
    [g_disc_ltrules] int NULL DEFAULT 0,
    [g_donchangereservationrent] int NULL DEFAULT 0,
    [g_doschqprinter] int NULL DEFAULT 0,
    [g_early] int NULL DEFAULT 0,
    [g_emailoption] int NULL DEFAULT 0,
    [g_emailphone] int NULL DEFAULT 0,
    [g_epbxmenu] int NULL DEFAULT 0,
    [g_epbxwatcher] varchar(100) NULL DEFAULT '',
    [g_ethernetprint] int NULL DEFAULT 0,
    [g_expshow] int NULL DEFAULT 0,
    [g_finaccount] int NULL DEFAULT 0,
    [g_finalbillbackcolor] int NULL DEFAULT 0,
    [g_finalbillul] varchar(100) NULL DEFAULT '',
    [g_finstart] int NULL DEFAULT 0,
    [g_firsthalfcutofftime] int NULL DEFAULT 0,
    [g_foodcoupontype] int NULL DEFAULT 0,
    [g_foodline] varchar(100) NULL DEFAULT '',
    [g_foodplantoprintinbill] int NULL DEFAULT 0,
    [g_footer2] int NULL DEFAULT 0,
    [g_fpcheck] int NULL DEFAULT 0,
    [g_freelimit] int NULL DEFAULT 0,
    [g_fullrent] int NULL DEFAULT 0,
    [g_gpdesignationwise] int NULL DEFAULT 0,
    [g_guest_card] int NULL DEFAULT 0,
    [g_guestdetails] int NULL DEFAULT 0,
    [g_guestsignature] int NULL DEFAULT 0,
    [g_halfdaypermit] int NULL DEFAULT 0,
    [g_headotherchgs] varchar(100) NULL DEFAULT '',
    [g_hotelmaster] int NULL DEFAULT 0,
    [g_hotelphonehandlingchgs] int NULL DEFAULT 0,
    [g_hotelratedisplay] int NULL DEFAULT 0,
    [g_inbuiltsms] int NULL DEFAULT 0,
    [g_indicateserviceno] int NULL DEFAULT 0,
    [g_juri] varchar(100) NULL DEFAULT '',
    [g_kit_end_lines] int NULL DEFAULT 0,
    [g_kitroff] int NULL DEFAULT 0,
    [g_kot_guestsign] int NULL DEFAULT 0,
    [g_kotmerge] int NULL DEFAULT 0,
    [g_logo] int NULL DEFAULT 0,
    [g_ltexemptionvisible] int NULL DEFAULT 0,
    [g_ltinclusive] varchar(100) NULL DEFAULT '',
    [g_ltname] varchar(100) NULL DEFAULT '',
    [g_ltnamesh] varchar(100) NULL DEFAULT '',
    [g_ltonsc] int NULL DEFAULT 0,
    [g_makemyroomcomputer] varchar(100) NULL DEFAULT '',
    [g_miseno] int NULL DEFAULT 0,
    [g_newmodelbill] varchar(100) NULL DEFAULT '',
    [g_occcols] int NULL DEFAULT 0,
    [g_occline] decimal(18,2) NULL DEFAULT 0,
    [g_occnew] int NULL DEFAULT 0,
    [g_occupancy] varchar(100) NULL DEFAULT '',
    [g_occwings] int NULL DEFAULT 0,
    [g_passport_compel] int NULL DEFAULT 0,
    [g_pdawatcher] varchar(100) NULL DEFAULT '',
    [g_pemail] varchar(100) NULL DEFAULT '',
    [g_pemailport] varchar(100) NULL DEFAULT '',
    [g_pemailpw] varchar(100) NULL DEFAULT '',
    [g_pemailsmtp] varchar(100) NULL DEFAULT '',
    [g_phonetax] int NULL DEFAULT 0,
    [g_photoonbill] int NULL DEFAULT 0,
    [g_pickupcomp] varchar(100) NULL DEFAULT '',
    [g_postingdate] int NULL DEFAULT 0,
    [g_preprintedfinal] varchar(100) NULL DEFAULT '',
    [g_proformatitle] int NULL DEFAULT 0,
    [g_pulserate] int NULL DEFAULT 0,
    [g_pwcontrol] int NULL DEFAULT 0,
    [g_pwdays] int NULL DEFAULT 0,
    [g_quick] int NULL DEFAULT 0,
    [g_redalert] int NULL DEFAULT 0,
    [g_sc_afterdisc] int NULL DEFAULT 0,
    [g_sc_default] varchar(100) NULL DEFAULT '',
    [g_sc_ltrules] int NULL DEFAULT 0,
    [g_sc_rate] int NULL DEFAULT 0,
    [g_scenabled] int NULL DEFAULT 0,
    [g_scnettrent] int NULL DEFAULT 0,
    [g_scvat] int NULL DEFAULT 0,
    [g_secondhalfcutofftime] int NULL DEFAULT 0,
    [g_showallac] int NULL DEFAULT 0,
    [g_shrooms] int NULL DEFAULT 0,
    [g_stonsc] int NULL DEFAULT 0,
    [g_storeminus] int NULL DEFAULT 0,
    [g_storeoutlet] int NULL DEFAULT 0,
    [g_supressroomtypesinbills] int NULL DEFAULT 0,
    [g_taxsystem] int NULL DEFAULT 0,
    [g_tentcomputer] varchar(100) NULL DEFAULT '',
    [g_timecontroledqcheck] int NULL DEFAULT 0,
    [g_titleotherchgs] varchar(100) NULL DEFAULT '',
    [g_travelchalansize] decimal(18,2) NULL DEFAULT 0,
    [g_tt_printer] int NULL DEFAULT 0,
    [g_ttmaster] int NULL DEFAULT 0,
    [g_voucher_eject] int NULL DEFAULT 0,
    [g_vouprinter] int NULL DEFAULT 0,
    [g_wakeupcomputer] varchar(100) NULL DEFAULT '',
    [g_x1space] varchar(100) NULL DEFAULT '',
    [gbuzzerip] varchar(100) NULL DEFAULT '',
    [gencrypt] int NULL DEFAULT 0,
    [glchecker] varchar(100) NULL DEFAULT '',
    [gnomanualsetting] int NULL DEFAULT 0,
    [gstcheck] int NULL DEFAULT 0,
    [gstpaidbills] varchar(100) NULL DEFAULT '',
    [gststate] varchar(100) NULL DEFAULT '',
    [keycard] varchar(100) NULL DEFAULT '',
    [kotsettlementbill] int NULL DEFAULT 0,
    [liquor] varchar(100) NULL DEFAULT '',
    [ltsetting] int NULL DEFAULT 0,
    [manualcode] int NULL DEFAULT 0,
    [manualgno] int NULL DEFAULT 0,
    [mbrprinter] varchar(100) NULL DEFAULT '',
    [msme] varchar(100) NULL DEFAULT '',
    [netheight] int NULL DEFAULT 40,
    [netwidth] int NULL DEFAULT 60,
    [newbillformat3] int NULL DEFAULT 0,
    [nohallcharges] money NULL DEFAULT 0,
    [paperheight] varchar(100) NULL DEFAULT '',
    [papertype] int NULL DEFAULT 0,
    [prinolor] int NULL DEFAULT 0,
    [printdeleted] int NULL DEFAULT 0,
    [resadvprinter] int NULL DEFAULT 0,
    [reserveemail] int NULL DEFAULT 0,
    [roomsection] int NULL DEFAULT 0,
    [secretmail] varchar(100) NULL DEFAULT '',
    [servicechgs] varchar(100) NULL DEFAULT '',
    [shiftrent] int NULL DEFAULT 0,
    [shortcurrency] varchar(100) NULL DEFAULT '',
    [smswatcher] varchar(100) NULL DEFAULT '',
    [sslenable] int NULL DEFAULT 0,
    [stop_roundoff_autobilling] money NULL DEFAULT 0,
    [sttableno_noshow] int NULL DEFAULT 0,
    [tcsonexcise] int NULL DEFAULT 0,
    [tcsonvat] int NULL DEFAULT 0,
    [vatonexcise] int NULL DEFAULT 0,
    [vatontcs] int NULL DEFAULT 0,
    [billyear] int NULL DEFAULT 0,
    [cardchargeoutlet] int NULL DEFAULT 0,
    [fbfitalic] int NULL DEFAULT 0,
    [g_autoguestad] int NULL DEFAULT 0,
    [g_autoguestset] int NULL DEFAULT 0,
    [g_exbed] int NULL DEFAULT 0,
    [g_gstbillformat] int NULL DEFAULT 0,
    [g_isdpulse] int NULL DEFAULT 0,
    [g_kotfinaltime] int NULL DEFAULT 0,
    [g_occrh] int NULL DEFAULT 0,
    [g_occrw] int NULL DEFAULT 0,
    [g_stdpulse] int NULL DEFAULT 0,
    [onetimeperiod] int NULL DEFAULT 0,
    [scforall] int NULL DEFAULT 0,
    [showrent] int NULL DEFAULT 0,
    [cardchargeamt] money NULL DEFAULT 0,
    [g_isdrate] money NULL DEFAULT 0,
    [g_stdrate] money NULL DEFAULT 0,
    [g_epbxmodel] varchar(100) NULL DEFAULT '',
    [g_fixstd] varchar(1) NULL DEFAULT 'N',
    [g_numbering] varchar(1) NULL DEFAULT 'N',
    [g_strictlt] varchar(1) NULL DEFAULT 'N'
)
GO

CREATE TABLE settingcatelog (
    [ccontrolvalue] varchar(100) NULL DEFAULT '',
    [computername] varchar(100) NULL DEFAULT '',
    [controlno] int NULL DEFAULT 0,
    [controlvalue] money NULL DEFAULT 0,
    [controlvalue2] money NULL DEFAULT 0,
    [formname] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE smslink (
    [smsflash] varchar(100) NULL DEFAULT '',
    [smsheadernumber] int NULL DEFAULT 0,
    [strvar] varchar(500) NULL DEFAULT '',
    [typename] varchar(50) NULL DEFAULT ''
)
GO

CREATE TABLE smsreminder (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [matter] varchar(100) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT '',
    [status] varchar(100) NULL DEFAULT '',
    [sentdate] datetime NULL,
    [txntype] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE smssername (
    [g_prefix] varchar(100) NULL DEFAULT '',
    [g_result] varchar(100) NULL DEFAULT '',
    [restaurantonly] int NULL DEFAULT 0,
    [smsflash] varchar(100) NULL DEFAULT '',
    [smsheadernumber] varchar(100) NULL DEFAULT '',
    [smsinfophones] varchar(500) NULL DEFAULT '',
    [smspassword] varchar(100) NULL DEFAULT '',
    [smssenderid] int NULL DEFAULT 0,
    [smsusername] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE sptbph (
    [settings2] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE sptbrooms (
    [myctrlno] int NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [status1] varchar(1) NULL DEFAULT ''
)
GO

CREATE TABLE sptbrs (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [add3] varchar(500) NULL DEFAULT '',
    [address] varchar(50) NULL DEFAULT '',
    [advanceadjd] money NULL DEFAULT 0,
    [advancerecd] money NULL DEFAULT 0,
    [arrivaldate] datetime NULL,
    [bookedby] varchar(100) NULL DEFAULT '',
    [bookingdate] datetime NULL,
    [cancelledon] datetime NULL,
    [channel] varchar(100) NULL DEFAULT '',
    [channelamt] money NULL DEFAULT 0,
    [city] varchar(100) NULL DEFAULT '',
    [commgst] money NULL DEFAULT 0,
    [commgstrate] money NULL DEFAULT 0,
    [commission] money NULL DEFAULT 0,
    [commrate] money NULL DEFAULT 0,
    [commtcs] money NULL DEFAULT 0,
    [commtcsrate] money NULL DEFAULT 0,
    [commtds] money NULL DEFAULT 0,
    [commtdsrate] money NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [departuredate] datetime NULL,
    [details] varchar(500) NULL DEFAULT '',
    [email] varchar(100) NULL DEFAULT '',
    [emailsent] varchar(500) NULL DEFAULT '',
    [extrabedalloted] decimal(18,2) NULL DEFAULT 0,
    [extrabedcharges] money NULL DEFAULT 0,
    [extrabeds] int NULL DEFAULT 0,
    [fax] varchar(100) NULL DEFAULT '',
    [gstin] varchar(50) NULL DEFAULT '',
    [ischannel] int NULL DEFAULT 0,
    [mktmgr] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [phone] varchar(100) NULL DEFAULT '',
    [pickup] varchar(10) NULL DEFAULT '',
    [pickupfltno] varchar(100) NULL DEFAULT '',
    [pickupinstrn] varchar(500) NULL DEFAULT '',
    [pickupstation] varchar(100) NULL DEFAULT '',
    [pickuptime] datetime NULL,
    [pin] varchar(20) NULL DEFAULT '',
    [refundamount] money NULL DEFAULT 0,
    [renttype] int NULL DEFAULT 0,
    [sms1time] varchar(100) NULL DEFAULT '',
    [smssent] varchar(100) NULL DEFAULT '',
    [smssent1] varchar(100) NULL DEFAULT '',
    [smstime] datetime NULL,
    [staahid] varchar(100) NULL DEFAULT '',
    [state] varchar(100) NULL DEFAULT '',
    [tent_upto] datetime NULL,
    [tent_user] varchar(100) NULL DEFAULT '',
    [tentative] varchar(1) NULL DEFAULT '',
    [status] varchar(10) NULL DEFAULT '',
    [noshow] money NULL DEFAULT 0,
    [pickupdriver] varchar(100) NULL DEFAULT '',
    [pickupsenttime] datetime NULL,
    [pickuptaxino] varchar(100) NULL DEFAULT '',
    [glactno] int NULL DEFAULT 0,
    [usernm] varchar(100) NULL DEFAULT '',
    [autobillamt] money NULL DEFAULT 0
)
GO

CREATE TABLE sptbrs1 (
    [myctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [arrivaldate] datetime NULL,
    [arrivedrooms] int NULL DEFAULT 0,
    [cancelledrooms] int NULL DEFAULT 0,
    [ctrlno] int NULL DEFAULT 0,
    [departuredate] datetime NULL,
    [fptype] int NULL DEFAULT 0,
    [lttype] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [noofrooms] int NULL DEFAULT 0,
    [rent] money NULL DEFAULT 0,
    [roomtype] varchar(100) NULL DEFAULT '',
    [rent1] money NULL DEFAULT 0,
    [rent2] money NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [sc] money NULL DEFAULT 0,
    [food] money NULL DEFAULT 0,
    [extrabed] int NULL DEFAULT 0,
    [autobillamt] money NULL DEFAULT 0,
    [renttype] int NULL DEFAULT 0,
    [channelexbed] decimal(18,2) NULL DEFAULT 0,
    [channelexbedok] int NULL DEFAULT 0,
    [rentagreed] money NULL DEFAULT 0
)
GO

CREATE TABLE sptbrs_ad (
    [amount] money NULL DEFAULT 0,
    [ctrlno] int NULL DEFAULT 0,
    [mop] int NULL DEFAULT 0,
    [myctrlno] int NULL DEFAULT 0,
    [narration] varchar(200) NULL DEFAULT '',
    [receiptno] int NULL DEFAULT 0,
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT '',
    [crnum] varchar(100) NULL DEFAULT '',
    [crname] varchar(100) NULL DEFAULT '',
    [crtype] varchar(100) NULL DEFAULT '',
    [glactno] int NULL DEFAULT 0
)
GO

CREATE TABLE sptbrs_ad_v (
    [myctrlno] int NULL DEFAULT 0
)
GO

CREATE TABLE sptbrs_can (
    [ctrlno] int NULL DEFAULT 0,
    [mctrlno] int NULL DEFAULT 0,
    [cancelrooms] int NULL DEFAULT 0,
    [reason] varchar(200) NULL DEFAULT '',
    [usernm] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL
)
GO

CREATE TABLE sptbrs_noshow (
    [amount] money NULL DEFAULT 0,
    [ctrlno] int NULL DEFAULT 0,
    [einvoice] varchar(100) NULL DEFAULT '',
    [mop] int NULL DEFAULT 0,
    [mopdetails] int NULL DEFAULT 0,
    [myctrlno] int NULL DEFAULT 0,
    [reason] varchar(200) NULL DEFAULT '',
    [txncat] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT '',
    [sno] int NULL DEFAULT 0
)
GO

CREATE TABLE sptbrs_refund (
    [amount] money NULL DEFAULT 0,
    [ctrlno] int NULL DEFAULT 0,
    [reason] varchar(200) NULL DEFAULT '',
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE sptbrsirn (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ackdt] varchar(100) NULL DEFAULT '',
    [ackno] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [invoice] varchar(100) NULL DEFAULT '',
    [irn] varchar(100) NULL DEFAULT '',
    [qrcode] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE staahinv (
    [departuredate] datetime NULL,
    [edt] varchar(100) NULL DEFAULT '',
    [status] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL
)
GO

CREATE TABLE staahinvstop (
    [txndt] datetime NULL,
    [status] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE staahrates (
    [addl] varchar(100) NULL DEFAULT '',
    [edt] varchar(100) NULL DEFAULT '',
    [rent] money NULL DEFAULT 0,
    [rent2] money NULL DEFAULT 0,
    [renttype] money NULL DEFAULT 0,
    [roomtype] varchar(100) NULL DEFAULT '',
    [sdt] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE states (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE stdisd3 (
    [code] varchar(100) NULL DEFAULT '',
    [country] varchar(100) NULL DEFAULT '',
    [isd] varchar(100) NULL DEFAULT '',
    [rate1] money NULL DEFAULT 0,
    [rate2] money NULL DEFAULT 0,
    [rate5] money NULL DEFAULT 0,
    [sno] int NULL DEFAULT 0,
    [station] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE stmasterpbacc (
    [cess] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0,
    [cessname] varchar(100) NULL DEFAULT '',
    [cessname2] varchar(100) NULL DEFAULT '',
    [cessonwhat] money NULL DEFAULT 0,
    [cessonwhat2] money NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [edt] varchar(100) NULL DEFAULT '',
    [g_finalbillul] varchar(100) NULL DEFAULT '',
    [rate] money NULL DEFAULT 0,
    [samt] money NULL DEFAULT 0,
    [eamt] money NULL DEFAULT 0,
    [sdt] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE store (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [company] int NULL DEFAULT 0,
    [fa_posting] varchar(100) NULL DEFAULT '',
    [freeze] varchar(100) NULL DEFAULT '',
    [indent] varchar(100) NULL DEFAULT '',
    [storename] varchar(100) NULL DEFAULT '',
    [storeno] int NULL DEFAULT 0
)
GO

CREATE TABLE storebills (
    [adjust] varchar(100) NULL DEFAULT '',
    [amttyp] varchar(1) NULL DEFAULT '',
    [bctrlno] int NULL DEFAULT 0,
    [chlno] int NULL DEFAULT 0,
    [issuedtocode] int NULL DEFAULT 0,
    [issuedtotype] int NULL DEFAULT 0,
    [storeno] int NULL DEFAULT 0,
    [supplier] int NULL DEFAULT 0,
    [txndt] datetime NULL,
    [txntyp] varchar(1) NULL DEFAULT '',
    [invoice] varchar(100) NULL DEFAULT '',
    [usernm] varchar(100) NULL DEFAULT '',
    [saletax] money NULL DEFAULT 0,
    [othercharges] money NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [amount] money NULL DEFAULT 0,
    [cashpurchase] varchar(1) NULL DEFAULT 'N',
    [gstregistered] int NULL DEFAULT 0,
    [sellername] varchar(100) NULL DEFAULT '',
    [sellergstin] varchar(100) NULL DEFAULT '',
    [tobecharged] varchar(1) NULL DEFAULT 'N'
)
GO

CREATE TABLE storeconnect (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [code] int NULL DEFAULT 0,
    [qty] decimal(18,3) NULL DEFAULT 0,
    [sctrlno] int NULL DEFAULT 0
)
GO

CREATE TABLE storedept (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT '',
    [storeno] int NULL DEFAULT 0
)
GO

CREATE TABLE storehist (
    [hctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [adjust] varchar(100) NULL DEFAULT '',
    [amttyp] varchar(1) NULL DEFAULT '',
    [bctrlno] int NULL DEFAULT 0,
    [ctrlno] int NULL DEFAULT 0,
    [damt] money NULL DEFAULT 0,
    [price] money NULL DEFAULT 0,
    [qty] decimal(18,3) NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0,
    [saletax] money NULL DEFAULT 0,
    [strate] decimal(18,2) NULL DEFAULT 0,
    [txndt] datetime NULL
)
GO

CREATE TABLE storehistview (
    [bctrlno] int NULL DEFAULT 0,
    [hctrlno] int NULL DEFAULT 0
)
GO

CREATE TABLE storeitems (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [actodt] datetime NULL,
    [glactno] varchar(100) NULL DEFAULT '',
    [hsn] varchar(100) NULL DEFAULT '',
    [huname] varchar(100) NULL DEFAULT '',
    [iname] varchar(500) NULL DEFAULT '',
    [indent] varchar(1) NULL DEFAULT 'N',
    [itceligible] varchar(100) NULL DEFAULT '',
    [loc] varchar(100) NULL DEFAULT '',
    [lstock] varchar(100) NULL DEFAULT '',
    [luname] varchar(100) NULL DEFAULT '',
    [luperhu] decimal(18,2) NULL DEFAULT 0,
    [storedept] decimal(18,2) NULL DEFAULT 0,
    [storeno] int NULL DEFAULT 0,
    [strate] money NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0,
    [storename] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE storepohist (
    [balance] money NULL DEFAULT 0,
    [ctrlno] int NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [huname] decimal(18,2) NULL DEFAULT 0,
    [iname] decimal(18,2) NULL DEFAULT 0,
    [luname] decimal(18,2) NULL DEFAULT 0,
    [luperhu] decimal(18,2) NULL DEFAULT 0,
    [otherchgs] money NULL DEFAULT 0,
    [pono] int NULL DEFAULT 0,
    [qty] decimal(18,3) NULL DEFAULT 0,
    [rate] money NULL DEFAULT 0,
    [saletax] money NULL DEFAULT 0,
    [seller] int NULL DEFAULT 0,
    [storeno] int NULL DEFAULT 0,
    [price] money NULL DEFAULT 0,
    [drate] decimal(18,2) NULL DEFAULT 0,
    [damt] money NULL DEFAULT 0,
    [cgstrate] decimal(18,2) NULL DEFAULT 0,
    [cgstamt] money NULL DEFAULT 0,
    [sgstrate] decimal(18,2) NULL DEFAULT 0,
    [sgstamt] money NULL DEFAULT 0,
    [igstrate] decimal(18,2) NULL DEFAULT 0,
    [igstamt] money NULL DEFAULT 0
)
GO

CREATE TABLE storeprimary (
    [balance] money NULL DEFAULT 0,
    [fy] int NULL DEFAULT 0,
    [ictrlno] int NULL DEFAULT 0,
    [opgbal] money NULL DEFAULT 0
)
GO

CREATE TABLE storepurchaseorder (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [discount] money NULL DEFAULT 0,
    [otherchgs] money NULL DEFAULT 0,
    [pono] int NULL DEFAULT 0,
    [saletax] money NULL DEFAULT 0,
    [seller] int NULL DEFAULT 0,
    [status] varchar(100) NULL DEFAULT '',
    [storeno] int NULL DEFAULT 0,
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE sttable (
    [cess] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0,
    [cessname] varchar(100) NULL DEFAULT '',
    [cessname2] varchar(100) NULL DEFAULT '',
    [cessonwhat] money NULL DEFAULT 0,
    [cessonwhat2] money NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [edt] datetime NULL,
    [lrate] money NULL DEFAULT 0,
    [ltontariff] decimal(18,2) NULL DEFAULT 0,
    [ontariff] varchar(100) NULL DEFAULT '',
    [rate] money NULL DEFAULT 0,
    [sdt] datetime NULL,
    [samt] money NULL DEFAULT 0,
    [eamt] money NULL DEFAULT 0
)
GO

CREATE TABLE sttabler (
    [cess] money NULL DEFAULT 0,
    [cess2] money NULL DEFAULT 0,
    [cessname] varchar(100) NULL DEFAULT '',
    [cessname2] varchar(100) NULL DEFAULT '',
    [cessonwhat] int NULL DEFAULT 0,
    [cessonwhat2] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [edt] datetime NULL,
    [invoicename] varchar(100) NULL DEFAULT '',
    [pkgchgsdefaultamt] money NULL DEFAULT 0,
    [pkgchgsname] varchar(100) NULL DEFAULT '',
    [rate] money NULL DEFAULT 0,
    [sttableno] int NULL DEFAULT 0,
    [taxname] varchar(100) NULL DEFAULT '',
    [taxshname] varchar(50) NULL DEFAULT '',
    [samt] money NULL DEFAULT 0,
    [eamt] money NULL DEFAULT 0,
    [sdt] datetime NULL
)
GO

CREATE TABLE sttablername (
    [company] int NULL DEFAULT 0,
    [servicename] varchar(100) NULL DEFAULT '',
    [sttableno] int NULL DEFAULT 0
)
GO

CREATE TABLE suppglac (
    [sid] int NULL DEFAULT 0,
    [supplier] varchar(100) NULL DEFAULT '',
    [fy] int NULL DEFAULT 0,
    [glactno] int NULL DEFAULT 0
)
GO

CREATE TABLE suppliers (
    [name] varchar(100) NULL DEFAULT '',
    [sid] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [stmode] int NULL DEFAULT 0
)
GO

CREATE TABLE systems (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [cname] varchar(200) NULL DEFAULT '',
    [ltxndt] datetime NULL,
    [online] int NULL DEFAULT 0
)
GO

CREATE TABLE systemsdate (
    [scripts] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL
)
GO

CREATE TABLE ta_advance (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [amt] money NULL DEFAULT 0,
    [crbank] varchar(100) NULL DEFAULT '',
    [crname] varchar(100) NULL DEFAULT '',
    [crnum] varchar(100) NULL DEFAULT '',
    [glac] varchar(100) NULL DEFAULT '',
    [ictrlno] int NULL DEFAULT 0,
    [mop] int NULL DEFAULT 0,
    [txndt] datetime NULL,
    [usernm] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE ta_chalan (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [htl_foodplan] varchar(100) NULL DEFAULT '',
    [htl_hotelno] int NULL DEFAULT 0,
    [htl_roomtype] int NULL DEFAULT 0,
    [ino] int NULL DEFAULT 0
)
GO

CREATE TABLE ta_city (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [cityname] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE ta_hotel (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [citycode] int NULL DEFAULT 0,
    [hotelname] varchar(100) NULL DEFAULT '',
    [add1] varchar(100) NULL DEFAULT '',
    [add2] varchar(100) NULL DEFAULT '',
    [add3] varchar(100) NULL DEFAULT '',
    [notravelagent] decimal(18,2) NULL DEFAULT 0,
    [toutlet] int NULL DEFAULT 0,
    [travelagent] decimal(18,2) NULL DEFAULT 0
)
GO

CREATE TABLE ta_itinerary (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [add1] varchar(100) NULL DEFAULT '',
    [add2] varchar(100) NULL DEFAULT '',
    [add3] varchar(100) NULL DEFAULT '',
    [billamt] money NULL DEFAULT 0,
    [billdate] datetime NULL,
    [billed] varchar(1) NULL DEFAULT 'N',
    [billno] int NULL DEFAULT 0,
    [city] varchar(100) NULL DEFAULT '',
    [company] int NULL DEFAULT 0,
    [discount] money NULL DEFAULT 0,
    [edt] datetime NULL,
    [name] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [pin] varchar(10) NULL DEFAULT '',
    [sdt] datetime NULL,
    [state] varchar(100) NULL DEFAULT '',
    [status] varchar(1) NULL DEFAULT '',
    [tc] money NULL DEFAULT 0,
    [txndt] datetime NULL,
    [address] varchar(20) NULL DEFAULT ''
)
GO

CREATE TABLE ta_itlist (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [company] int NULL DEFAULT 0,
    [ictrlno] int NULL DEFAULT 0,
    [ino] varchar(100) NULL DEFAULT '',
    [txndt] datetime NULL,
    [typeid] int NULL DEFAULT 0
)
GO

CREATE TABLE ta_pax (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [age] int NULL DEFAULT 0,
    [ictrlno] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE ta_rateperiod (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [edt] datetime NULL,
    [hotelno] int NULL DEFAULT 0,
    [sdt] datetime NULL
)
GO

CREATE TABLE ta_rentperiod (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [extrabed] decimal(18,2) NULL DEFAULT 0,
    [extrabed1] decimal(18,2) NULL DEFAULT 0,
    [foodplan] decimal(18,2) NULL DEFAULT 0,
    [ratedouble] money NULL DEFAULT 0,
    [ratedouble1] money NULL DEFAULT 0,
    [ratesingle] money NULL DEFAULT 0,
    [ratesingle1] money NULL DEFAULT 0,
    [roomtype] int NULL DEFAULT 0,
    [tableno] int NULL DEFAULT 0
)
GO

CREATE TABLE ta_roomtype (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [hotelno] int NULL DEFAULT 0,
    [roomtype] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE ta_servicetaxsetting (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [method] decimal(18,2) NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [servicetype] int NULL DEFAULT 0,
    [sttableno] int NULL DEFAULT 0,
    [stttype] int NULL DEFAULT 0
)
GO

CREATE TABLE tdcars (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT '',
    [number] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE tddrivers (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT '',
    [number] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE tdmaster (
    [company] int NULL DEFAULT 0,
    [onacbal] money NULL DEFAULT 0,
    [tdno] int NULL DEFAULT 0
)
GO

CREATE TABLE teledir (
    [add1] varchar(500) NULL DEFAULT '',
    [add2] varchar(500) NULL DEFAULT '',
    [city] varchar(100) NULL DEFAULT '',
    [email] varchar(500) NULL DEFAULT '',
    [id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [name] varchar(100) NULL DEFAULT '',
    [phone1] varchar(100) NULL DEFAULT '',
    [phone2] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE temps12 (
    [f12] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE temptables (
    [tname] varchar(100) NULL DEFAULT '',
    [computer] varchar(100) NULL DEFAULT '',
    [dob] datetime NULL DEFAULT getdate()
)
GO

CREATE TABLE tktmaster (
    [tktctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ondifference] varchar(1) NULL DEFAULT 'N',
    [stttype] int NULL DEFAULT 0,
    [tktname] varchar(500) NULL DEFAULT '',
    [tkttaxrate] decimal(18,2) NULL DEFAULT 0
)
GO

CREATE TABLE toutlet (
    [amt] money NULL DEFAULT 0,
    [autono1] int NULL DEFAULT 0,
    [billposition1] varchar(100) NULL DEFAULT '',
    [bno] varchar(100) NULL DEFAULT '',
    [cancellationchgspaidac] int NULL DEFAULT 0,
    [cancellationchgsrecdac] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [edof] varchar(100) NULL DEFAULT '',
    [ictrlno] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [purchase1] int NULL DEFAULT 0,
    [purchase2] int NULL DEFAULT 0,
    [purchase3] int NULL DEFAULT 0,
    [purchase5] int NULL DEFAULT 0,
    [purchase6] int NULL DEFAULT 0,
    [purchasereturn2] int NULL DEFAULT 0,
    [purchasereturn3] int NULL DEFAULT 0,
    [purchasereturn5] int NULL DEFAULT 0,
    [purchasereturn6] int NULL DEFAULT 0,
    [sales1] int NULL DEFAULT 0,
    [sales2] int NULL DEFAULT 0,
    [sales3] int NULL DEFAULT 0,
    [sales4] int NULL DEFAULT 0,
    [sales5] int NULL DEFAULT 0,
    [sales6] int NULL DEFAULT 0,
    [salesreturn2] int NULL DEFAULT 0,
    [salesreturn3] int NULL DEFAULT 0,
    [salesreturn5] int NULL DEFAULT 0,
    [salesreturn6] int NULL DEFAULT 0,
    [selfdeal] varchar(100) NULL DEFAULT '',
    [servicetaxac] int NULL DEFAULT 0,
    [servicetaxreturnac] int NULL DEFAULT 0,
    [txndt] datetime NULL
)
GO

CREATE TABLE travelagent (
    [code] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [notravelagent] decimal(18,2) NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [travelagent] decimal(18,2) NULL DEFAULT 0
)
GO

CREATE TABLE travelirn (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ackdt] varchar(100) NULL DEFAULT '',
    [ackno] varchar(100) NULL DEFAULT '',
    [cno] int NULL DEFAULT 0,
    [invoice] varchar(100) NULL DEFAULT '',
    [irn] varchar(100) NULL DEFAULT '',
    [qrcode] varchar(100) NULL DEFAULT '',
    [response_data] varchar(500) NULL DEFAULT ''
)
GO

CREATE TABLE tt_mis (
    [amount] varchar(100) NULL DEFAULT '',
    [billrec] decimal(18,2) NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [complementary] decimal(18,2) NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [olname] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [mop] int NULL DEFAULT 0,
    [finaldate] datetime NULL
)
GO

CREATE TABLE ttmaster (
    [amt] money NULL DEFAULT 0,
    [basic] money NULL DEFAULT 0,
    [basic_t] money NULL DEFAULT 0,
    [chldate] datetime NULL,
    [description] varchar(500) NULL DEFAULT '',
    [destination] varchar(100) NULL DEFAULT '',
    [finaldate] datetime NULL,
    [maxhrs] decimal(18,2) NULL DEFAULT 0,
    [maxhrs_t] decimal(18,2) NULL DEFAULT 0,
    [maxkm] decimal(18,2) NULL DEFAULT 0,
    [maxkm_t] decimal(18,2) NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [perhour] decimal(18,2) NULL DEFAULT 0,
    [perhour_t] decimal(18,2) NULL DEFAULT 0,
    [perkm] decimal(18,2) NULL DEFAULT 0,
    [perkm_t] decimal(18,2) NULL DEFAULT 0,
    [rno] int NULL DEFAULT 0,
    [tacode] int NULL DEFAULT 0,
    [travelagent] varchar(100) NULL DEFAULT '',
    [bata] money NULL DEFAULT 0,
    [bata_t] money NULL DEFAULT 0,
    [minkm] decimal(18,2) NULL DEFAULT 0,
    [minkm_t] decimal(18,2) NULL DEFAULT 0,
    [stype] int NULL DEFAULT 0
)
GO

CREATE TABLE ttmaster_nt (
    [description] varchar(500) NULL DEFAULT '',
    [basic] money NULL DEFAULT 0,
    [basic_t] money NULL DEFAULT 0,
    [maxkm] money NULL DEFAULT 0,
    [maxkm_t] money NULL DEFAULT 0,
    [maxhrs] money NULL DEFAULT 0,
    [maxhrs_t] money NULL DEFAULT 0,
    [perkm] money NULL DEFAULT 0,
    [perkm_t] money NULL DEFAULT 0,
    [perhour] money NULL DEFAULT 0,
    [perhour_t] money NULL DEFAULT 0,
    [bata] money NULL DEFAULT 0,
    [bata_t] money NULL DEFAULT 0,
    [minkm] money NULL DEFAULT 0,
    [minkm_t] money NULL DEFAULT 0,
    [stype] int NULL DEFAULT 0
)
GO

CREATE TABLE vattabler (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [edt] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [sdt] varchar(100) NULL DEFAULT '',
    [vat] money NULL DEFAULT 0
)
GO

CREATE TABLE vouchers (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [actno] int NULL DEFAULT 0,
    [actnum] int NULL DEFAULT 0,
    [amt] money NULL DEFAULT 0,
    [amttyp] varchar(1) NULL DEFAULT '',
    [balance] money NULL DEFAULT 0,
    [billdate_closedate] datetime NULL,
    [billno] int NULL DEFAULT 0,
    [cashpurchase] money NULL DEFAULT 0,
    [channelcode] varchar(50) NULL DEFAULT '',
    [chlno_rtxnno] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [exapproved] varchar(1) NULL DEFAULT '',
    [exby] varchar(100) NULL DEFAULT '',
    [exdate] datetime NULL,
    [fdrsno] int NULL DEFAULT 0,
    [fy] int NULL DEFAULT 0,
    [grno] int NULL DEFAULT 0,
    [gstin] varchar(100) NULL DEFAULT '',
    [ltxndt] datetime NULL,
    [markedfordeletion] varchar(1) NULL DEFAULT '',
    [mvchno] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [partic] varchar(500) NULL DEFAULT '',
    [payee] varchar(100) NULL DEFAULT '',
    [percentage] money NULL DEFAULT 0,
    [recon] varchar(1) NULL DEFAULT '',
    [recondate] datetime NULL,
    [refno] varchar(100) NULL DEFAULT '',
    [seller] int NULL DEFAULT 0,
    [sellername] varchar(100) NULL DEFAULT '',
    [sessionid] varchar(100) NULL DEFAULT '',
    [taxtype] int NULL DEFAULT 0,
    [tmstmp] datetime NULL,
    [totamt_balance] money NULL DEFAULT 0,
    [txndt] datetime NULL,
    [txnno] int NULL DEFAULT 0,
    [txnno2] int NULL DEFAULT 0,
    [txntype] varchar(10) NULL DEFAULT '',
    [user] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE vouhist (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [editdate] datetime NULL,
    [actno] int NULL DEFAULT 0,
    [actnum] int NULL DEFAULT 0,
    [amt] money NULL DEFAULT 0,
    [amttyp] varchar(1) NULL DEFAULT '',
    [balance] money NULL DEFAULT 0,
    [billdate_closedate] datetime NULL,
    [billno] int NULL DEFAULT 0,
    [cashpurchase] money NULL DEFAULT 0,
    [cgp_actno] int NULL DEFAULT 0,
    [channelcode] varchar(50) NULL DEFAULT '',
    [chlno_rtxnno] int NULL DEFAULT 0,
    [company] int NULL DEFAULT 0,
    [exapproved] varchar(1) NULL DEFAULT '',
    [exby] varchar(100) NULL DEFAULT '',
    [exdate] datetime NULL,
    [fdrsno] int NULL DEFAULT 0,
    [fy] int NULL DEFAULT 0,
    [grno] int NULL DEFAULT 0,
    [gstin] varchar(100) NULL DEFAULT '',
    [ltxndt] datetime NULL,
    [markedfordeletion] varchar(1) NULL DEFAULT '',
    [mvchno] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [outlet] int NULL DEFAULT 0,
    [partic] varchar(500) NULL DEFAULT '',
    [payee] varchar(100) NULL DEFAULT '',
    [percentage] money NULL DEFAULT 0,
    [recon] varchar(1) NULL DEFAULT '',
    [recondate] datetime NULL,
    [refno] varchar(100) NULL DEFAULT '',
    [seller] int NULL DEFAULT 0,
    [sellername] varchar(100) NULL DEFAULT '',
    [sessionid] varchar(100) NULL DEFAULT '',
    [taxtype] int NULL DEFAULT 0,
    [tmstmp] datetime NULL,
    [totamt_balance] money NULL DEFAULT 0,
    [txndt] datetime NULL,
    [txnno] int NULL DEFAULT 0,
    [txnno2] int NULL DEFAULT 0,
    [txntype] varchar(10) NULL DEFAULT '',
    [user] varchar(100) NULL DEFAULT ''
)
GO

CREATE TABLE waiter (
    [code] int IDENTITY(1,1) NOT NULL,
    [name] varchar(100) NULL DEFAULT '',
    [ocode] int NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0,
    [showsc] money NULL DEFAULT 0
)
GO

CREATE TABLE wellario (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [computername] varchar(100) NULL DEFAULT '',
    [description] varchar(500) NULL DEFAULT '',
    [g_shantistart1] decimal(18,2) NULL DEFAULT 0,
    [g_shantistart2] decimal(18,2) NULL DEFAULT 0,
    [g_shantistart3] decimal(18,2) NULL DEFAULT 0,
    [g_shantiw1] decimal(18,2) NULL DEFAULT 0,
    [g_shantiw2] decimal(18,2) NULL DEFAULT 0,
    [g_shantiw3] decimal(18,2) NULL DEFAULT 0,
    [g_shantiw4] decimal(18,2) NULL DEFAULT 0,
    [g_shantiw5] decimal(18,2) NULL DEFAULT 0,
    [g_shantiw6] decimal(18,2) NULL DEFAULT 0,
    [g_shantiw7] decimal(18,2) NULL DEFAULT 0,
    [g_shantiqty] decimal(18,3) NULL DEFAULT 0,
    [g_shantirate] money NULL DEFAULT 0,
    [g_shantiamt] money NULL DEFAULT 0,
    [g_font7] decimal(18,2) NULL DEFAULT 0,
    [g_font8] decimal(18,2) NULL DEFAULT 0,
    [g_font9] decimal(18,2) NULL DEFAULT 0,
    [g_shantistart4] decimal(18,2) NULL DEFAULT 0,
    [g_font10] decimal(18,2) NULL DEFAULT 0,
    [g_shantiw8] decimal(18,2) NULL DEFAULT 0,
    [g_zalvevia] decimal(18,2) NULL DEFAULT 0,
    [outlet] int NULL DEFAULT 0
)
GO

CREATE TABLE wings (
    [wingno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [des] varchar(100) NULL DEFAULT '',
    [description] varchar(500) NULL DEFAULT '',
    [discount] money NULL DEFAULT 0,
    [extrabed] decimal(18,2) NULL DEFAULT 0,
    [food] varchar(100) NULL DEFAULT '',
    [lttype] int NULL DEFAULT 0,
    [name] varchar(100) NULL DEFAULT '',
    [noofrooms] varchar(100) NULL DEFAULT '',
    [rent1] money NULL DEFAULT 0,
    [rent2] varchar(100) NULL DEFAULT '',
    [sc] money NULL DEFAULT 0,
    [staahcode] varchar(100) NULL DEFAULT ''
)
GO
