' Runs a parameterized SELECT and returns its first row, or Nothing when there is none. The
' connection string is CnString with a connection timeout appended, so CnString must end in a
' separator, and ConnectionTimeOut also bounds the command. ExecuteSQLWithParams only forwards to
' ExecuteSQLParams.
Partial Module ModuleJALLELIN
    Public Function GetDRParams(ByVal sql As String, ByVal ParamArray params() As SqlClient.SqlParameter) As DataRow
        Dim DS As New DataSet
        Using cn As New SqlClient.SqlConnection(CnString & "connection timeout=" & ConnectionTimeOut & ";")
            Using da As New SqlClient.SqlDataAdapter(sql, cn)
                da.SelectCommand.CommandTimeout = ConnectionTimeOut
                da.SelectCommand.Parameters.AddRange(params)
                da.Fill(DS, "rs")
            End Using
        End Using
        If DS.Tables("rs").Rows.Count = 0 Then Return Nothing
        Return DS.Tables("rs").Rows(0)
    End Function
    Public Sub ExecuteSQLWithParams(ByVal sql As String, ByVal ParamArray params() As SqlClient.SqlParameter)
        ExecuteSQLParams(sql, params)
    End Sub
End Module
