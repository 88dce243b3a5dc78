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
-- The P/L sub-group 0 that every account starts in (glprimld.subgrp defaults to 0): Frm_PLGroup and the cash flow join each account to its sub-group.
if not exists(select * from glsubgrp where code=0) begin set identity_insert glsubgrp on insert into glsubgrp (code,name) values (0,'GENERAL') set identity_insert glsubgrp off end
GO
