' On Button1's click, loads the createjson rows into a DataSet, serializes them as indented JSON,
' and appends a compactly serialized object of fixed GST fields.
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.Data.OleDb
Public Class Frm_test

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim Ds1 As New DataSet

        ModuleJALLELIN.ExecuteSQLDs(Ds1, "select * from createjson", "json", 10000000, 0, "org")
        Dim jArray As New JObject()
        jArray.Add("TaxSch", "GST")
        jArray.Add("SupTyp", "B2B")
        jArray.Add("RegRev", "Y")
        ' A Nothing value is serialized as JSON null.
        jArray.Add("EcmGstin", Nothing)
        jArray.Add("IgstOnIntra", "N")
        Dim sv As String = JsonConvert.SerializeObject(Ds1.Tables("json"), Formatting.Indented)

        Dim yourJson As String = JsonConvert.SerializeObject(jArray)
        ' The two JSON texts are joined directly, with no separator.
        sv = sv + yourJson
    End Sub
End Class
