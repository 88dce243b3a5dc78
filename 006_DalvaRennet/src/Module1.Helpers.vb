' Module1's shared helpers cover four jobs: opening a form inside the main MDI window, keeping
' per-computer settings, looking up a company's name and address, and checking how far back a user
' may see reports. Settings live in settingcatelog, keyed by computer name, form name and control
' number. GetCatelog and SetCatelog name the form the same way, through CatelogFormName, so a Form
' and its name string reach the same row. Option Compare Text makes string comparisons here
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Module Module1
    Public Sub LoadForm(ByVal Frm As Form)
        ' Only a form that is neither an MDI container nor already parented is attached, to the
        ' first open MDI container other than itself.
        If Not Frm.IsMdiContainer AndAlso IsNothing(Frm.MdiParent) Then
            For Each F As Form In Application.OpenForms
                If F.IsMdiContainer AndAlso Not F Is Frm Then Frm.MdiParent = F : Exit For
            Next
        End If
        Frm.Show()
        ' A minimized form is restored first so that bringing it to the front actually shows it.
        If Frm.WindowState = FormWindowState.Minimized Then Frm.WindowState = FormWindowState.Normal
        Frm.BringToFront()
        Frm.Activate()
    End Sub

    Private Function CatelogFormName(ByVal Frm As Object) As String
        If TypeOf Frm Is Form Then Return CType(Frm, Form).Name
        Return CStr(Frm)
    End Function

    Public Function GetCatelog(ByVal Frm As Object, ByVal ControlNo As Integer, Optional ByVal ValueType As Integer = 0) As Object
        Dim DR As DataRow = GetDRParams("select controlvalue,ccontrolvalue from settingcatelog where computername=@computername and formname=@formname and controlno=@controlno", _
            New SqlParameter("@computername", "" & ThisComputerName), New SqlParameter("@formname", CatelogFormName(Frm)), New SqlParameter("@controlno", ControlNo))
        ' ValueType 1 reads the text column, trimmed, or "" when no row exists; any other value
        ' reads the numeric column, or 0.
        If ValueType = 1 Then
            If IsNothing(DR) Then Return ""
            Return GiveNull(DR("ccontrolvalue"), "").ToString.Trim
        End If
        If IsNothing(DR) Then Return 0
        Return GiveNull(DR("controlvalue"), 0, 1)
    End Function

    Public Sub SetCatelog(ByVal Frm As Object, ByVal ControlNo As Integer, ByVal ControlValue As Object, Optional ByVal CControlValue As String = "NIL")
        ' The delete and insert run as one batch, so each key keeps a single row. ControlValue
        ' goes through Val, so "12abc" stores 12. The default "NIL", in any case, stores "".
        ExecuteSQLWithParams("delete from settingcatelog where computername=@computername and formname=@formname and controlno=@controlno " & _
            "insert into settingcatelog (formname,computername,controlno,controlvalue,ccontrolvalue) values (@formname,@computername,@controlno,@controlvalue,@ccontrolvalue)", _
            New SqlParameter("@computername", "" & ThisComputerName), New SqlParameter("@formname", CatelogFormName(Frm)), New SqlParameter("@controlno", ControlNo), _
            New SqlParameter("@controlvalue", CDec(Val(GiveNull(ControlValue, 0)))), New SqlParameter("@ccontrolvalue", IIf(CControlValue = "NIL", "", "" & CControlValue)))
    End Sub

    Public Function GetCOName(ByVal Company As Integer) As String
        Dim DR As DataRow = GetDRParams("select name from company where company=@company", New SqlParameter("@company", Company))
        If IsNothing(DR) Then Return ""
        Return GiveNull(DR("name"), "").ToString
    End Function

    Public Function GetCoADD(ByVal Company As Integer) As String
        Dim DR As DataRow = GetDRParams("select * from company where company=@company", New SqlParameter("@company", Company))
        If IsNothing(DR) Then Return ""
        Dim CoAdd As String = GiveNull(DR("name"), "").ToString.Trim
        ' Blank parts are skipped: name "A", add1 "B", add2 blank and city "C" give "A, B, C".
        For Each F As String In New String() {"add1", "add2", "add3", "city"}
            If GiveNull(DR(F), "").ToString.Trim <> "" Then CoAdd = CoAdd & ", " & DR(F).ToString.Trim
        Next
        Return CoAdd
    End Function

    Public Function ReportPermission(ByVal Frm As Form, ByVal ReportDate As Date, Optional ByVal NoMsg As Integer = 0) As Boolean
        ' An RDays of zero or less means no limit. With RDays 7, a date 8 days back is refused,
        ' while future dates pass.
        If User.RDays <= 0 Then Return True
        If DateDiff(DateInterval.Day, ReportDate, Today) <= User.RDays Then Return True
        If NoMsg = 0 Then MsgBox("Sorry..." & Trim(User.Name) & "! You may see reports of the last " & User.RDays & " days only", MsgBoxStyle.Critical, Frm.Text)
        Return False
    End Function

    Public Sub ACCLOG(ByVal Narration As String, ByVal TxnType As Integer, Optional ByVal Gno As Integer = 0)
        ExecuteSQLWithParams("insert into acclog (narration,gno,txntype) values (@narration,@gno,@txntype)", _
            New SqlParameter("@narration", "" & Narration), New SqlParameter("@gno", Gno), New SqlParameter("@txntype", TxnType))
    End Sub
End Module
