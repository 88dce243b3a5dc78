' Provides the lookups and helpers used when posting and printing restaurant or service bills
' against hotel guests and rooms. It looks up food plan labels, blocks service postings for guests
' flagged to stop service, and checks whether any waiter exists. It also sends kitchen bill
' printing to one of two printer paths, issues a per-group serial number for each day, and maps
' payment-mode codes to labels. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Module Module3
    Dim PHDup, PHCNO, GPHBNO As Integer
    Dim PD3 As New PrintDocument
    Dim pkCustomSize1 As New PaperSize("New Long Roll", G_KOTBillWidth, 2000)
    Dim PHCont As New DataSet

	Public Function GETFoodPlanname(ByVal mFP As Integer) As String
		Dim dr As DataRow
		dr = GetDR("select * from gfoodplan where plantype=" & mFP, 0, 1000000)
		If IsNothing(dr) Then
			Return ""
		Else
			' For example, name "Full Board" and description "All meals" give "Full Board(All
			' meals)".
			Return dr("name").ToString.Trim & "(" & dr("description").ToString.Trim & ")"
		End If
	End Function

	''' <summary>
	''' A nonzero room number takes precedence over the guest number; with both left at their
	''' defaults the check passes.
	''' </summary>
	Public Function CheckStopService(Optional ByVal mRNO As Integer = 0, Optional ByVal mGNO As String = "0") As Boolean
		Dim dr As DataRow
		If mRNO <> 0 Then
			dr = GetDR("select * from guest where gno=(select gno from room where rno=" & mRNO & ")", 0, 1000000)
			If Not IsNothing(dr) AndAlso dr("stopservice") = 1 Then
				MsgBox("You can not post the SERVICE BILLS to this room account" & vbCr & "Please Collect Direct from Guest", MsgBoxStyle.Critical, "Room No:" & mRNO)
				Return False
			End If
		ElseIf mGNO <> "0" Then
			dr = GetDR("select * from guest where gno=" & Val(mGNO), 0, 1000000)
			If Not IsNothing(dr) AndAlso dr("stopservice") = 1 Then
				Dim drRoom As DataRow = GetDR("select rno from room where gno=" & Val(mGNO), 0, 1000000)
				' The message caption falls back to an empty room number when no room row
				' references the guest.
				MsgBox("You can not post the SERVICE BILLS to this room account" & vbCr & "Please Collect Direct from Guest", MsgBoxStyle.Critical, "Room No:" & If(IsNothing(drRoom), "", drRoom("rno").ToString))
				Return False
			End If
		End If
		Return True
	End Function

	Public Function CheckWaiter() As Boolean
		Dim dr As DataRow
		' The query always returns exactly one row, so dr is never Nothing here.
		dr = GetDR("if exists (select * from waiter) select cnt=1 else select cnt=0", 0, 1000000)
		Return dr("cnt") = 1
	End Function
	Public Sub PrintKit(ByVal m_Bno As Object, Optional ByVal Dup As Short = 0, Optional ByVal addamt As Decimal = 0, Optional ByVal PrintKOTS As Short = 0, Optional ByVal KOTIntrim As Short = 0)
		' The arguments are stored in G_KITBILL before dispatch because the non-zero printer-type
		' path is called without them.
		G_KITBILL.BNo = m_Bno
		G_KITBILL.Dup = Dup
		G_KITBILL.AddAmt = addamt
		G_KITBILL.PrintKOTs = PrintKOTS
		G_KITBILL.KOTIntrim = KOTIntrim
		If G_KITPrinterType(2) = 0 Then
			PrintAutoCutDMP(m_Bno, Dup, addamt, PrintKOTS, KOTIntrim)
		Else
			G_KBNOEMail = 0
			Module3dotnet.printKitchenbill(0)
		End If
	End Sub


	Public Function GetKSNo(ByVal GRP As Integer, ByVal TxnDT As Date) As Integer
		' Serials are issued only for today's date; any other date returns 0 without touching
		' kitgrpsno.
		If DateDiff("d", Now, TxnDT) <> 0 Then
			Return 0
		End If
		Using sqlConn As New SqlConnection(CnString)
			sqlConn.Open()
			' The batch seeds a zero row for the group and day if none exists, increments it, then
			' reads it back, so the first call of a day returns 1 and the next returns 2.
			Dim cm As New SqlCommand("set nocount on " & _
									 "if not exists (select * from kitgrpsno where grp = " & GRP & " and datediff(d,txndt,'" & _
									 Format(TxnDT, "dd MMM yyyy") & "') = 0) insert into kitgrpsno (grp,txndt,sno) values (" & GRP & ",'" & _
									 Format(TxnDT, "dd MMM yyyy") & "',0) " & _
									 "update kitgrpsno set sno=sno+1 where grp=" & GRP & " and datediff(d,txndt,'" & _
									 Format(TxnDT, "dd MMM yyyy") & "')=0 set nocount off " & _
									 "select cnt=sno from kitgrpsno where grp=" & GRP & " and datediff(d,txndt,'" & _
									 Format(TxnDT, "dd MMM yyyy") & "')=0", sqlConn)
			Dim rdr As SqlDataReader = cm.ExecuteReader()
			If rdr.Read() Then
				Return rdr("cnt")
			End If
		End Using
		Return 0
	End Function
	Public Function MOPF(ByVal mmop, Optional ByVal split = "X") As String
		Dim mOS As String = ""
		' Codes outside 0–4 return an empty string.
		Select Case CInt(mmop)
			Case 0
				' Because of Option Compare Text, a split of "f" also yields "Complementary".
				mOS = IIf(split <> "F", "Cash Payment", "Complementary")
			Case 1
				mOS = "Credit Card"
			Case 2
				mOS = "DD/Cheque"
			Case 3
				mOS = "G/L Account"
			Case 4
				mOS = "Other Room A/C"
		End Select
		MOPF = mOS
		Return MOPF
	End Function

	Function GetNoStr(ByVal X As Object, ByVal m As Integer, Optional ByVal money As Integer = 0) As String
		' If a conversion fails, execution continues and the function returns the empty string.
		On Error Resume Next
		Dim mS As String = ""
		If money = 0 Then
			' Trim removes the leading sign space that Str puts before non-negative numbers.
			mS = padL(Trim(Str(X)), m, " ")
		Else
			' For example, 5 formats to "5.00" before padding.
			mS = padL(Trim(Format(X, "#0.00")), m, " ")
		End If
		Return mS
	End Function

End Module
