' Starts the point-of-sale side of the application for the current computer and fills the module's
' global settings before any other work runs. It registers this computer, its user and the program
' version in the database, then uses one private connection to drop this computer's leftover and
' day-old temporary tables and to read its per-computer controls and numbered printers.
' Settings-row values are then copied into globals, some printer and timeout globals are replaced
' with catalog entries, and the Windows locale is adjusted. Option Compare Text makes string
' equality tests here case-insensitive.
Option Compare Text
Imports JalroDex

Partial Public Module Module1
    Public Sub PBACC_Main()
        G_Version = My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString
        ThisComputerName = Environment.MachineName

        ' Inserts a comuser row only when none exists for this computer name and the server's
        ' host_id(), so the update two statements later always finds a row. Single quotes in the
        ' user name are doubled so they stay inside the SQL string literal.
        ExecuteSQL("if not exists(select * from comuser where computer='" & ThisComputerName & "' and [host_id]=host_id()) insert into comuser (computer,usernm,version_no,[host_id]) values ('" & ThisComputerName & "','" & Replace(User.Name, "'", "''") & "','" & G_Version & "',host_id())", 0, 999999999, "org")

        ' The settings row is loaded here and read by every RSSETTING assignment further down.
        RSSETTING = GetDR("select * from setting", 0, 1000000)
        ExecuteSQL("update comuser set usernm='" & Replace(User.Name, "'", "''") & "',userno=" & User.Number & ",version_no='" & G_Version & "' where computer='" & ThisComputerName & "' and [host_id]=host_id()", 0, 999999999, "org")
        ' Passes the same user name, version, user number and computer name to the spupdusr stored
        ' procedure.
        ExecuteSQL("exec spupdusr '" & Replace(User.Name, "'", "''") & "','" & G_Version & "',0," & User.Number & ",0,'','" & ThisComputerName & "'", 0, 999999999, "org")
        G_HotelName = GetCOName(1).ToString.Trim
        ' Moves service numbers 231 and 232 from outlet type 2 to type 1; rows already at type 1
        ' are untouched, so repeat runs change nothing.
        ExecuteSQL("update servicenumbers set outlettype=1 where serviceno in (231,232) and outlettype=2", 0, 999999999, "org")
        Dim di As SqlClient.SqlDataReader
        Dim cm1 As SqlClient.SqlCommand
        Dim cn1 As SqlClient.SqlConnection
        cm1 = New SqlClient.SqlCommand
        ' This connection serves every reader in the Try block and is disposed in the Finally,
        ' even when a step throws.
        cn1 = New SqlClient.SqlConnection(CnString)
        Try
        cn1.Open()
        cm1.Connection = cn1
        ' ErrMsg is moved forward before each stage, so after a failure it shows the last stage
        ' reached.
        ErrMsg = "1001"
        ' Turns on recursive triggers for the whole database named in DataBaseName, not only for
        ' this session.
        cm1.CommandText = "alter database [" & DataBaseName & "] set RECURSIVE_TRIGGERS on"
        cm1.ExecuteNonQuery()
        ' Each temporary table registered to this computer is dropped by name before its registry
        ' row is deleted further down; deleting the rows first would lose the names.
        cm1.CommandText = " set nocount on  select * from temptables where computer='" & ThisComputerName & "'"
        di = cm1.ExecuteReader()
        ErrMsg = "1002A"
        While di.Read
            DROPfile(di("TName"))
        End While
        ' The reader is closed before cm1 runs its next ExecuteReader, because a SqlConnection
        ' allows only one open reader at a time.
        If Not di.IsClosed Then
            di.Close()
        End If
        ' Also drops tables registered on any computer whose dob is at least one calendar day
        ' before today's server date.
        cm1.CommandText = "select * from temptables where datediff(d,dob,getdate()) > 0"
        di = cm1.ExecuteReader()
        ErrMsg = "1002"
        While di.Read
            DROPfile(di("TName"))
        End While
        If Not di.IsClosed Then
            di.Close()
        End If
        ' Clears the registry rows for the tables dropped above, using the same two conditions.
        ExecuteSQL("delete from temptables where computer='" & ThisComputerName & "'", 0, 999999999, "org")
        ExecuteSQL("delete from temptables where datediff(d,dob,getdate()) > 0", 0, 999999999, "org")
        ErrMsg = "1003"
        ' Per-computer controls 1001 to 1004 and 1006 fill printing globals; when no row exists
        ' for this computer the global keeps the value it had.
        cm1.CommandText = "select * from settingcatelog where computername='" & ThisComputerName & "' and controlno=1001"
        di = cm1.ExecuteReader()
        If di.Read Then
            G_BILLPRINTER = di("ControlValue")
        End If
        di.Close()

        cm1.CommandText = "select * from settingcatelog where computername='" & ThisComputerName & "' and controlno=1002"
        di = cm1.ExecuteReader()
        If di.Read Then
            G_PrintAtKitchen = di("ControlValue")
        End If
        di.Close()
        cm1.CommandText = "select * from settingcatelog where computername='" & ThisComputerName & "' and controlno=1003"
        di = cm1.ExecuteReader()
        If di.Read Then
            G_AUTOCUTTER = di("ControlValue")
        End If
        di.Close()
        ErrMsg = "1004"
        cm1.CommandText = "select * from settingcatelog where computername='" & ThisComputerName & "' and controlno=1004"
        di = cm1.ExecuteReader()
        If di.Read Then
            G_Kit_End_Lines = di("ControlValue")
        End If
        di.Close()

        ErrMsg = "10041"
        cm1.CommandText = "select * from settingcatelog where computername='" & ThisComputerName & "' and controlno=1006"
        di = cm1.ExecuteReader()
        If di.Read Then
            G_PrePrintedKOT = di("ControlValue")
        End If
        di.Close()

        ErrMsg = "100411"
        'printer for general voucher printing.
        cm1.CommandText = "select * from setprinter where computername='" & ThisComputerName & "' and printernumber = 1"
        di = cm1.ExecuteReader()
        If di.Read Then
            G_GENERALPRINTER = Trim(di("PrinterName"))
            G_KITPrinterType(0) = di("printertype")
        End If
        di.Close()

        cm1.CommandText = "select * from setprinter where computername='" & ThisComputerName & "' and printernumber = 2"
        di = cm1.ExecuteReader()
        If di.Read Then
            G_FINALBILLPRINTER = Trim(di("PrinterName"))
            G_KITPrinterType(1) = di("printertype")
        End If
        di.Close()
        ' ''printer for kot and sc1 printing Option buttons display 
        ErrMsg = "10042"
        cm1.CommandText = "select * from setprinter where computername='" & ThisComputerName & "' and printernumber = 3"
        di = cm1.ExecuteReader()
        ' ''printer for kot and sc2 printing.
        If di.Read Then
            G_KOTBILLPRINTER = Trim(GiveNull(di("PrinterName"), "LPT1", 0))

            ' For a stored name containing "(redirected", the text before that marker is searched
            ' for among installed printers, and a matching installed name replaces the stored one
            ' and is shown in a message box. For example "Kitchen (redirected 4)" searches for
            ' "Kitchen ".
            If G_KOTBILLPRINTER.Contains("(redirected") = True Then
                For Each strPrinter As Object In Printing.PrinterSettings.InstalledPrinters
                    If strPrinter.ToString.Contains(G_KOTBILLPRINTER.Substring(0, G_KOTBILLPRINTER.IndexOf("(redirected"))) = True Then
                        G_KOTBILLPRINTER = strPrinter
                        MsgBox(G_KOTBILLPRINTER)
                    End If
                Next
            End If

            G_KITPrinterType(2) = di("printertype")
        End If
        ' Whether or not a row was found, a blank KOT bill printer name falls back to LPT1.
        G_KOTBILLPRINTER = IIf(Trim(G_KOTBILLPRINTER) = "", "LPT1", G_KOTBILLPRINTER)
        di.Close()
        ' ''printer for kot and sc1 printing Option buttons display 
        ErrMsg = "10043"
        cm1.CommandText = "select * from setprinter where computername='" & ThisComputerName & "' and printernumber = 4"
        di = cm1.ExecuteReader()
        If di.Read Then
            G_KOTPRINTER = Trim(di("PrinterName"))

            ' Same redirected-name lookup as for printer 3, applied to the KOT printer.
            If G_KOTPRINTER.Contains("(redirected") = True Then
                For Each strPrinter As Object In Printing.PrinterSettings.InstalledPrinters
                    If strPrinter.ToString.Contains(G_KOTPRINTER.Substring(0, G_KOTPRINTER.IndexOf("(redirected"))) = True Then
                        G_KOTPRINTER = strPrinter
                        MsgBox(G_KOTPRINTER)
                    End If
                Next
            End If

            G_KITPrinterType(3) = di("printertype")
        End If
        di.Close()

        ' ''printer for normal report printing
        ErrMsg = "10044"
        cm1.CommandText = "select * from setprinter where computername='" & ThisComputerName & "' and printernumber = 5"
        di = cm1.ExecuteReader()
        If di.Read Then
            G_132COLPRINTER = Trim(di("PrinterName"))
            G_KITPrinterType(4) = di("printertype")
        End If
        di.Close()

        ' ''printer for printing cheques in buffet
        ErrMsg = "10045"
        cm1.CommandText = "select * from setprinter where computername='" & ThisComputerName & "' and printernumber = 6"
        di = cm1.ExecuteReader()
        If di.Read Then
            G_CHEQUEPRINTER = Trim(di("PrinterName"))
            G_KITPrinterType(5) = di("printertype")
        End If
        di.Close()
        Finally
            cn1.Dispose()
        End Try
        ' Reached only after the connection has been disposed, because an exception in the block
        ' skips everything below.
        ErrMsg = "10046"

        ' ''---------------------------------------Mail Password--------------------------------------------------
        ErrMsg = "10047"

        Dim dr1 As DataRow
        ' The mail password comes from row sno 22 of stdisd3 and is decrypted before it is stored
        ' in G_MailPW.
        dr1 = GetDR("select * from stdisd3 where sno=22", 0, 1000000)
        G_MailPW = PWO.Decrypt(dr1("isd").ToString, "YOUR_DECRYPTION_KEY")



        ' Both defaults are overwritten later from the settings row.
        G_Occupancy = CType("N", Char())
        G_SC_default = "N"c

        ' Comparing with 1 turns the stored number into a Boolean: 1 gives True and any other
        ' value gives False. The same pattern is used for the other "= 1" flags.
        G_12_24_Freeze = RSSETTING("g_12_24_freeze") = 1
        G_12_24_Index = RSSETTING("g_12_24_index")
        G_Disc_Allowed = RSSETTING("g_disc_allow")
        G_Early = RSSETTING("g_early")
        G_LTExemptionVisible = RSSETTING("g_ltexemptionvisible") = 1
        G_LTName = RSSETTING("g_ltname").ToString.Trim
        G_LTNameSh = RSSETTING("g_ltnamesh").ToString.Trim
        G_FinStart = RSSETTING("g_finstart")
        G_HeadOtherChgs = RSSETTING("G_HeadOtherChgs")
        G_TitleOtherChgs = RSSETTING("G_TitleOtherChgs")
        G_BillFormat2 = RSSETTING("G_BillFormat2")
        G_BillA5 = RSSETTING("G_BillA5")
        G_SupressRoomTypesInBills = RSSETTING("G_SupressRoomTypesInBills")
        G_Auto24Hour = RSSETTING("G_Auto24Hour")
        G_Auto24Start = RSSETTING("G_Auto24Start")
        G_Auto24End = RSSETTING("G_Auto24End")
        G_FoodCouponType = RSSETTING("G_FoodCouponType")
        G_SecondHalfCutOffTime = RSSETTING("G_SecondHalfCutOffTime")
        G_FirstHalfCutOffTime = RSSETTING("G_FirstHalfCutOffTime")
        G_ExpShow = RSSETTING("G_ExpShow")
        G_CashEntries = RSSETTING("G_CashEntries")
        G_12Noon = RSSETTING("g_12noon")
        G_12NoonSTR = RSSETTING("g_12noonstr")
        G_SCVAT = RSSETTING("g_scvat")
        G_BackupComputer = RSSETTING("G_BackupComputer")
        G_TaxSystem = RSSETTING("G_TaxSystem")
        G_ShRooms = RSSETTING("G_ShRooms")
        G_BillHeaderHeight = RSSETTING("G_BillHeaderHeight")
        G_Bno_Generation = RSSETTING("G_Bno_Generation")
        ' BnoIsEno keeps the bill number equal to the entry number, as the existing comment notes
        ' for guestmasterout.
        BnoIsEno = RSSETTING("BnoIsEno") '// the same bill number is kept in the guestmasterout
        G_KOTMerge = RSSETTING("G_KOTMerge")
        G_StoreMinus = RSSETTING("G_StoreMinus")
        G_KitRoff = RSSETTING("G_KitRoff")
        G_DisableSplDiscount = RSSETTING("G_DisableSplDiscount")
        G_Footer2 = RSSETTING("G_Footer2")
        G_IndicateServiceNo = RSSETTING("G_IndicateServiceNo")
        G_KOT_GuestSign = RSSETTING("G_KOT_GuestSign")
        G_PDAWatcher = RSSETTING("G_PDAWatcher")
        G_SCNettRent = RSSETTING("G_SCNettRent")
        G_GPDesignationwise = RSSETTING("G_GPDesignationwise")
        G_DonChangeReservationRent = RSSETTING("G_DonChangeReservationRent")
        G_BNQ_Printer = RSSETTING("G_BNQ_Printer")
        G_ConRent = RSSETTING("G_ConRent")
        G_FinAccount = RSSETTING("G_FinAccount")
        AllowCredit = RSSETTING("AllowCredit")
        G_AutoLogoutTime = RSSETTING("G_AutoLogoutTime")
        G_CashBox = RSSETTING("G_CashBox")
        G_LTonSc = RSSETTING("G_LTonSc")
        G_DefaultNationality = RSSETTING("G_DefaultNationality")
        G_ShowAllAc = RSSETTING("G_ShowAllAc")
        G_Guest_Card = RSSETTING("G_Guest_Card")
        G_PWControl = RSSETTING("G_PWControl")
        G_PWDays = RSSETTING("G_PWDays")
        G_Voucher_Eject = RSSETTING("G_Voucher_Eject")
        G_ChqPrinter = RSSETTING("G_ChqPrinter")
        G_DOSChqPrinter = RSSETTING("G_DOSChqPrinter")
        G_VouPrinter = RSSETTING("G_VouPrinter")
        G_Cform_Printer = RSSETTING("G_Cform_Printer")
        G_MISENo = RSSETTING("G_MISENo") = 1
        G_HalfDayPermit = RSSETTING("G_HalfDayPermit")
        G_LOGO = RSSETTING("G_LOGO")
        '// TELEPHONE SETTINGS
        G_TT_Printer = RSSETTING("G_TT_Printer")
        G_COMMNPrinter = RSSETTING("G_COMMNPrinter")
        ' A null G_AutoBillCode is passed through GiveNull with 0 as the fallback argument.
        G_AutoBillCode = GiveNull(RSSETTING("G_AutoBillCode"), 0, 0)
        G_AdvPrinter = RSSETTING("G_AdvPrinter")
        G_COPrinter = RSSETTING("G_COPrinter")
        G_FinalBillBackColor = RSSETTING("G_FinalBillBackColor")
        G_Res_Adv_Win = RSSETTING("resadvprinter")
        G_Juri = RSSETTING("G_Juri")

        G_EPBXWatcher = RSSETTING("G_EPBXWatcher")
        G_TentComputer = RSSETTING("G_TentComputer")
        G_MakeMyRoomComputer = RSSETTING("g_makemyroomcomputer")
        G_SCEnabled = RSSETTING("G_SCEnabled") = 1
        G_AutoSplDisc = RSSETTING("G_AutoSplDisc") = 1
        G_CIT_Excuse = RSSETTING("G_CIT_Excuse")
        G_COT_Excuse = RSSETTING("G_COT_Excuse")
        G_SC_LTRULES = RSSETTING("G_SC_LTRULES") = 1
        G_SC_AFTERDISC = RSSETTING("G_SC_AFTERDISC") = 1
        G_LTInclusive = RSSETTING("G_LTInclusive")
        G_AutoBillShow = RSSETTING("G_AutoBillShow")
        G_CouponPrinter = RSSETTING("G_CouponPrinter")
        G_SC_default = RSSETTING("G_SC_default")
        G_SC_Rate = RSSETTING("G_SC_Rate")
        ' With no service charge by default the rate is forced to 0. Because of Option Compare
        ' Text a stored "n" matches as well: default "N" with rate 10 leaves 0.
        If G_SC_default = "N" Then G_SC_Rate = 0
        G_TTMaster = RSSETTING("G_TTMaster")
        G_CallRate = RSSETTING("G_CallRate")
        G_PulseRate = RSSETTING("G_PulseRate")
        G_Phonetax = RSSETTING("G_Phonetax")
        G_HotelPhoneHandlingChgs = RSSETTING("G_HotelPhoneHandlingChgs")
        G_NewModelBill = RSSETTING("G_NewModelBill")
        G_PreprintedFinal = RSSETTING("G_PreprintedFinal")
        G_BillConsolidation = RSSETTING("G_BillConsolidation")

        G_FinalBIllUL = RSSETTING("G_FinalBIllUL")
        G_EpbxMenu = RSSETTING("G_EpbxMenu")
        G_CloseImmediate = RSSETTING("G_CloseImmediate")
        G_BillTime = RSSETTING("G_BillTime")
        ' Converts the stored occupancy value into a character array, replacing the "N" set
        ' earlier.
        G_Occupancy = CType(RSSETTING("G_Occupancy"), Char())
        G_PrintPaperType = RSSETTING("PaperType")
        G_STOREOUTLET = RSSETTING("G_STOREOUTLET")
        G_TTMaster = RSSETTING("G_TTMaster")
        G_FreeLimit = RSSETTING("G_FreeLimit")
        G_Cashier = Trim(RSSETTING("G_Cashier"))
        G_Bill_LH = RSSETTING("G_Bill_LH")
        G_FoodBillNarration = RSSETTING("FoodBillNarration")
        G_OccWings = RSSETTING("G_OccWings") = 1
        G_OccNew = RSSETTING("G_OccNew") = 1
        G_Passport_Compel = RSSETTING("G_Passport_Compel")
        G_Quick = RSSETTING("G_Quick")
        ' Wake-up and pickup computer names are passed through GiveNull with an empty-string
        ' fallback.
        G_WakeUpComputer = GiveNull(RSSETTING("G_WakeUpComputer"), "", 0)
        G_PickupComp = GiveNull(RSSETTING("G_PickupComp"), "", 0)

        G_Currency1 = RSSETTING("currency1")
        G_Currency2 = RSSETTING("currency2")
        G_ShortCurrency = RSSETTING("shortcurrency")
        D_Color = RSSETTING("D_Color")
        '//Printer Settings

        G_COPrinter = GetCatelog("frm_settings", 1, 0)
        ' Catalog entries 1 to 11 of frm_settings replace the printer, idle and logout values read
        ' from the settings row above, so these catalog entries win whenever both sources exist.
        G_AdvPrinter = GetCatelog("frm_settings", 2, 0)
        G_TT_Printer = GetCatelog("frm_settings", 3, 0)
        G_COMMNPrinter = GetCatelog("frm_settings", 4, 0)
        G_Cform_Printer = GetCatelog("frm_settings", 5, 0)
        G_VouPrinter = GetCatelog("frm_settings", 6, 0)
        G_ChqPrinter = GetCatelog("frm_settings", 7, 0)
        G_Res_Adv_Win = GetCatelog("frm_settings", 8, 0)
        G_BNQ_Printer = GetCatelog("frm_settings", 9, 0)
        G_IdleTime = GetCatelog("frm_settings", 10, 0)
        G_AutoLogoutTime = GetCatelog("frm_settings", 11, 0)

        ' A stored value of 1 becomes 10 for idle time and 5 for auto-logout; every other value is
        ' kept, so 1 gives 10 and 20 stays 20.
        G_IdleTime = IIf(G_IdleTime = 1, 10, G_IdleTime)
        G_AutoLogoutTime = IIf(G_AutoLogoutTime = 1, 5, G_AutoLogoutTime)
        ' Catalog entry 1007 of frm_setprinter sets the Epson USB flag.
        G_EpsonUSB = GetCatelog("frm_setprinter", 1007, 0)

        Dim lcid As Integer, strSDate As String
        strSDate = "dd/MM/yyyy"
        ' Changes the system default locale, not only this process, so other programs on the
        ' machine see the new formats.
        lcid = Win32API.GetSystemDefaultLCID()
        ErrMsg = "1005"
        ' Locale item 20 is the currency symbol, set to the short currency name from the settings
        ' row; each change is followed by a WM_SETTINGCHANGE (&H1A) broadcast to all top-level
        ' windows (&HFFFF) so running programs reload it.
        Win32API.SetLocaleInfo(lcid, 20, G_ShortCurrency)
        Win32API.PostMessage(&HFFFF, &H1A, 0, 0)

        ' Locale item 14 sets the decimal separator to ".", and item 31 sets the short date format
        ' to dd/MM/yyyy, so 5 March prints as 05/03 followed by the four-digit year.
        Win32API.SetLocaleInfo(lcid, 14, ".")
        Win32API.PostMessage(&HFFFF, &H1A, 0, 0)
        Win32API.SetLocaleInfo(lcid, 31, strSDate)
        Win32API.PostMessage(&HFFFF, &H1A, 0, 0)
    End Sub
End Module
