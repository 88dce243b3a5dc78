-- Starting rows of the main database, each written only when missing, so a second run adds nothing.
-- The first user in basic is written by the upgrader itself (MakeFirstUser) with the login's password codec.
GO
if not exists(select * from setting) insert into setting (cloud,gencrypt,g_advance,advancename,g_12noonstr) values (0,1,'ADVANCE','ADVANCE','12:00:00')
GO
if not exists(select * from company where company=1) insert into company (company,name,add1,add2,city,country,billprefix,link) values (1,'MY HOTEL','','','','INDIA','','N')
GO
if not exists(select * from companylogo where company=1) insert into companylogo (company) values (1)
GO
if not exists(select * from einvoiceaccess where company=1) insert into einvoiceaccess (company,access) values (1,0)
GO
-- Financial year from 1 April; fy is the year it starts in.
if not exists(select * from finyear where company=1) insert into finyear (company,fy,[date],description) values (1,year(dateadd(m,-3,getdate())),convert(datetime,'1 Apr ' + convert(varchar(4),year(dateadd(m,-3,getdate())))),convert(varchar(4),year(dateadd(m,-3,getdate()))) + '-' + convert(varchar(4),year(dateadd(m,-3,getdate()))+1))
GO
if not exists(select * from restco where channel=1) insert into restco (channel,name,shname,company,selfdeal) values (1,'RESTAURANT','REST',1,'Y')
GO
if not exists(select * from outlet where code=1) insert into outlet (code,name,company,channel,kotdate,autokot) values (1,'RESTAURANT',1,1,getdate(),'N')
GO
-- The banquet's one name-and-address record, which Frm_Banqco edits in place.
if not exists(select * from banqco) insert into banqco (company) values (1)
GO
if not exists(select * from toutlet where outlet=1) insert into toutlet (outlet,name,company,selfdeal) values (1,'TRAVEL DESK',1,'Y')
GO
GO
-- Row 22 of stdisd3 holds the mail password that Main1 reads (blank until set).
if not exists(select * from stdisd3 where sno=22) insert into stdisd3 (sno,isd) values (22,'')
GO
-- Printers 1 to 6 of the computer running the upgrade (Main1 reads them by computername).
declare @n int set @n=1 while @n<=6 begin if not exists(select * from setprinter where computername=upper(host_name()) and printernumber=@n) insert into setprinter (computername,printernumber,printername,printertype) values (upper(host_name()),@n,'',0) set @n=@n+1 end
GO
-- Every service number for the first user (userno 1), for all outlets (0) and for outlet 1 as a restaurant outlet (type 1).
declare @n int set @n=0 while @n<=999 begin if not exists(select * from servicepermission where userno=1 and serviceno=@n) insert into servicepermission (userno,serviceno,outlet,outlettype,permission) values (1,@n,0,0,'Y') if not exists(select * from servicepermission where userno=1 and serviceno=@n and outlet=1) insert into servicepermission (userno,serviceno,outlet,outlettype,permission) values (1,@n,1,1,'Y') set @n=@n+1 end
GO
if not exists(select * from comtest1) insert into comtest1 (epbx,system,sms,systemsms) values (0,0,0,0)
GO
-- Idle and automatic log-out minutes (Frm_Settings slots 10 and 11) of the computer running the upgrade: Main1 reads
-- them by computername, and at 0 the main window's first timer tick closes the program.
if not exists(select * from settingcatelog where computername=upper(host_name()) and formname='frm_settings' and controlno=10) insert into settingcatelog (formname,computername,controlno,controlvalue,ccontrolvalue) values ('frm_settings',upper(host_name()),10,999,'')
if not exists(select * from settingcatelog where computername=upper(host_name()) and formname='frm_settings' and controlno=11) insert into settingcatelog (formname,computername,controlno,controlvalue,ccontrolvalue) values ('frm_settings',upper(host_name()),11,999,'')
GO
-- The payment modes the program writes in pmode (phone, kithist1), named as dbo.getpmode names them.
if not exists(select * from restpmode where pmode=1) insert into restpmode (pmode,name) values (1,'CASH')
if not exists(select * from restpmode where pmode=2) insert into restpmode (pmode,name) values (2,'ROOM A/C')
if not exists(select * from restpmode where pmode=3) insert into restpmode (pmode,name) values (3,'BILL RECEIVABLE')
if not exists(select * from restpmode where pmode=4) insert into restpmode (pmode,name) values (4,'GL A/C')
if not exists(select * from restpmode where pmode=5) insert into restpmode (pmode,name) values (5,'CREDIT CARD')
if not exists(select * from restpmode where pmode=6) insert into restpmode (pmode,name) values (6,'COMPLEMENTARY')
GO
-- The billing periods of clients (Frm_CreateClients asks for one; Frm_Billing lists and bills clients by them).
if not exists(select * from period where description='Monthly') insert into period (description) values ('Monthly')
if not exists(select * from period where description='Quarterly') insert into period (description) values ('Quarterly')
if not exists(select * from period where description='Half Yearly') insert into period (description) values ('Half Yearly')
if not exists(select * from period where description='Yearly') insert into period (description) values ('Yearly')
GO
-- The states, named with their GST state code first (the code the settings' GST state and a GSTIN start with).
if not exists(select * from states where name='01-JAMMU AND KASHMIR') insert into states (name) values ('01-JAMMU AND KASHMIR')
if not exists(select * from states where name='02-HIMACHAL PRADESH') insert into states (name) values ('02-HIMACHAL PRADESH')
if not exists(select * from states where name='03-PUNJAB') insert into states (name) values ('03-PUNJAB')
if not exists(select * from states where name='04-CHANDIGARH') insert into states (name) values ('04-CHANDIGARH')
if not exists(select * from states where name='05-UTTARAKHAND') insert into states (name) values ('05-UTTARAKHAND')
if not exists(select * from states where name='06-HARYANA') insert into states (name) values ('06-HARYANA')
if not exists(select * from states where name='07-DELHI') insert into states (name) values ('07-DELHI')
if not exists(select * from states where name='08-RAJASTHAN') insert into states (name) values ('08-RAJASTHAN')
if not exists(select * from states where name='09-UTTAR PRADESH') insert into states (name) values ('09-UTTAR PRADESH')
if not exists(select * from states where name='10-BIHAR') insert into states (name) values ('10-BIHAR')
if not exists(select * from states where name='11-SIKKIM') insert into states (name) values ('11-SIKKIM')
if not exists(select * from states where name='12-ARUNACHAL PRADESH') insert into states (name) values ('12-ARUNACHAL PRADESH')
if not exists(select * from states where name='13-NAGALAND') insert into states (name) values ('13-NAGALAND')
if not exists(select * from states where name='14-MANIPUR') insert into states (name) values ('14-MANIPUR')
if not exists(select * from states where name='15-MIZORAM') insert into states (name) values ('15-MIZORAM')
if not exists(select * from states where name='16-TRIPURA') insert into states (name) values ('16-TRIPURA')
if not exists(select * from states where name='17-MEGHALAYA') insert into states (name) values ('17-MEGHALAYA')
if not exists(select * from states where name='18-ASSAM') insert into states (name) values ('18-ASSAM')
if not exists(select * from states where name='19-WEST BENGAL') insert into states (name) values ('19-WEST BENGAL')
if not exists(select * from states where name='20-JHARKHAND') insert into states (name) values ('20-JHARKHAND')
if not exists(select * from states where name='21-ODISHA') insert into states (name) values ('21-ODISHA')
if not exists(select * from states where name='22-CHHATTISGARH') insert into states (name) values ('22-CHHATTISGARH')
if not exists(select * from states where name='23-MADHYA PRADESH') insert into states (name) values ('23-MADHYA PRADESH')
if not exists(select * from states where name='24-GUJARAT') insert into states (name) values ('24-GUJARAT')
if not exists(select * from states where name='26-DADRA AND NAGAR HAVELI AND DAMAN AND DIU') insert into states (name) values ('26-DADRA AND NAGAR HAVELI AND DAMAN AND DIU')
if not exists(select * from states where name='27-MAHARASHTRA') insert into states (name) values ('27-MAHARASHTRA')
if not exists(select * from states where name='29-KARNATAKA') insert into states (name) values ('29-KARNATAKA')
if not exists(select * from states where name='30-GOA') insert into states (name) values ('30-GOA')
if not exists(select * from states where name='31-LAKSHADWEEP') insert into states (name) values ('31-LAKSHADWEEP')
if not exists(select * from states where name='32-KERALA') insert into states (name) values ('32-KERALA')
if not exists(select * from states where name='33-TAMIL NADU') insert into states (name) values ('33-TAMIL NADU')
if not exists(select * from states where name='34-PUDUCHERRY') insert into states (name) values ('34-PUDUCHERRY')
if not exists(select * from states where name='35-ANDAMAN AND NICOBAR ISLANDS') insert into states (name) values ('35-ANDAMAN AND NICOBAR ISLANDS')
if not exists(select * from states where name='36-TELANGANA') insert into states (name) values ('36-TELANGANA')
if not exists(select * from states where name='37-ANDHRA PRADESH') insert into states (name) values ('37-ANDHRA PRADESH')
if not exists(select * from states where name='38-LADAKH') insert into states (name) values ('38-LADAKH')
if not exists(select * from states where name='97-OTHER TERRITORY') insert into states (name) values ('97-OTHER TERRITORY')
GO
-- The usual food plans: room only, with breakfast, with breakfast and one meal, with all meals.
if not exists(select * from gfoodplan where plantype=1) insert into gfoodplan (plantype,name,description,rent1,rent2) values (1,'EP','EUROPEAN PLAN (ROOM ONLY)',0,0)
if not exists(select * from gfoodplan where plantype=2) insert into gfoodplan (plantype,name,description,rent1,rent2) values (2,'CP','CONTINENTAL PLAN (WITH BREAKFAST)',0,0)
if not exists(select * from gfoodplan where plantype=3) insert into gfoodplan (plantype,name,description,rent1,rent2) values (3,'MAP','MODIFIED AMERICAN PLAN (BREAKFAST AND ONE MEAL)',0,0)
if not exists(select * from gfoodplan where plantype=4) insert into gfoodplan (plantype,name,description,rent1,rent2) values (4,'AP','AMERICAN PLAN (ALL MEALS)',0,0)
GO
