' A payment-entry user control with six tab pages named tpcash, tprs, tbbr, glac, tpcrcd and
' tpcomp, one per payment mode. Setting mFY to a new value reloads three list controls from SQL
' Server through Getdata, using the connection string in CNSTRKP, so CNSTRKP has to be set first.
' StoreValues turns the selected tab and its inputs into MOP and the public detail properties, and
' ReSetValues does the reverse to put a saved payment back on screen. Key handlers move focus
' along the fields and hand off to the host's BTN on Enter and OBJ on Escape. Events pass tab,
' focus, account and room changes on to the host.
Imports System.Data.SqlClient
Public Class KITPayment
    Public Event TabChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event GLChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event ROOMChanged As EventHandler

    ''' <summary>
    ''' Raises ROOMChanged. PbList3_TextChanged1 calls this only after mGSTIN and mGSTINSPLIT are
    ''' refreshed, so handlers already see the new guest's values.
    ''' </summary>
    Protected Sub OnMyEvent(ByVal e As EventArgs)
        RaiseEvent ROOMChanged(Me, e)
    End Sub

    Private Sub KITPayment_GotFocus(sender As Object, e As EventArgs) Handles MyBase.GotFocus
        RaiseEvent GotFocus1(sender, e)
    End Sub

    ''' <summary>
    ''' Fills the control with the tab strip and splits its width among six headers. For example, a
    ''' width of 605 gives headers (605 - 5) / 6 = 100 pixels wide and 30 high. SplitContainer1 is
    ''' sized to match the glac page.
    ''' </summary>
    Private Sub KITPayment_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        TabControl1.Location = New Point(0, 0)
        TabControl1.Size = New Size(Me.Width, Me.Height)
        TabControl1.ItemSize = New Size((Me.Width - 5) / 6, 30)
        SplitContainer1.Size = New Size(GLAC.Width, GLAC.Height)
    End Sub

    ''' <summary>
    ''' Payment mode from 1 to 6. StoreValues sets it from the selected tab's name, and ReSetValues
    ''' reads it to pick the tab again.
    ''' </summary>
    Public Property MOP() As Integer
        Get
            Return _MOP
        End Get

        Set(ByVal value As Integer)
            _MOP = value
        End Set
    End Property
#Region "Common Properties"
    ''' <summary>
    ''' What these hold depends on MOP. For example, CRName is "YES"/"NO" in mode 2, the typed name
    ''' in mode 3, the account description in 4, the card name in 5 and the party name in 6.
    ''' </summary>
    Public Property GLACTNO() As Integer
        Get
            Return _GLACTNO
        End Get

        Set(ByVal value As Integer)
            _GLACTNO = value
        End Set
    End Property
    Public Property CRName() As String
        Get
            Return _CRName
        End Get
        Set(ByVal value As String)
            _CRName = value
        End Set
    End Property
    Public Property CRNum() As String
        Get
            Return _CRNum
        End Get
        Set(ByVal value As String)
            _CRNum = value
        End Set
    End Property
    Public Property CRType() As String
        Get
            Return _CRType
        End Get
        Set(ByVal value As String)
            _CRType = value
        End Set
    End Property
    Public Property mGNO() As Integer
        Get
            Return _mGNO
        End Get
        Set(ByVal value As Integer)
            _mGNO = value
        End Set
    End Property
    Public Property mRNo() As Integer
        Get
            Return _mRNo
        End Get
        Set(ByVal value As Integer)
            _mRNo = value
        End Set
    End Property
#End Region
    Private _MOP As Integer
    Private _GLACTNO As Integer
    Private _CRName As String
    Private _CRNum As String
    Private _CRType As String
    Private _mGNO As Integer
    Private _mRNo As Integer
    ''' <summary>
    ''' These are filled from the gstin column of the selected account row (PbList1) or guest row
    ''' (PbList3). Hosts can read them after GLChanged or ROOMChanged.
    ''' </summary>
    Public mGSTIN As String
    Public mGSTINSPLIT As String

    ''' <summary>
    ''' Case numbers are tab indexes, so reordering the tab pages in the designer means updating
    ''' these cases.
    ''' </summary>
    Public Sub SetFocus()
        Select Case TabControl1.SelectedIndex
            Case 0
                TBTenderAmt.Focus()
            Case 1
                PbList3.Focus()
            Case 2
                TBBRName.Focus()
            Case 3
                PbList1.TXTSelection.Focus()
            Case 4
                CRCardNo.Focus()
            Case 5
                PbList2.txtSelection.Focus()
        End Select
    End Sub

    Private mAmt1 As Decimal
    ''' <summary>
    ''' The setter recomputes TBBalance only when the amount actually changes, as tendered minus
    ''' due. For example, a tender of "500" and mAMT 420.5 shows "79.50". Val reads non-numeric
    ''' tender text as 0.
    ''' </summary>
    Public Property mAMT() As Decimal
        Get
            Return mAmt1
        End Get
        Set(ByVal value As Decimal)
            If value <> mAmt1 Then
                mAmt1 = value
                TBBalance.Text = Format(Val(TBTenderAmt.Text) - mAMT, "#0.00")
            End If
        End Set
    End Property

    Dim GLForm1 As Form
    ''' <summary>
    ''' Button1 shows this form modally. When it is Nothing, clicking does nothing.
    ''' </summary>
    Public Property GLForm() As Form
        Get
            Return GLForm1
        End Get
        Set(ByVal Value As Form)
            GLForm1 = Value
        End Set
    End Property

    Private mfy1 As Integer
    Private str1 As String
    Private OBJ1, BTN1 As Object

    ''' <summary>
    ''' OBJ and BTN are late-bound, and the key handlers call Focus on them. They must hold objects
    ''' with a Focus method before Enter or Escape is pressed in any field.
    ''' </summary>
    Public Property OBJ()
        Get
            Return OBJ1
        End Get
        Set(ByVal value)
            OBJ1 = value
        End Set
    End Property
    Public Property BTN()
        Get
            Return BTN1
        End Get
        Set(ByVal value)
            BTN1 = value
        End Set
    End Property

    ''' <summary>
    ''' The connection string used by Getdata, ExecuteSQLDs and Button5. Getdata hands it to each
    ''' list, so it must be set before mFY.
    ''' </summary>
    Public Property CNSTRKP() As String
        Get
            CNSTRKP = str1
        End Get
        Set(ByVal value As String)
            str1 = value
        End Set
    End Property

    ''' <summary>
    ''' A changed year triggers Getdata, which reloads the account list filtered on fy. Assigning
    ''' the same year again skips the reload. Any exception that escapes Getdata is ignored here.
    ''' </summary>
    Public Property mFY() As Integer
        Get
            mFY = mfy1
        End Get
        Set(ByVal value As Integer)
            If mfy1 <> value Then
                mfy1 = value
                Try
                    Call Getdata()
                Catch ex As Exception
                End Try
            End If
            mfy1 = value
        End Set
    End Property

    ''' <summary>
    ''' Gives each of the three lists a connection, a query, a display column and a value column,
    ''' then asks it to load. PbList1 lists the year's accounts, shown as the description wrapped in
    ''' dots (cgp_desc1) with cgp_actno as value. PbList2 lists parties by trimmed upper-case name,
    ''' with code as value. PbList3 lists rooms whose gno is nonzero, joined to guest details,
    ''' showing rnoa and keeping gno as value. An error shows a message box and skips the lists not
    ''' yet loaded. The function always returns Nothing.
    ''' </summary>
    Public Function Getdata()
        Dim ds1 As New DataSet
        Try
            With PbList1
                ' Of the three lists, only PbList1 is given ListBox1 as its word list.
                .LSTWords = ListBox1
                .CNSTR = CNSTRKP
                .SQL = "select *,'.'+cgp_desc+'.' cgp_desc1 from glprimld where fy = " & mFY & " order by cgp_Desc "
                .DPMember = "cgp_desc1"
                .VALMember = "cgp_actno"
                .GetData()
            End With

            With PbList2
                .CNSTR = CNSTRKP
                .SQL = "select code,name=rtrim(upper(name)) from comparty order by name"
                .DPMember = "name"
                .VALMember = "code"
                .GetData()
            End With

            With PbList3
                .CNSTR = CNSTRKP
                .SQL = "select room.rnoa,room.rno,room.gno,guest.CNO,guest.ENO,guest.CI_DATE,guest.CO_DATE,guest.GRNO,guest.FOODPLAN,guest.RENT,guest.DISCOUNT,guest.SC,guest.MALE,guest.FEMALE,guest.CHILD,guest.CI_TIME,guest.CO_TIME,guest.grpname,guest.grpcounter,guest.EXPECTEDDEP,guest.BNO,guest.userchkin,guest.userchkout,guest.reserve_ref,guest.reserve_adv,guest.reserve_adv_cno,guest.LT,guest.Slave,guest.Master,guest.company,guest.FP_details,guest.OMale,guest.arrivedfrom,guest.destination,guest.qcheck,guest.QNAME,guest.BRNO,guest.opentoall,guest.AUTOBILL,guest.AUTOAMT,guest.autoitem,guest.autoqty,guest.cistatus,guest.wustatus,guest.wutimeset,guest.Name,guest.Add1,guest.Add2,guest.Add3,guest.City,guest.State,guest.Phone,guest.fax,guest.email,guest.Address,guest.nationality,guest.PIN,guest.VoucherNo,guest.IDtype,guest.IDNo,guest.CarNo,guest.smssent,guest.SMSTIME,guest.tnxemailsent,guest.emailtime,guest.cardsissued,guest.FoodCoupon,guest.GI,guest.AllInclusive,guest.RentType1,guest.LTTYpe,guest.NettRent,guest.mktmgr,guest.NettRentExcludingST,guest.stopextra,guest.st,guest.noshow,guest.channel,guest.ischannel,guest.channelamt,guest.staahid,guest.channelexbed,guest.channelexbedok,guest.dobm,guest.dobd,guest.domm,guest.domd,guest.dobsmssent,guest.domsmssent,guest.dobemailsent,guest.domemailsent,guest.ExtraBedCharges,guest.inetsmssent,guest.inetemailsent,guest.porting,guest.gstin,guest.food,guest.extrabed,guest.repup,guest.stopservice,guest.gstinsplit,ROOM.RNO ROOMRNO from room left join guest on room.gno=guest.gno  where room.gno<>0order by room.rnoa"
                .DPMember = "rnoa"
                .VALMember = "gno"
                .GetData()
            End With
            CNString = CNSTRKP
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' After the designer setup, the first card type is preselected and both split containers are
    ''' docked to fill. Only SplitContainer2 is visible at first; Button3 and Button6 switch between
    ''' the two.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        CrCardType.SelectedIndex = 0
        SplitContainer2.Dock = DockStyle.Fill
        SplitContainer3.Dock = DockStyle.Fill
        SplitContainer3.Visible = False
        CNString = CNSTRKP
    End Sub

    ''' <summary>
    ''' The tab headers are owner-drawn by TabHeader1.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        TabHeader1(sender, e, TabControl1)
    End Sub
    Private Sub TabControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabControl1.MouseUp
    End Sub

    ''' <summary>
    ''' Forwards tab switches to the host, which can then call SetFocus or StoreValues.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        RaiseEvent TabChanged1(sender, e)
    End Sub

    ''' <summary>
    ''' Opens a connection, empties any table named STR1 in DS, refills it from SQL, and returns
    ''' True when at least one row came back. On error it shows the message and returns False.
    ''' </summary>
    Private Function ExecuteSQLDs(ByVal DS As DataSet, ByVal SQL As String, ByVal STR1 As String) As Boolean

        Try
            Using SQLCon As SqlConnection = New SqlConnection(CNSTRKP)
                SQLCon.Open()
                Dim sda As New SqlDataAdapter(SQL, SQLCon)
                Call DSClear(DS, STR1)
                sda.Fill(DS, STR1)
                SQLCon.Close()
            End Using
            Return DS.Tables(STR1).Rows.Count > 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Clears both rows and columns, so the next Fill rebuilds the table's schema from the new
    ''' query. If the table is absent, nothing happens.
    ''' </summary>
    Private Sub DSClear(ByVal TDS As DataSet, ByVal TName As String)

        If TDS.Tables.Contains(TName) Then
            TDS.Tables(TName).Clear()
            TDS.Tables(TName).Columns.Clear()
            TDS.Tables(TName).Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Every output is reset first, so details from an earlier mode never carry over. The tab name
    ''' is lower-cased before matching, and an unmatched name leaves MOP at its previous value. If a
    ''' step throws, the outputs keep whatever was assigned before the failure, and no message is
    ''' shown.
    ''' </summary>
    Public Sub StoreValues()
        GLACTNO = 0
        CRName = ""
        CRNum = ""
        CRType = ""
        mRNo = 0
        mGNO = 0

        Try
            Select Case TabControl1.SelectedTab.Name.ToLower
                Case "tpcash"
                    MOP = 1
                Case "tprs"
                    MOP = 2
                Case "tbbr"
                    MOP = 3
                Case "glac"
                    MOP = 4
                Case "tpcrcd"
                    MOP = 5
                Case "tpcomp"
                    MOP = 6
            End Select
            Select Case MOP
                ' Cash carries no details, so every output stays empty or zero.
                Case 1
                    GLACTNO = 0
                    CRName = ""
                    CRNum = ""
                    CRType = ""
                    mRNo = 0
                    mGNO = 0
                ' For the room mode, CRName stores the FFCheckBox state. The room number is looked
                ' up by the displayed rnoa text, and the guest number comes from the list's
                ' selected value.
                Case 2
                    GLACTNO = 0
                    CRName = IIf(FFCheckBox.Checked, "YES", "NO")
                    CRNum = ""
                    CRType = ""
                    Dim DR1 As DataRow
                    ' Single quotes in the room text are doubled so the value stays one SQL string
                    ' literal.
                    DR1 = GetDR("select rno from room where rnoa='" & PbList3.LSTWords.Text.Replace("'", "''") & "'", 0, 10000)
                    mRNo = DR1("rno")
                    mGNO = PbList3.LSTWords.SelectedValue
                Case 3
                    GLACTNO = 0
                    CRName = TBBRName.Text
                    CRNum = ""
                    CRType = ""
                    mRNo = 0
                    mGNO = 0
                ' The account number, description and gstin come from the current row of PbList1.
                ' The gstin is shown in TBGSTIN, and mGNO repeats the account number.
                Case 4
                    GLACTNO = PbList1.DRV("cgp_actno")
                    CRName = PbList1.DRV("cgp_Desc")
                    mGSTIN = PbList1.DRV("gstin")
                    TBGSTIN.Text = mGSTIN
                    CRNum = ""
                    CRType = ""
                    mRNo = 0
                    mGNO = GLACTNO
                ' The card mode copies the three card fields as typed.
                Case 5
                    GLACTNO = 0
                    CRName = CrCardName.Text
                    CRNum = CRCardNo.Text
                    CRType = CrCardType.Text
                    mRNo = 0
                    mGNO = 0
                Case 6
                    GLACTNO = 0
                    CRName = PbList2.txtSelection.Text
                    CRNum = ""
                    CRType = ""
                    mRNo = 0
                    mGNO = 0
            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores a saved payment by selecting the tab named for MOP and writing the stored values
    ''' back into its controls. An MOP outside 1 to 6 changes nothing. In mode 4, only the
    ''' description text is restored.
    ''' </summary>
    Public Sub ReSetValues()
        Try
            Select Case MOP
                Case 1
                    TabControl1.SelectedTab = TabControl1.TabPages("tpcash")
                Case 2
                    TabControl1.SelectedTab = TabControl1.TabPages("tprs")
                    ' Only "YES" checks the box; any other value, including an empty string,
                    ' unchecks it.
                    FFCheckBox.Checked = (CRName = "YES")
                    PbList2.txtSelection.Text = mRNo
                    PbList3.LSTWords.Text = mRNo
                    PbList3.LSTWords.SelectedValue = mGNO
                Case 3
                    TabControl1.SelectedTab = TabControl1.TabPages("tbbr")
                    TBBRName.Text = CRName
                Case 4
                    TabControl1.SelectedTab = TabControl1.TabPages("glac")
                    PbList1.TXTSelection.Text = CRName
                Case 5
                    TabControl1.SelectedTab = TabControl1.TabPages("tpcrcd")
                    CrCardName.Text = CRName
                    CRCardNo.Text = CRNum
                    CrCardType.Text = CRType
                Case 6
                    TabControl1.SelectedTab = TabControl1.TabPages("tpcomp")
                    PbList2.txtSelection.Text = CRName
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In the typed-name field, Enter moves to the host's button and Escape to the host's object.
    ''' </summary>
    Private Sub TbNumber1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBBRName.KeyDown
        If e.KeyCode = Keys.Enter Then BTN.Focus()
        If e.KeyCode = Keys.Escape Then OBJ.focus()
    End Sub

    ''' <summary>
    ''' Besides moving focus, every key press copies the current account row's gstin into mGSTIN and
    ''' TBGSTIN.
    ''' </summary>
    Private Sub PbList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbList1.KeyDown1
        If e.KeyCode = Keys.Enter Then BTN.Focus()
        If e.KeyCode = Keys.Escape Then OBJ.focus()
        mGSTIN = PbList1.DRV("gstin")
        TBGSTIN.Text = mGSTIN
    End Sub


    ''' <summary>
    ''' Cyan marks the focused card-number box, and LostFocus resets it to white.
    ''' </summary>
    Private Sub CRCardNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CRCardNo.GotFocus
        CRCardNo.BackColor = Color.Cyan
    End Sub

    ''' <summary>
    ''' Enter walks the card fields in order (number, name, type, then BTN), and Escape walks back;
    ''' from the number, Escape goes to OBJ.
    ''' </summary>
    Private Sub CRCardNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CRCardNo.KeyDown
        If e.KeyCode = Keys.Enter Then CrCardName.Focus()
        If e.KeyCode = Keys.Escape Then OBJ.focus()
    End Sub

    Private Sub CRCardNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CRCardNo.LostFocus
        CRCardNo.BackColor = Color.White
    End Sub

    Private Sub CRCardNo_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles CRCardNo.MaskInputRejected
    End Sub

    Private Sub CrCardName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardName.KeyDown
        If e.KeyCode = Keys.Enter Then CrCardType.Focus()
        If e.KeyCode = Keys.Escape Then CRCardNo.Focus()
    End Sub

    Private Sub CrCardType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardType.KeyDown
        If e.KeyCode = Keys.Enter Then BTN.Focus()
        If e.KeyCode = Keys.Escape Then CrCardName.Focus()
    End Sub

    Private Sub PbList2_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbList2.KeyDown1
        If e.KeyCode = Keys.Enter Then BTN.Focus()
        If e.KeyCode = Keys.Escape Then OBJ.focus()
    End Sub

    ''' <summary>
    ''' The dialog opens only when the host has assigned GLForm.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IsNothing(GLForm) Then GLForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Leaves the party-entry panel and returns focus to the account search box.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        SplitContainer3.Visible = False
        SplitContainer2.Visible = True
        PbList1.TXTSelection.Focus()
    End Sub

    ''' <summary>
    ''' Inserts the typed name as a new party using a parameter, then reloads PbList2 so the name
    ''' appears. The box is then cleared for the next entry. Only an exactly empty string is
    ''' rejected.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            If TBCompName.Text = "" Then
                MsgBox("Empty name not allowed") : Exit Sub
            End If
            Using SQLCon As SqlConnection = New SqlConnection(CNSTRKP)
                SQLCon.Open()
                Dim SQLCmd As New SqlCommand
                SQLCmd.Connection = SQLCon
                SQLCmd.CommandText = "insert into comparty (name) values (@name)"
                SQLCmd.Parameters.AddWithValue("@name", TBCompName.Text)
                SQLCmd.ExecuteNonQuery()
                SQLCon.Close()
            End Using
            PbList2.GetData()
            TBCompName.Text = ""
            TBCompName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the party list with the query Getdata set.
    ''' </summary>
    Public Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        PbList2.GetData()
    End Sub

    ''' <summary>
    ''' Opens the party-entry panel by swapping which split container is visible.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        SplitContainer3.Visible = True
        SplitContainer2.Visible = False
        TBCompName.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the account list with the query Getdata set.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        PbList1.GetData()
    End Sub

    Private Sub KITPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub KITPayment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    ''' <summary>
    ''' In the room list, Enter goes to FFCheckBox rather than straight to BTN, so the room mode
    ''' always passes through the check box.
    ''' </summary>
    Private Sub PbList3_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbList3.KeyDown1
        If e.KeyCode = Keys.Enter Then FFCheckBox.Focus()
        If e.KeyCode = Keys.Escape Then OBJ.focus()
    End Sub
    ''' <summary>
    ''' Looks up the company name for a guest through a subquery on guest.company. A guest number of
    ''' 0 returns an empty string without querying. On error, the exception text is returned in
    ''' place of a name, and the caller shows it in LabelCO.
    ''' </summary>
    Public Function GetClientCo(mGNO As Integer) As String
        Dim DR As DataRow
        Try
            If IIf(IsDBNull(mGNO), 0, mGNO) = 0 Then
                Return ""
            End If
            DR = GetDR("select name from gcompany where comno=(select company from guest where gno=" & mGNO & ")", 0, 10000)
            If IsNothing(DR) Then
                Return ""
            End If
            Return DR("name").ToString.Trim
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' On each room change, this handler reads the guest name and company, refreshes the current
    ''' row, copies the GST fields, and finally raises ROOMChanged.
    ''' </summary>
    Public Sub PbList3_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PbList3.TextChanged1
        LBLGuestName.Text = PbList3.DRV("name")
        LabelCO.Text = GetClientCo(PbList3.DRV("gno"))
        PbList3.RefreshDRV()
        mGSTIN = PbList3.DRV("gstin")
        mGSTINSPLIT = PbList3.DRV("gstinsplit")
        OnMyEvent(e)
    End Sub

    ''' <summary>
    ''' Draws one header. The selected tab uses its page's own back and fore colours; other tabs use
    ''' WhiteSmoke and Black. The fill is inset 4 pixels and narrowed by 10, so bounds at X 100 with
    ''' width 100 fill from 104 with width 90. The text is centred and dropped 2 pixels. Each brush
    ''' is disposed right after use.
    ''' </summary>
    Public Sub TabHeader1(ByVal sender As Object, ByVal e As DrawItemEventArgs, ByVal TabControl1 As TabControl)
        Dim g As Graphics = e.Graphics
        Dim TP As TabPage = TabControl1.TabPages(e.Index)

        Dim br As Brush
        Dim sf As StringFormat = New StringFormat
        Dim r As RectangleF = New RectangleF(e.Bounds.X, e.Bounds.Y + 2, e.Bounds.Width, e.Bounds.Height - 2)
        Dim r2 As Rectangle = e.Bounds

        sf.Alignment = StringAlignment.Center
        r2.Location = New Point(r2.X + 4, r2.Y)
        r2.Size = New Size(r2.Width - 10, r2.Height)
        Dim s As String = TP.Text

        If TabControl1.SelectedIndex = e.Index Then

            br = New SolidBrush(TP.BackColor)
            g.FillRectangle(br, r2)
            br.Dispose()
            br = New SolidBrush(TP.ForeColor)
            g.DrawString(s, TabControl1.Font, br, r, sf)
            br.Dispose()
        Else
            br = New SolidBrush(Color.WhiteSmoke) 'Backcolor
            g.FillRectangle(br, r2)
            br.Dispose()
            br = New SolidBrush(Color.Black) 'Forecolor
            g.DrawString(s, TabControl1.Font, br, r, sf)
            br.Dispose()
        End If
        sf.Dispose()
    End Sub

    Private Sub FFCheckBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FFCheckBox.GotFocus
        FFCheckBox.BackColor = Color.Cyan
    End Sub

    ''' <summary>
    ''' Enter goes to the host's button, and Escape returns to the room list.
    ''' </summary>
    Private Sub FFCheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FFCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then BTN.Focus()
        If e.KeyCode = Keys.Escape Then PbList3.Focus()
    End Sub

    Private Sub FFCheckBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FFCheckBox.LostFocus
        FFCheckBox.BackColor = Color.White
    End Sub

    Private Sub TBTenderAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBTenderAmt.KeyDown
        If e.KeyCode = Keys.Enter Then BTN.Focus()
        If e.KeyCode = Keys.Escape Then OBJ.focus()
    End Sub

    ''' <summary>
    ''' Uses the same formula as the mAMT setter, so the balance updates when either the tender or
    ''' the due amount changes.
    ''' </summary>
    Private Sub TBTenderAmt_TextChanged(sender As Object, e As EventArgs) Handles TBTenderAmt.TextChanged
        TBBalance.Text = Format(Val(TBTenderAmt.Text) - mAMT, "#0.00")
    End Sub

    ''' <summary>
    ''' Refreshes the current account row before reading gstin, then passes the list's sender on in
    ''' GLChanged.
    ''' </summary>
    Private Sub PbList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PbList1.TextChanged1
        PbList1.RefreshDRV()
        TBGSTIN.Text = PbList1.DRV("gstin")
        mGSTIN = PbList1.DRV("gstin")
        RaiseEvent GLChanged(sender, e)
    End Sub
End Class
