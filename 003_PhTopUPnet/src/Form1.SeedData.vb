' Seeds and refreshes the database's reference data: chart-of-accounts rows, GL flag rows,
' access-log categories and form colour schemes. MakeChart feeds a fixed account list through
' UpDtChart, which inserts missing accounts, rewrites accounts whose stored description differs,
' and runs spcu for each account it touched. IsField and IsTable answer schema questions against
' either the main or the images connection string and log what the caller is about to add. Most
' statements are built into the shared SQL field and then run by GetDR or ExecuteSQL, so SQL must
' be assigned immediately before each of those calls.
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Descriptions are padded to a common width only for readability; UpDtChart trims and
    ''' uppercases them, so padding never affects what is stored or compared. Account numbers are
    ''' the keys, so adding an account needs a number not used below. Editing only the flag, group,
    ''' permit or other columns of an existing entry here has no effect on the database, because
    ''' UpDtChart rewrites a row only when its description differs.
    ''' </summary>
    Public Sub MakeChart()
        ' Argument order is account number, description, flag, tdno, asset, onac, grp, permit.
        UpDtChart(1, "CASH                                              ", 1, 0, " ", " ", 2, "Y")
        UpDtChart(2, "NEWS PAPERS AND PERIODICALS-                      ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(3, "F&B VEGETABLES                                    ", 37, 0, " ", " ", 7, "Y")
        UpDtChart(4, "F&B MILK AND MILK PRODUCTS                        ", 37, 0, " ", " ", 7, "Y")
        UpDtChart(5, "F&B NON VEG. ITEMS                                ", 37, 0, " ", " ", 7, "Y")
        UpDtChart(6, "F&B COLD DRINK & MIN. WATER                       ", 37, 0, " ", " ", 7, "Y")
        UpDtChart(7, "F&B BREAD BUTTER CREAM ETC                        ", 37, 0, " ", " ", 7, "Y")
        UpDtChart(8, "F&B GAS COAL & FUEL                               ", 37, 0, " ", " ", 7, "Y")
        UpDtChart(9, "SALES A/C BANQUET                                 ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(10, "BANQUET EXPENSES                                  ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(11, "PROFESSIONAL CHARGES                              ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(12, "LEGAL EXPENSES                                    ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(13, "DISCOUNT ON ROOM RENT SALES                       ", 4, 0, " ", " ", 7, "N")
        UpDtChart(14, "DISCOUNT ON RESTAURANT SALES                      ", 4, 0, " ", " ", 7, "N")
        UpDtChart(15, "SALES A/C ROOM RENT TAXABLE                       ", 31, 0, " ", " ", 7, "N")
        UpDtChart(16, "SALES A/C RESTAURANT                              ", 31, 0, " ", " ", 7, "N")
        UpDtChart(17, "SALES A/C MINI BAR                                ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(18, "SALES A/C OTHER CHARGES                           ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(19, "SALES A/C LAUNDRY                                 ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(20, "SALES A/C TELEPHONE LOCAL CALL                    ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(21, "SALES A/C TELEPHONE STD                           ", 20, 0, " ", " ", 7, "Y")
        ' Accounts 22 and 23 are the only entries with a nonzero tdno and non-blank asset and onac
        ' values.
        UpDtChart(22, "CREDIT CARD CONTROL ACCOUNT                       ", 22, 1, "D", "S", 2, "Y")
        UpDtChart(23, "BILLS RECEIVABLE ACCOUNT                          ", 3, 2, "D", "O", 2, "Y")
        UpDtChart(24, "ROOM SERVICE A/C RECEIVABLE                       ", 3, 0, " ", " ", 11, "Y")
        UpDtChart(25, "HOTEL ACCOUNT CREDIT A/C                          ", 3, 0, " ", " ", 2, "Y")
        UpDtChart(26, "FREE FOOD UNDER PACKAGE RENT OFFERS               ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(27, "DISCOUNT ON LAUNDRY SERVICE                       ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(28, "DISCOUNT ROUND OFF                                ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(29, "HOUSE-KEEPING ITEMS EXPENSES                      ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(30, "DISCOUNT ON LOCAL CALLS                           ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(31, "MISCELLANEOUS EXPENSES                            ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(32, "MISCELLANEOUS INCOME                              ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(33, "KITCHEN EXPENSES -                                ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(34, "COMPUTER MAINTENANCE EXPENSES                     ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(35, "STATIONERIES EXPENSES                             ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(36, "PRINTING EXPENSES                                 ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(37, "CASUAL WAGES EXPENSES                             ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(38, "MAINTENANCE GENERATOR EXPENSES                    ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(39, "MAINTENANCE LIFT ELEVATOR EXPENSES                ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(40, "DIESEL GENERATOR EXPENSES                         ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(41, "CROCKERY & CUTLERIES EXPENSES                     ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(42, "UNIFORMS EXPENSES                                 ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(43, "ADVERTISEMENT EXPENSES                            ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(44, "F&B GROCERY                                       ", 37, 0, " ", " ", 7, "Y")
        UpDtChart(45, "PROVIDENT FUND EXPENSES                           ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(46, "CHEQUES/DDS RECD.FOR COLLECTION                   ", 22, 0, " ", " ", 11, "Y")
        UpDtChart(47, "LUXURY TAX A/C                                    ", 23, 0, " ", " ", 3, "N")
        UpDtChart(48, "DISCOUNT ON STD CALLS                             ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(49, "SERVICE CHARGES INCOME                            ", 20, 0, " ", " ", 7, "N")
        UpDtChart(50, "ADVANCE AGAINST ROOM BILLS                        ", 13, 0, " ", " ", 3, "Y")
        UpDtChart(51, "PETTY CASH                                        ", 1, 0, " ", " ", 2, "Y")
        UpDtChart(52, "PROFIT & LOSS ACCOUNT OF LAST YEAR                ", 16, 0, " ", " ", 1, "Y")
        UpDtChart(53, "DIESEL BOILERS EXPENSES                           ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(54, "SALE TAX PAID (ON PURCHASE ITEMS)                 ", 23, 0, " ", " ", 3, "Y")
        UpDtChart(55, "SALE TAX A/C ON RESTAURANT                        ", 23, 0, " ", " ", 3, "N")
        UpDtChart(56, "ADVANCE RECEIVED AGAINST RESERVATIONS             ", 13, 0, " ", " ", 3, "Y")
        UpDtChart(57, "CANCELLATION CHARGES INCOME                       ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(58, "OTHER SERVICES INCOME                             ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(59, "DISCOUNT ON PURCHASE INCOME                       ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(60, "OTHER CHARGES CARTAGE ON PURCHASE EXPENSES        ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(61, "SERVICE TAX A/C                                   ", 23, 0, " ", " ", 3, "Y")
        UpDtChart(62, "DISCOUNT ON TT CHALANS                            ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(63, "DISCOUNT SPECIAL ON CHECKOUT BILLS                ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(64, "STOCK-IN-HAND                                     ", 11, 0, " ", " ", 6, "Y")
        UpDtChart(65, "OPENING STOCK                                     ", 30, 0, " ", " ", 7, "Y")
        UpDtChart(66, "CLOSING STOCK                                     ", 36, 0, " ", " ", 7, "Y")
        UpDtChart(67, "GUESTS LIABILITY FOR OTHER ROOM BILLS             ", 3, 0, " ", " ", 2, "Y")
        UpDtChart(68, "SUSPENSE ACCOUNT-FOR CREDIT BILLS                 ", 13, 0, " ", " ", 3, "Y")
        UpDtChart(69, "ADVANCE RECEIVED AGAINST BANQUET BOOKING          ", 13, 0, " ", " ", 11, "Y")
        UpDtChart(70, "SALES A/C BANQUET MISCELLANEOUS ITEMS             ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(71, "DISCOUNT ON BANQUET                               ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(72, "SERVICE TAX A/C ON BANQUET SALES                  ", 23, 0, " ", " ", 3, "Y")
        UpDtChart(73, "INTERNET RESERVATION CR.CARD CONTROL A/C          ", 22, 0, " ", " ", 11, "Y")
        UpDtChart(74, "COMMISSION PAID EXPENSES                          ", 4, 0, " ", " ", 7, "Y")
        UpDtChart(75, "SERVICE TAX A/C ON ROOM RENT                      ", 23, 0, " ", " ", 3, "Y")
        UpDtChart(76, "CESS TAX A/C ON ROOM RENT                         ", 23, 0, " ", " ", 3, "Y")
        UpDtChart(77, "SERVICE TAX A/C ON RESTAURANT SALE                ", 23, 0, " ", " ", 3, "Y")
        UpDtChart(78, "CESS TAX A/C ON SERVICE TAX ON RESTAURANT SALE    ", 23, 0, " ", " ", 3, "Y")
        UpDtChart(79, "MISCELLANEOUS CHARGES INCOME                      ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(80, "SALES A/C ROOM RENT NON TAXABLE                   ", 31, 0, " ", " ", 7, "Y")
        UpDtChart(81, "SALES A/C ROOM RENT LT 3%                         ", 31, 0, " ", " ", 7, "Y")
        UpDtChart(82, "SERVICE TAX A/C ON BANQUET FOOD SALES             ", 23, 0, " ", " ", 3, "Y")
        UpDtChart(83, "SALE TAX A/C ON BANQUET FOOD SALES                ", 23, 0, " ", " ", 3, "Y")
        UpDtChart(84, "SALES A/C BANQUET FOOD SALES                      ", 20, 0, " ", " ", 7, "Y")
        UpDtChart(85, "LUXURY TAX A/C ON BANQUET SALES                   ", 23, 0, " ", " ", 3, "Y")
        ' From account 86 on, asset and/or onac are passed as empty strings rather than a single
        ' space; they are stored as given, so these rows differ from the earlier ones in those
        ' columns.
        UpDtChart(86, "CESS TAX A/C ON BANQUET SALES                     ", 23, 0, "", " ", 3, "Y")
        UpDtChart(87, "CESS TAX A/C ON BANQUET FOOD SALES                ", 23, 0, "", "", 3, "Y")
        UpDtChart(88, "CESS TAX A/C ON CAB BOOKING                       ", 23, 0, "", "", 3, "Y")
        UpDtChart(89, "CESS TAX A/C ON TICKET BOOKING                    ", 23, 0, "", "", 3, "Y")
        UpDtChart(90, "CESS TAX A/C ON PACKAGE TOURS                     ", 23, 0, "", "", 3, "Y")
        UpDtChart(91, "CESS TAX A/C ON HOTEL BOOKING                     ", 23, 0, "", "", 3, "Y")
        UpDtChart(92, "KKC TAX A/C ON ROOM RENT                          ", 23, 0, "", "", 3, "Y")
        UpDtChart(93, "KKC TAX A/C ON SERVICE A                          ", 23, 0, "", "", 3, "Y")
        UpDtChart(94, "KKC TAX A/C ON BANQUET SALES                      ", 23, 0, "", "", 3, "Y")
        UpDtChart(95, "PACKING CHARGES INCOME                            ", 20, 0, "", "", 7, "Y")
        UpDtChart(96, "KKC TAX A/C ON BANQUET FOOD SALES                 ", 23, 0, "", "", 3, "Y")
        UpDtChart(97, "SALES A/C-EXTRA BED CHARGES (UNDER BUNDLE SERVICE)", 31, 0, "", "", 7, "Y")
        UpDtChart(98, "GST ON EXTRA BED CHARGES                          ", 23, 0, "", "", 3, "Y")
        UpDtChart(99, "SALES A/C-FOOD CHARGES (UNDER BUNDLE SERVICE)     ", 31, 0, "", "", 7, "Y")
        UpDtChart(100, "GST ON FOOD PACKAGES (UNDER BUNDLED SERVICE)     ", 23, 0, "", "", 3, "Y")
        ' Mixed-case descriptions such as this one are stored in upper case, since UpDtChart
        ' uppercases Desc before inserting or comparing.
        UpDtChart(101, "OTA Commission Payment                           ", 59, 0, "", "", 7, "Y")
        UpDtChart(102, "ITC GST ON OTA Commission Paid                   ", 23, 0, "", "", 3, "Y")
        UpDtChart(103, "TCS ON OTA Commission Paid (ASSET)               ", 23, 0, "", "", 3, "Y")
        UpDtChart(104, "TDS Payable (SYSTEM A/C.)                        ", 23, 0, "", "", 3, "Y")
        UpDtChart(105, "Input CGST A/C.                                  ", 23, 0, "", "", 3, "Y")
        UpDtChart(106, "Input SGST A/C.                                  ", 23, 0, "", "", 3, "Y")
        UpDtChart(107, "Input IGST A/C.                                  ", 23, 0, "", "", 3, "Y")
        UpDtChart(108, "CESS A/C (SYSTEM A/C)                            ", 23, 0, "", "", 3, "Y")
        UpDtChart(109, "Excise Duty (SYSTEM A/C)                         ", 23, 0, "", "", 3, "Y")
        UpDtChart(110, "TCS A/C (SYSTEM A/C)                             ", 23, 0, "", "", 3, "Y")
        UpDtChart(111, "TDS RECEIVABLE A/C.(SYSTEM A/C)                  ", 23, 0, "", "", 3, "Y")
        UpDtChart(112, "GST ON ROOM RENT (SYSTEM A/C)                    ", 23, 0, "", "", 3, "Y")
        UpDtChart(113, "GST ON CALSS (SYSTEM A/C)                        ", 23, 0, "", "", 3, "Y")
        UpDtChart(114, "GST ON OTHER CHARGES (SYSTEM A/C)                ", 23, 0, "", "", 3, "Y")
        UpDtChart(115, "GST ON FOOD                                      ", 23, 0, "", "", 3, "Y")
        UpDtChart(116, "GST 18%                                          ", 23, 0, "", "", 3, "Y")
        UpDtChart(117, "DIFF. IN OPENING BALANCE (SYSTEM)                ", 22, 0, "", "", 11, "Y")
    End Sub
    ''' <summary>
    ''' Makes sure account Actum exists in chart with this description, using two SQL batches
    ''' (insert-if-missing, then update-if-description-differs), then logs the change and runs spcu
    ''' for that account when either batch changed a row.
    ''' </summary>
    Public Sub UpDtChart(ByVal Actum As Integer, ByVal Desc As String, ByVal Flag As Integer, ByVal Tdno As Integer, ByVal Asset As String, ByVal Onac As String, ByVal Grp As Integer, ByVal Permit As String)
        ' adds or updates an entry of the chart table (code,desc)
        ' when an entry is added or its description changes, spcu is run for that account

        NeedSPCU = False
        ' Normalising here matters for the update test below, which compares against the stored
        ' description trimmed and uppercased; e.g. "CASH" followed by 46 spaces becomes "CASH" and
        ' matches a stored "CASH".
        Desc = Desc.Trim.ToUpper
        'IF ADD CHART
        SQL = "SET NOCOUNT ON " +
        "if not exists(select * from chart where cgp_actno=" & Actum & ") " +
        "begin " +
        "insert into chart values(" & Actum & ",'" & Replace(UCase(Desc), "'", "''") & "'," & Flag & "," & Tdno & ",'" & Replace(Asset, "'", "''") & "','" & Replace(Onac, "'", "''") & "'," & Grp & ",'" & Replace(Permit, "'", "''") & "') " +
        "select cnt=1  end else  select cnt=0 " +
        "if @@error<>0 raiserror('Error in inserting into Chart',16,-1)"
        ' The first batch returns cnt=1 when it inserted the row and cnt=0 when the account
        ' already existed. The insert lists no column names, so its eight values must stay in the
        ' table's column order.
        Dim DR As DataRow = GetDR(SQL)
        Dim LogColor As Color, Changed As Boolean
        ' Changed and LogColor start at their defaults (False, empty colour) and are only ever
        ' switched on, never back off.
        If DR("cnt") = 1 Then Changed = True : NeedSPCU = True : LogColor = Color.DarkGreen
        'IF UPDATE CHART
        SQL = "SET NOCOUNT ON " +
        "if exists(select * from chart where cgp_actno=" & Actum & " and UPPER(LTRIM(RTRIM(cgp_desc))) <> '" & Replace(Desc, "'", "''") & "') " +
        "begin " +
        "update chart set cgp_Desc='" & Replace(UCase(Desc), "'", "''") & "',flag=" & Flag & ",tdno=" & Tdno & ",asset='" & Replace(Asset, "'", "''") & "',onac='" & Replace(Onac, "'", "''") & "',grp=" & Grp & ",permit='" & Replace(Permit, "'", "''") & "' where cgp_actno=" & Actum & " " +
        "select cnt=1 end else select cnt=0 " +
        " if @@error<>0 raiserror('Error in inserting into Chart',16,-1)"
        ' The second batch fires only when the stored description differs from Desc. Right after
        ' an insert the two match, so a new row is never counted twice; an existing row whose
        ' description already matches returns cnt=0 even if its other columns differ from the
        ' arguments.
        DR = GetDR(SQL)
        ' The colour tells insert (dark green) apart from rewrite (rosy brown) in the log; both
        ' cannot happen in one call, so the colour is never overwritten.
        If DR("cnt") = 1 Then Changed = True : NeedSPCU = True : LogColor = Color.RosyBrown
        If Changed = True Then
            AddList("Updating Chart Entry " & Desc, LogColor)
            ' spcu runs once per changed account, with the account number as its only argument.
            SQL = "exec spcu " & Actum
            ExecuteSQL(0, 0)
        End If
        ' Lets the form repaint and process input between the many calls MakeChart makes in a row.
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Ensures glflag holds code mCode with this name, group and account type. Unlike UpDtChart it
    ''' logs nothing, runs no stored procedure, and always writes the values.
    ''' </summary>
    Public Sub UpDtGLFlag(ByVal mCode As Integer, ByVal DESC As String, ByVal grp As Integer, ByVal ATYPE As String)

        ' Insert only when the code is absent; the name is uppercased and single quotes are
        ' doubled so the values can sit inside SQL string literals.
        SQL = "if not exists(select * from glflag where code=" & mCode & ") " +
            "insert into GLFLAG (CODE,NAME,[GROUP],ACTTYPE) values(" & mCode & ",'" & Replace(UCase(DESC), "'", "''") & "'," & grp & ",'" & Replace(ATYPE, "'", "''") & "') " +
        "if @@error<>0 raiserror('Error in inserting into GLFLAG',16,-1)"

        ExecuteSQL(0, 0)

        ' This update runs whenever the code exists, including a row just inserted above, so it
        ' rewrites the same values in that case and overwrites any differing values otherwise.
        SQL = "if exists(select * from glflag where code=" & mCode & ")  update glflag set name='" & Replace(UCase(DESC), "'", "''") & "',[group]=" & grp & ",acttype='" & Replace(ATYPE, "'", "''") & "' where code=" & mCode & " " +
            " if @@error<>0 raiserror('Error in inserting into Chart',16,-1)"
        ExecuteSQL(0, 0)
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Registers each access-log category code with its label through acclog. The codes are sparse
    ''' (for example 8 is followed by 10, and 26 by 50), so a code is an identifier, not a position;
    ''' a new category needs a code not already used here.
    ''' </summary>
    Public Sub MakeAccLog()

        acclog(0, "Editing of Final Bill")
        acclog(1, "Deletion of Final Bill")
        acclog(2, "Service A - Edit Bill")
        acclog(3, "Service A - Deletion")
        acclog(4, "Service A - Mode Change")
        acclog(5, "Service B - Editing")
        acclog(6, "Service B - Deletion")
        acclog(7, "Service B - Mode change")
        acclog(8, "TT Chalan Deletion")
        acclog(10, "Advance Receipt Deletion/Editing")
        acclog(13, "Shofting of Room")
        acclog(14, "Proforma Bill Prinitng")
        acclog(15, "Deletion of Check-In Entry")
        acclog(16, "TKT Chalan Deletion")
        acclog(17, "TKT Chalan Editing")
        acclog(18, "On A/C Receipt Deletion")
        acclog(19, "TKT Chalan Revival")
        acclog(20, "TT Chalan Revival")
        acclog(21, "Reservations-Deleted")
        acclog(22, "Reservations-Editing")
        acclog(23, "Reservations-Cancellation")
        acclog(24, "Reservations-Advance Deletion")
        acclog(25, "On Account - Receipt Modified")
        acclog(26, "EXTRABED - Modified")
        acclog(50, "Pickup Taxi Sent")
        acclog(51, "TT Chalan Editing")
        acclog(70, "Guest Rent Details - Modified")
        acclog(71, "Guest Name,address Details - Modifed")
        acclog(80, "Banquet Related")
        acclog(90, "EPBX Starting/Stopping ")
        acclog(100, "Telephone Directory")
        acclog(101, "Granting Permission-Modified")
        acclog(102, "Client Company Details-Printing")
        acclog(103, "Food Coupon (One Stroke) Duplicates Issued")
        acclog(110, "Non Vouching on checkout (this is for debugging)")
        acclog(150, "Store-Purchase Bills Deletion")
        acclog(151, "Store-Purchase Bills Editing")
        acclog(152, "Store-Issue Chalan Deletion")
        acclog(153, "Store-Issue Chalan Editing")
        acclog(154, "Store-Adjustment chalan posted")
        acclog(155, "Store-Master Editing")
        acclog(175, "Group Details NO 2  Modified")
        acclog(200, "Billing 2 - Related")
        acclog(201, "Rent Editing during checkout")
        acclog(202, "Check-Out Method Modified")
        acclog(203, "Expected Departure Changed (Extended)")
        acclog(204, "Reserved Entry Rent modified during Chk-In process")
        acclog(251, "Acclog Initialisation")
        acclog(252, "Detach Financial Year")
        acclog(253, "Configuration Setting Changed")
        acclog(254, "KeyCard Creation/Deletion")
        acclog(255, "KeyCard One Time Card Creation")
        acclog(256, "FingerPrint Verification Skipped")
        acclog(257, "Guest Archieve Entry Deleted")
        acclog(258, "Bulk Edit GL Names-(Kiran)")
        acclog(300, "System Error")
        acclog(301, "Report Printing Try for protected Period")
        acclog(302, "Service Tax Table For Room Rent - Editing")
        acclog(400, "User Accounts - Deletion of User")
        acclog(401, "User Accounts - Editing of User Details")
        acclog(402, "Registered EMail Changed")
        acclog(501, "Running Order - KOT Item Editing - Before Billing")
        acclog(502, "Running Order - KOT Item Editing - After Billing")
        acclog(503, "Running Order - Item QTy Changing (Before Billing)")
        acclog(504, "Running Order - KOT Deletion - Before Billing")
        acclog(505, "Running Order - KOT Deletion - After Billing")
        acclog(506, "Running Order - Item Deletion - Before Billing")
        acclog(507, "Running Order - Item Deletion - After Billing")
        acclog(601, "Service C - Bill Deletion")
        acclog(602, "Service C - Item Deletion")
        acclog(901, "TourPackage - Edit")
        acclog(902, "TourPakcage - Delete")
        acclog(903, "TourPackage Itinerary Item Edit")
        acclog(904, "TourPackage Itinerary Item Delete")
        acclog(905, "TourPackage Advance Edit")
        acclog(906, "TourPackage Advance Delete")
    End Sub
    ''' <summary>
    ''' Returns True when the column exists and also when the table itself does not exist, so
    ''' callers that add a column on False skip tables that are missing. OPT 0 uses the main
    ''' connection string, any other value the images one; a nonzero Stopmsg suppresses the "Adding"
    ''' log line. Worked case: IsField("X", "NoSuchTable") gets cnt=1 from the first query and
    ''' returns True without opening a connection.
    ''' </summary>
    Public Function IsField(ByVal FieldName As String, ByVal TableName As String, Optional ByVal OPT As Integer = 0, Optional Stopmsg As Integer = 0) As Boolean

        ' Any table named DummySP, in any letter case, shows this message and then ends the
        ' application.
        If TableName.ToUpper = "DUMMYSP" Then MsgBox("DummySP can not be modified")
        If TableName.ToUpper = "DUMMYSP" Then Application.Exit()

        'Returns True if Field Exists Else False
        SQL = "if not exists (select * from sysobjects where name='" & Replace(TableName, "'", "''") & "') select cnt=1 else select cnt=0"

        ' Here cnt=1 means no object with that name exists, the reverse of the column query below.
        ' The name is matched against sysobjects without a type filter, so any object type with
        ' that name counts as existing.
        If GetDR(SQL, OPT)("cnt") = 1 Then Return True

        Dim CnStr As String
        ' The same OPT choice is passed to GetDR above, so both checks target the same database.
        If OPT = 0 Then CnStr = CnString Else CnStr = CnStrimages
        Try
            ' Table and column names are passed as parameters here rather than concatenated;
            ' object_id resolves the table name to the id that sys.columns is keyed by.
            SQL = "set nocount on declare @cnt tinyint if not exists (select * from sys.columns where object_id=object_id(@TableName)  and " +
                  "name=@FieldName) set @cnt=0 else set @cnt=1 set nocount off select cnt=@cnt"

            Using cn As New SqlConnection(CnStr)
                cn.Open()
                Dim cmd As New SqlCommand(SQL, cn)
                cmd.Parameters.AddWithValue("@TableName", TableName)
                cmd.Parameters.AddWithValue("@FieldName", FieldName)
                ' Returning from inside the Using block still disposes the connection, which also
                ' ends the reader.
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                If dr.Read Then
                    ' A missing column is logged as about to be added before False is returned.
                    If dr("cnt") = 0 Then
                        If Stopmsg = 0 Then AddList("Adding " & FieldName & " to " & TableName)
                        Return False
                    Else
                        Return True
                    End If
                End If
            End Using
        Catch ex As Exception
            ' Any query or connection error is logged and reported as False, the same answer as a
            ' missing column.
            AddList(ex.Message)
            Return False
        End Try
        ' Reached only when the query returns no row.
        Return False
    End Function
    ''' <summary>
    ''' Returns True when a user table with this name exists, False otherwise; False also logs a
    ''' "Creating Table" line, since callers create the table on that answer. OPT picks the
    ''' connection as in IsField.
    ''' </summary>
    Public Function IsTable(ByVal TableName As String, Optional ByVal OPT As Integer = 0) As Boolean
        'Returns True If Table Exists Else False
        If CheckBoxNewTable.Checked Then Return True

        Dim CnStr As String
        If OPT = 0 Then CnStr = CnString Else CnStr = CnStrimages
        Try
            SQL = " set nocount on " +
                  "declare @cnt tinyint " +
                  "if not exists(SELECT id FROM sysobjects WHERE name = @TableName and xtype='U' ) set @cnt=0 else set @cnt=1 " +
                  "set nocount off " +
                  "select cnt=@cnt"


            Using cn As New SqlConnection(CnStr)
                cn.Open()
                Dim cmd As New SqlCommand(SQL, cn)
                cmd.Parameters.AddWithValue("@TableName", TableName)
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                If dr.Read Then
                    If dr("cnt") = 0 Then
                        'Adding Table
                        AddList("Creating Table " & TableName, Color.DeepPink)
                        Return False
                    Else
                        Return True
                    End If
                End If
            End Using
        Catch ex As Exception
            ' A connection or query failure is logged and returned as False, which callers treat
            ' the same as a missing table.
            AddList(ex.Message)
            Return False
        End Try
        ' Reached only when the query returns no row.
        Return False
    End Function
    ''' <summary>
    ''' Builds a pipe-separated list of colour-scheme rows, each holding eight quoted "R,G,B"
    ''' strings, and inserts each row into colorform. Nothing checks what colorform already holds,
    ''' so each call inserts the full set of 30 rows again.
    ''' </summary>
    Public Sub UpdtColorForm()
        Dim FRM As String
        ' Each row ends with a pipe, including the last one, so rows can be appended or reordered
        ' without special-casing the end.
        FRM = "'128,128,128','255,255,206','255,255,0','255,255,255','0,0,99','0,0,99','255,255,0','0,0,0'|"

        FRM = FRM & "'247,222,66','239,247,239','24,28,255','255,255,255','33,49,66','128,210,0','0,0,0','0,0,0'|"

        'UserForms
        FRM = FRM & "'206,206,206','255,255,156','10,10,10','10,10,10','156,156,156','236,227,215','0,0,0','0,0,0'|"
        FRM = FRM & "'206,206,206','255,255,206','0,0,10','218,224,89','0,0,99','192,192,192','0,0,0','0,0,0'|"
        'Menu Forms
        FRM = FRM & "'107,173,214','198,222,239','0,0,10','255,255,255','0,115,189','107,173,214','0,0,0','0,0,0'|"
        FRM = FRM & "'255,186,0','255,156,49','0,0,10','10,10,10','255,99,49','233,188,26','0,0,0','0,0,0'|"
        FRM = FRM & "'206,99,156','255,206,206','0,0,10','10,10,10','206,206,255','206,99,214','0,0,0','0,0,0'|"
        FRM = FRM & "'255,206,206','206,156,206','0,0,10','10,10,10','206,99,156','206,148,156','0,0,0','0,0,0'|"
        FRM = FRM & "'206,156,0','206,206,156','0,0,10','10,10,10','156,206,49','203,108,40','0,0,0','0,0,0'|"
        FRM = FRM & "'181,214,24','231,255,82','0,0,10','10,10,10','148,181,0','148,181,0','0,0,0','0,0,0'|"
        FRM = FRM & "'90,99,99','247,247,255','255,255,255','10,10,10','148,181,0','148,181,0','0,0,0','0,0,0'|"
        'Dialogs
        FRM = FRM & "'224,146,224','247,247,255','0,0,10','10,10,10','0,214,115','0,214,115','0,0,0','0,0,0'|"
        'Message Dialog
        FRM = FRM & "'140,148,107','255,255,198','0,0,10','255,255,255','193,16,41','193,16,41','255,255,255','0,0,0'|"
        FRM = FRM & "'49,206,99','206,255,206','0,0,10','10,10,10','156,255,156','156,255,156','0,0,0','0,0,0'|"
        'View forms 
        FRM = FRM & "'206,206,206','255,255,206','0,0,10','255,255,255','0,0,99','0,0,99','255,255,255','0,0,0'|"
        FRM = FRM & "'204,153,0','255,222,0','255,255,255','255,255,255','0,102,102','0,102,102','255,255,255','0,0,0'|"
        FRM = FRM & "'140,199,57','166,221,232','0,0,10','255,255,255','8,93,173','252,197,255','0,0,0','0,0,0'|"
        FRM = FRM & "'254,132,2','135,226,147','0,0,10','10,10,10','175,234,170','175,234,170','0,0,0','0,0,0'|"
        FRM = FRM & "'247,232,71','224,198,128','0,0,0','255,255,255','118,68,69','187,157,69','0,0,0','0,0,0'|"
        FRM = FRM & "'133,151,49','157,175,114','255,255,255','255,255,255','86,96,71','86,96,71','255,255,255','0,0,0'|"
        FRM = FRM & "'237,244,245','120,154,159','0,0,10','255,255,255','5,7,80','120,154,159','0,0,0','0,0,0'|"
        FRM = FRM & "'255,202,245','235,154,159','0,0,10','255,255,255','186,46,80','244,173,214','0,0,0','0,0,0'|"
        FRM = FRM & "'221,247,6','71,198,89','0,0,10','255,255,255','15,112,80','163,218,67','0,0,0','0,0,0'|"
        FRM = FRM & "'214,156,8','231,214,74','0,0,10','10,10,10','132,165,90','132,165,90','0,0,0','0,0,0'|"
        FRM = FRM & "'99,82,66','255,236,156','255,255,255','10,10,10','198,181,156','198,181,156','0,0,0','0,0,0'|"
        FRM = FRM & "'206,206,206','247,247,255','0,0,10','10,10,10','148,181,0','148,181,0','0,0,0','0,0,0'|"
        FRM = FRM & "'206,206,206','255,255,0','0,0,10','255,255,255','99,99,99','99,99,99','255,255,255','0,0,0'|"

        FRM = FRM & "'236,233,216','255,255,255','0,0,10','0,0,0','236,233,216','220,222,232','0,0,0','0,0,0'|"

        FRM = FRM & "'255,222,49','255,200,60','0,0,10','10,10,10','239,239,239','239,239,239','0,0,0','0,0,0'|"
        FRM = FRM & "'133,130,0','102,167,167','0,0,128','10,10,10','206,235,251','206,235,251','0,0,128','0,0,0'|"

        ' The trailing pipe leaves an empty final element after Split; for example "a|b|" yields
        ' "a", "b" and "", giving two inserts.
        Dim Tmp() As String = Split(FRM, "|")
        For I As Integer = 0 To UBound(Tmp)
            ' Skips that empty trailing element and any blank rows.
            If Tmp(I).Trim <> "" Then
                ' Each element already contains eight comma-separated quoted values, so it is
                ' placed directly into the values list; colorform's columns must accept them in
                ' this order.
                SQL = "insert into colorform values(" & Tmp(I) & ")"
                ExecuteSQL(0, 0)
            End If
        Next

    End Sub
End Class
