' Keeps e-invoice connection settings for each company in the einvoiceheader table, one row per
' company and slot, where the slot number (cno) is the position chosen in Combobox1 plus one. On
' load, the company list is bound to PbCombobox1 and Started is set. DOEnalbe then checks whether
' a row exists for the current company and slot, and enables Edit when one does or New when none
' does. Edit unlocks the fields and loads them through BEdit, and Update writes them back. New
' unlocks empty fields, and Save inserts them. Both finish in BCancel, which clears and locks the
' fields and runs DOEnalbe again.
Imports System.Data
Imports System.Data.DataSet
Imports System.IO.StringReader
Imports System.Data.SqlClient
Imports PowerReports
Imports PowerNPW.ReportGenerator
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Public Class Frm_einvoiceheader
    ''' <summary>
    ''' Holds the company rows in table "1", which is the data source of PbCombobox1.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Stays False until Load has bound the company list. DOEnalbe and the save handlers exit while
    ''' it is False, because setting Combobox1.SelectedIndex during Load raises the change event
    ''' before a company value can be read.
    ''' </summary>
    Dim Started As Boolean

    ''' <summary>
    ''' Doubles each single quote so that a value such as O'Neil becomes O''Neil and stays inside
    ''' the quoted literal of the SQL text built below.
    ''' </summary>
    Private Function SqlQuote(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' BCancel returns the form to browse mode. The closing DOEnalbe call overrides the Edit button
    ''' state set here, so Edit ends up disabled when no row exists.
    ''' </summary>
    Public Sub BCancel() 'set the form after saving / Cancel editing
        TBSource.Text = ""
        TBGSTIN.Text = ""
        TBUSERNAME.Text = ""
        TBPassword.Text = ""
        TBCustomerID.Text = ""

        TBAPIID.Text = ""
        TBAPISecret.Text = ""
        TBEncryption.Text = ""
        TBFormat.Text = ""
        TBType.Text = ""

        TBSource.Enabled = False
        TBGSTIN.Enabled = False
        TBUSERNAME.Enabled = False
        TBPassword.Enabled = False
        TBCustomerID.Enabled = False

        TBAPIID.Enabled = False
        TBAPISecret.Enabled = False
        TBEncryption.Enabled = False
        TBFormat.Enabled = False
        TBType.Enabled = False

        Combobox1.Enabled = True
        PbCombobox1.Enabled = True

        Buttonedit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        DOEnalbe()
    End Sub

    Public Sub BEdit() 'GET DATA FROM dB AND FILL CONTROLS
        ' With no slot selected there is no cno to look up.
        If Combobox1.SelectedIndex < 0 Then Exit Sub
        m_Company = CInt(PbCombobox1.SelectedValue)
        ' The key comes from the pickers, so the third slot with company 5 reads cno=3 and
        ' company=5. The row is used without a Nothing check; this is reached only through Edit,
        ' which DOEnalbe enables only after finding a row.
        Dim DR As DataRow = GetDR("select * from einvoiceheader where cno=" & (Combobox1.SelectedIndex + 1) & " and company=" & m_Company, 0, 1000000)
        TBSource.Text = CStr(GiveNull(DR("source"), "", 0))
        TBGSTIN.Text = CStr(GiveNull(DR("gstin"), "", 0))
        TBUSERNAME.Text = CStr(GiveNull(DR("username"), "", 0))
        TBPassword.Text = CStr(GiveNull(DR("password"), "", 0))
        TBCustomerID.Text = CStr(GiveNull(DR("customerid"), "", 0))

        TBAPIID.Text = CStr(GiveNull(DR("apiid"), "", 0))
        TBAPISecret.Text = CStr(GiveNull(DR("apisecret"), "", 0))
        TBEncryption.Text = CStr(GiveNull(DR("encryption"), "", 0))

        TBFormat.Text = CStr(GiveNull(DR("format"), "", 0))
        TBType.Text = CStr(GiveNull(DR("type"), "", 0))
        ' Only slots 3 and 4 show Format and Type with their labels. For other slots the values
        ' are still loaded and are written back by Update.
        Select Case Combobox1.SelectedIndex + 1
            Case 3, 4
                TBFormat.Visible = True
                TBType.Visible = True
                Label9.Visible = True
                Label10.Visible = True
            Case Else
                TBFormat.Visible = False
                TBType.Visible = False
                Label9.Visible = False
                Label10.Visible = False
        End Select
        TBSource.Focus()
    End Sub
    Public Sub BRefresh()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Frm_einvoiceheader_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_einvoiceheader_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Company names are displayed, and the COMPANY column supplies the value that CInt reads
        ' from SelectedValue.
        ExecuteSQLDs(DS, "SELECT * FROM COMPANY ORDER BY COMPANY", "1", 10000000, 0, "org")
        Dim DC As JalroDex.PBCombobox
        DC = PbCombobox1
        DC.DataSource = DS.Tables("1")
        DC.DisplayMember = "NAME"
        DC.ValueMember = "COMPANY"
        DC = Nothing
        ' Both pickers are set before Started becomes True, so their change handlers return
        ' without querying.
        SetIndex(PbCombobox1, 0)
        Combobox1.SelectedIndex = 0
        Started = True

        ' BCancel already ends with DOEnalbe, so the following call repeats the same lookup.
        BCancel()
        DOEnalbe()
    End Sub

    Private Sub Buttonedit_Click(sender As Object, e As EventArgs) Handles Buttonedit.Click
        ' Locking both pickers keeps the company and slot fixed, so Update targets the row that
        ' BEdit loaded.
        PbCombobox1.Enabled = False
        Combobox1.Enabled = False
        Buttonedit.Enabled = False
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        TBSource.Enabled = True
        TBGSTIN.Enabled = True
        TBUSERNAME.Enabled = True
        TBPassword.Enabled = True
        TBCustomerID.Enabled = True

        TBAPIID.Enabled = True
        TBAPISecret.Enabled = True
        TBEncryption.Enabled = True
        TBFormat.Enabled = True
        TBType.Enabled = True

        BEdit()
    End Sub

    Private Sub PbCombobox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PbCombobox1.SelectedIndexChanged
        DOEnalbe()
    End Sub

    Private Sub Combobox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combobox1.SelectedIndexChanged
        DOEnalbe()
    End Sub
    ''' <summary>
    ''' Picks the mode from whether a row exists. New is offered only when the lookup finds nothing,
    ''' so Save is not normally reachable for a pair that already has a row.
    ''' </summary>
    Public Sub DOEnalbe()
        If Not Started Then Exit Sub
        m_Company = CInt(PbCombobox1.SelectedValue)
        Dim M_DATAROW As DataRow
        M_DATAROW = GetDR("select * from einvoiceheader where company=" & m_Company & " and cno=" & Combobox1.SelectedIndex + 1, 0, 1000000)
        If Not IsNothing(M_DATAROW) Then
            Buttonedit.Enabled = True
            ButtonUpdate.Enabled = False
            ButtonNew.Enabled = False
            ButtonSave.Enabled = False
            ButtonRefresh.Enabled = True
            ButtonCancel.Enabled = False
        Else
            Buttonedit.Enabled = False
            ButtonUpdate.Enabled = False
            ButtonNew.Enabled = True
            ButtonSave.Enabled = False
            ButtonRefresh.Enabled = True
            ButtonCancel.Enabled = False
        End If
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        If Not Started Then Exit Sub

        m_Company = CInt(PbCombobox1.SelectedValue)

        Dim SQL As String
        ' Taken from the locked slot picker, so it matches the cno that BEdit read.
        Dim I As Integer = Combobox1.SelectedIndex + 1
        ' All ten fields are written back, including Format and Type even when they are hidden for
        ' this slot.
        SQL = "update einvoiceheader set source='" & SqlQuote(TBSource.Text) & "',gstin='" & SqlQuote(TBGSTIN.Text) & "',username='" & SqlQuote(TBUSERNAME.Text) & "',password='" & SqlQuote(TBPassword.Text) & "',customerid='" & SqlQuote(TBCustomerID.Text) & "',apiid='" & SqlQuote(TBAPIID.Text) & "',apisecret='" & SqlQuote(TBAPISecret.Text) & "',encryption='" & SqlQuote(TBEncryption.Text) & "',format='" & SqlQuote(TBFormat.Text) & "',type='" & SqlQuote(TBType.Text) & "' where company=" & m_Company & "and cno=" & I
        ExecuteSQL(SQL, 0, 999999999, "org")
        MsgBox("Updated Successfully")
        ' Clears and relocks the fields, and DOEnalbe re-enables Edit for the updated row.
        BCancel()
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        If Not Started Then Exit Sub

        m_Company = CInt(PbCombobox1.SelectedValue)

        Dim SQL As String, I As Integer
        I = Combobox1.SelectedIndex + 1
        ' Inserts with the same company and cno key that DOEnalbe and BEdit query, so after
        ' BCancel the new row is found and Edit is offered.
        SQL = "insert into einvoiceheader (company,cno,source,gstin,username,password,customerid,apiid,apisecret,encryption,format,type) values (" & m_Company & "," & I & ",'" & SqlQuote(TBSource.Text) & "','" & SqlQuote(TBGSTIN.Text) & "','" & SqlQuote(TBUSERNAME.Text) & "','" & SqlQuote(TBPassword.Text) & "','" & SqlQuote(TBCustomerID.Text) & "','" & SqlQuote(TBAPIID.Text) & "','" & SqlQuote(TBAPISecret.Text) & "','" & SqlQuote(TBEncryption.Text) & "','" & SqlQuote(TBFormat.Text) & "','" & SqlQuote(TBType.Text) & "')"
        ExecuteSQL(SQL, 0, 999999999, "org")
        MsgBox("Created Successfully")
        BCancel()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        BCancel()
    End Sub

    ''' <summary>
    ''' The pickers stay enabled in this mode. Changing either one runs DOEnalbe, which disables
    ''' Save and switches to New or Edit for the new selection.
    ''' </summary>
    Private Sub ButtonNew_Click(sender As Object, e As EventArgs) Handles ButtonNew.Click
        Buttonedit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonRefresh.Enabled = True
        ButtonCancel.Enabled = True
        TBSource.Enabled = True
        TBGSTIN.Enabled = True
        TBUSERNAME.Enabled = True
        TBPassword.Enabled = True
        TBCustomerID.Enabled = True

        TBAPIID.Enabled = True
        TBAPISecret.Enabled = True
        TBEncryption.Enabled = True
        TBFormat.Enabled = True
        TBType.Enabled = True

        TBSource.Focus()
    End Sub
End Class
