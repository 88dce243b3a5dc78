' Holds the connection strings and upgrade state of a form that runs SQL statements against one of
' two databases. Callers put a statement into the shared SQL field and then call ExecuteSQL.
' ExecuteSQL opens a new connection chosen by OPT, runs the statement without reading results, and
' closes the connection. DropConstraint follows that order: it builds a batch that finds and drops
' a column's default constraint, then passes it on with the same OPT. Depending on RErr, a failure
' is either handed to AddList or raised again as a numbered error.
Imports System.Data.SqlClient
Imports System.Security.Cryptography


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim CnStr1 As String
    ''' <summary>
    ''' ExecuteSQL uses CnString when OPT = 0 and CnStrimages for any other OPT.
    ''' </summary>
    Public CnString As String
    Public CnStrimages As String
    Dim CNSTRStore As String
    Public UserName As String
    Public PassWord As String
    Public NewVersion As Integer
    Public OldVersion As Integer
    Public G_Version As String
    Public MyVersion As String
    ''' <summary>
    ''' SQL carries the statement from the code that builds it to ExecuteSQL, and each new statement
    ''' overwrites the last one, so it must be set just before the call.
    ''' </summary>
    Dim SQL As String
    Dim FLName As String
    Dim TLName As String

    Public NeedSPCU As Boolean
    Public NeedServicepermissionUpdate As Boolean
    Public Need846Updation As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonConnect As System.Windows.Forms.Button
    Friend WithEvents ButtonUpGrade As System.Windows.Forms.Button
    Friend WithEvents ButtonVersion As System.Windows.Forms.Button
    Friend WithEvents LabelMessage As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFolder As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TBSerial As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelCB1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxNewTable As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxCloudbased As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Sub DropConstraint(ByVal tname As String, ByVal fname As String, Optional OPT As Integer = 0)
        SQL = " DECLARE @ConstraintName nvarchar(200) SELECT @ConstraintName = Name FROM SYS.DEFAULT_CONSTRAINTS WHERE PARENT_OBJECT_ID = OBJECT_ID('" & tname & "') AND PARENT_COLUMN_ID = (SELECT column_id FROM sys.columns WHERE(Name = N'" & fname & "' AND object_id = OBJECT_ID(N'" & tname & "'))) IF @ConstraintName IS NOT NULL EXEC('ALTER TABLE " & tname & " DROP CONSTRAINT ' + @ConstraintName)"
        ExecuteSQL(OPT)
    End Sub

    Sub ExecuteSQL(Optional ByVal OPT As Integer = 0, Optional ByVal RErr As Integer = 0)
        Dim _cnStr As String

        ' OPT = 0 selects CnString, while any other value, such as 1, selects CnStrimages.
        If OPT = 0 Then
            _cnStr = CnString
        Else
            _cnStr = CnStrimages
        End If

        Try
            Using cn As New SqlClient.SqlConnection(_cnStr)
                cn.Open()
                Dim cmd As New SqlClient.SqlCommand(SQL, cn)
                ' CommandTimeout is in seconds, so 20000 lets a slow statement run for about five
                ' and a half hours.
                cmd.CommandTimeout = 20000
                cmd.ExecuteNonQuery()
                cn.Close()
            End Using
        Catch ex As Exception
            ' With RErr = 0 the message goes to AddList and control returns normally to the
            ' caller. Otherwise Err.Raise throws again under number RErr with the original
            ' message, and the caller must handle it.
            If RErr = 0 Then
                AddList(ex.Message, Nothing)
            Else
                Err.Raise(RErr, , ex.Message)
            End If
        End Try
    End Sub
End Class
