Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report window. Callers fill G_Cry and open it: CryNo picks the report, Crystr and
''' CryStr1..6 carry its SQL, CryPara1..7 its other values, CryTitle and CryCompany its title.
''' </summary>
Public Class Frm_Cry_ReportViewer

    Private Sub Frm_Cry_ReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        CRV1.ReportSource = MakeReport()
        ' The export button shows only when PWCheck1 allows it.
        CRV1.ShowExportButton = PWCheck1(401, 0, 0, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub Frm_Cry_ReportViewer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Callers set only the fields their report reads, so nothing of this report may be left
        ' for the next one.
        G_Cry = New G_CRY1
        ReportObj = Nothing
        ' A modal window is disposed once its ShowDialog has returned: disposed inside its own loop, Mono's loop waits
        ' for a quit message that may never come, and the program hangs.
        If Not Modal Then Me.Dispose()
    End Sub

    ' Load builds the report, so each report opens in a window of its own: the window is disposed once closed.
    Public Shadows Function ShowDialog() As DialogResult
        ShowDialog = MyBase.ShowDialog()
        Dispose()
    End Function

    ''' <summary>
    ''' A report the caller built itself (in CryPara1, CryPara4 or ReportObj) is shown as it is.
    ''' Otherwise the report class of CryNo gets a table for every SQL statement and data table the
    ''' caller gave, named Command, Command_1, ... in the order Crystr, CryStr1..6, CryPara1..7; the
    ''' other values become parameters of the same names, CryTitle and the company's name its
    ''' "title" and "coname" texts.
    ''' </summary>
    Public Function MakeReport() As ReportDocument
        Dim RPT As ReportDocument
        Dim DS As New DataSet
        Dim TableName As String
        Dim Names() As String = {"Crystr", "CryStr1", "CryStr2", "CryStr3", "CryStr4", "CryStr5", "CryStr6", "CryPara1", "CryPara2", "CryPara3", "CryPara4", "CryPara5", "CryPara6", "CryPara7"}
        Dim Values() As Object
        Dim Title As String = G_Cry.CryTitle

        If TypeOf ReportObj Is ReportDocument Then Return ReportObj
        If TypeOf G_Cry.CryPara1 Is ReportDocument Then Return G_Cry.CryPara1
        If TypeOf G_Cry.CryPara4 Is ReportDocument Then Return G_Cry.CryPara4

        With G_Cry
            Values = New Object() {.Crystr, .CryStr1, .CryStr2, .CryStr3, .CryStr4, .CryStr5, .CryStr6, .CryPara1, .CryPara2, .CryPara3, .CryPara4, .CryPara5, .CryPara6, .CryPara7}
        End With
        ' These reports take their rows from elsewhere than G_Cry.
        Select Case G_Cry.CryNo
            Case 3
                ExecuteSQLDs(DS, G_Cry_Saletax(0), "Command")
            Case 4
                ExecuteSQLDs(DS, G_F12(0), "Command")
                Title = G_F12(1)
            Case 27
                If TypeOf Frm_F12Total.DGV1.DataSource Is DataTable Then DS.Tables.Add(CType(Frm_F12Total.DGV1.DataSource, DataTable).Copy)
            Case 88
                FillByCtrlNo(DS, "select * from banquet where ctrlno=@ctrlno", G_Cry.CryPara1)
            Case 132
                FillByCtrlNo(DS, "select * from sptbrs where ctrlno=@ctrlno", G_Cry.CryPara1)
        End Select
        RPT = NewReport(G_Cry.CryNo)
        For I As Integer = 0 To Names.Length - 1
            TableName = "Command" & IIf(DS.Tables.Count = 0, "", "_" & DS.Tables.Count)
            If TypeOf Values(I) Is String AndAlso IsSQL(Values(I)) Then
                ExecuteSQLDs(DS, Values(I), TableName)
            ElseIf TypeOf Values(I) Is DataTable Then
                DS.Tables.Add(CType(Values(I), DataTable).Copy)
                DS.Tables(DS.Tables.Count - 1).TableName = TableName
            ElseIf TypeOf Values(I) Is IConvertible AndAlso Not IsNothing(Values(I)) AndAlso Values(I).ToString <> "" Then
                RPT.SetParameterValue(Names(I), Values(I))
            End If
        Next
        RPT.SetDataSource(DS)
        If Title <> "" Then CType(RPT.ReportDefinition.ReportObjects("title"), TextObject).Text = Title
        If G_Cry.CryCompany <> 0 Then CType(RPT.ReportDefinition.ReportObjects("coname"), TextObject).Text = GetCOName(G_Cry.CryCompany)
        Return RPT
    End Function

    ''' <summary>
    ''' The report class of CryNo; a plain report for the numbers whose layout has no class.
    ''' </summary>
    Function NewReport(ByVal CryNo As Integer) As ReportDocument
        Select Case CryNo
            Case 4 : Return New PowerReports.Cry_F12Sales
            Case 6 : Return New PowerReports.Cry_Advance
            Case 15 : Return New PowerReports.Cry_ExpARR
            Case 22 : Return New PowerReports.Cry_KOTWise
            Case 27 : Return New PowerReports.Cry_F12Total
            Case 51 : Return New PowerReports.Cry_ChalanBillA5
            Case 68 : Return New PowerReports.Cry_EPBXStatus
            Case 86 : Return New PowerReports.Cry_CHL_TAgent
            Case 112 : Return New PowerReports.CryAdvanceRegister
            Case 128 : Return New PowerReports.Cry_NOShow
            Case 301, 302 : Return New PowerReports.Cry_Itinerary
            Case 303 : Return New PowerReports.Cry_HotelVoucher
            Case Else : Return New ReportClass
        End Select
    End Function

    Function IsSQL(ByVal S As String) As Boolean
        S = S.TrimStart(" "c, "("c, vbCr, vbLf, vbTab).ToLower
        Return S.StartsWith("select ") Or S.StartsWith("exec ") Or S.StartsWith("declare ")
    End Function

    Sub FillByCtrlNo(ByVal DS As DataSet, ByVal SQL As String, ByVal CtrlNo As Object)
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter(SQL, CN)
            DA.SelectCommand.Parameters.AddWithValue("@ctrlno", CtrlNo)
            DA.Fill(DS, "Command")
        End Using
    End Sub
End Class
