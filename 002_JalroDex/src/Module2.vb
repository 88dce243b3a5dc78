' Runs SELECT statements against SQL Server into DataSet tables. ExecuteSQLDs opens a connection
' from CNString plus a timeout, refills the named table and reports whether it has rows, and GetDR
' wraps it to return just the first row. Both report errors with a message box when their flag is
' 0, and otherwise store the text in G_GeneralMessage.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Module Module2

    ''' <summary>
    ''' The timeout setting is appended directly to this string, so it must be empty or end with a
    ''' semicolon.
    ''' </summary>
    Public CNString As String                       ' Set by Login Form
    Public ConnectionTimeout As Integer = 600

    Public G_GeneralMessage As String               ' None Message box for General message parameter for ADODB functions

    Public Function GetDR(ByVal Str1 As String, Optional ByVal nod As Int32 = 0, Optional ByVal Cout As Int32 = 10000) As DataRow
        Try
            Dim V_DataSet As New DataSet
            ' Cout becomes the timeout argument, and an empty result and a failure both make GetDR
            ' return Nothing.
            If ExecuteSQLDs(V_DataSet, Str1, "rs", Cout, CShort(nod)) Then
                If V_DataSet.Tables("rs").Rows.Count > 0 Then
                    GetDR = V_DataSet.Tables("rs").Rows(0)
                Else
                    GetDR = Nothing
                End If
            Else
                GetDR = Nothing
            End If
        Catch ex As Exception
            If nod = 0 Then
                MsgBox(ex.Message)
            Else
                G_GeneralMessage = ex.Message
            End If
            GetDR = Nothing
        End Try
    End Function


    Public Function ExecuteSQLDs(ByVal DS As DataSet, _
                                  ByVal SQL As String, ByVal STR1 As String, Optional ByVal cout As Integer = 100000, Optional ByVal ErrDisplay As Int16 = 0) _
                                  As Boolean
        Dim tmpConnName As String = CNString
        ' Both branches write ConnectionTimeout's value, since the first runs only when cout
        ' equals it; for example, cout 100000 still gives connection timeout=600.
        If cout = ConnectionTimeout Then
            tmpConnName = CNString & "connection timeout=" & cout & ";"
        Else
            tmpConnName = CNString & "connection timeout=" & ConnectionTimeout & ";"
        End If
        Try
            Using cn As New SqlClient.SqlConnection(tmpConnName)
                cn.Open()
                Dim sqlad As New SqlClient.SqlDataAdapter(SQL, cn)
                sqlad.SelectCommand.CommandTimeout = ConnectionTimeout
                ' Emptying the old table's rows and columns first keeps a reused DataSet from
                ' mixing earlier results into this fill, and the table stays under the same name
                ' for Fill to reload.
                DSClear(DS, STR1)
                sqlad.Fill(DS, STR1)
                cn.Close()
            End Using

            Return (DS.Tables(STR1).Rows.Count > 0)
        Catch ex As Exception
            If ErrDisplay = 0 Then
                MsgBox(ex.Message)
            Else
                G_GeneralMessage = ex.Message
            End If
        End Try
        Return False
    End Function

    Public Sub DSClear(ByVal TDS As DataSet, ByVal TName As String)
        If TDS.Tables.Contains(TName) Then
            TDS.Tables(TName).Clear()
            TDS.Tables(TName).Columns.Clear()
            TDS.Tables(TName).Dispose()
        End If
    End Sub

End Module
