''' <summary>
''' Extends a text box so it can refuse non-numeric keystrokes, limit decimal places, convert letter
''' case and change its colour by state. On focus, a flag in Tag is set so that the first key typed
''' at the start of the box replaces the whole text. onKeyPress filters keys, and onTextchanged
''' rewrites the case and then puts the caret back. NumOnly chooses between the two behaviours: case
''' is only rewritten when the box is not in numeric mode. When TextCase is None, the case rule
''' comes from an integer read at construction from a settings file in the application folder.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(System.Windows.Forms.Button), "J:\JalroDex\JalroDex\Resources\TBNumber.bmp")> _
Public Class TBNUmber

    Private PForm As Form
    Private G_AlphaSet1 As Integer '0-Proper case; 1-Upper; 2-As Typed

#Region "Properties"
    ''' <summary>
    ''' When True, onTextchanged does not raise the base TextChanged event; every key press sets it
    ''' back to False.
    ''' </summary>
    Private OnCh As Boolean
    Public Property Onchanged() As Boolean
        Get
            Return OnCh
        End Get
        Set(Value As Boolean)
            OnCh = Value
        End Set
    End Property

    ''' <summary>
    ''' Every member has the value 0 or 1. Any name equal to 1 turns on the digit filter in
    ''' onKeyPress and turns off case conversion; any name equal to 0 accepts all characters.
    ''' </summary>
    Public Enum Numonly1 As Short
        AcceptAllChars = 0
        AcceptNumbersOnly = 1
        Number = 1
        [Integer] = 1
        Num_Dec = 1
        SetDecimal = 1
        YES = 1
        Decimal1 = 1
        Decimal2 = 1
        [Long] = 1
        IncludeMinus = 1
        NUMBER_ONLY = 1
        Y_Y = 1
        NumAndDecimalOnly = 1
        Positive = 1
        NonZeroPositive = 1
        Num = 1
        Decreal1 = 1
        Ye = 1
        OnlyNum = 1
        AsInteger = 1
        AsNumeric = 1
        PositiveDecimal = 1
        ZeroPositive = 1
        NumericWithDot = 1
        BothSign = 1
        PrysonInt1 = 1
        [DECIMAL] = 1
        Deci = 1
        NumMinusPoint = 1
        YesNumOnly = 1
        NumAndDecimal = 1
        NumberOnly = 1
        NumericTrue = 1
        NJustNumbers = 1
        IntegerOnly = 1
        Numbers = 1
        NumericIncludingNegative = 1
        Numdecimals = 1
        onlyNumber = 1
        Positive_Including_Zero = 1
        NumOnly_y = 1
        Integer_Only = 1
        Text = 0
        NOTSET = 0
        One = 0
        Two = 0
        STRING_ALL = 0
        SetNormal = 0
        Open = 0
        NO = 0
        Numonly = 0
        NumericOnly = 0
        AlphaNumeric = 0
        All = 0
        Numeric = 0
        AsText = 0
        Any = 0
        TEXTBOX_ALLOWS_ALL_CHARACTERS = 0
        N_Y = 0
        NOTNumeric = 0
        Character = 0
        Number_Text = 0
        NumericAllChars = 0
        Null = 0
        Alpha_num = 0
        Neither = 0
        string_type = 0
        AllChars = 0
        Num_Neg = 0
        DONTCARE = 0
        Alphanumspace = 0
        Int = 0
        NumCharAllowed = 0
        NoLimit = 0
        Normal = 0
        NBoth = 0
        BothNo = 0
        Mixed = 0
        BothPositiveNegative = 0
        alphaonly = 0
        [False] = 0
        [String] = 0
        Al_Num = 0
        NumOnly_N = 0
        CharOnly = 0
        Alpha = 0
        AlphaNumeE = 0
    End Enum
    Private MyNum As Numonly1
    Public Property NumOnly() As TBNumber.Numonly1
        Get
            Return MyNum
        End Get
        Set(ByVal Value As TBNumber.Numonly1)
            MyNum = Value
        End Set
    End Property

    ''' <summary>
    ''' Number of digits allowed after the decimal point when the digit filter is on. With the
    ''' default of 0, no digit can be typed after a point.
    ''' </summary>
    Public Property DecLen() As Short
        Get
            Return _DecLen
        End Get
        Set(ByVal Value As Short)
            _DecLen = Value
        End Set
    End Property

    ''' <summary>
    ''' Several names share each value. onTextchanged treats 1 as leave unchanged, 2 as upper, 3 as
    ''' proper and 0 as use the setting read at construction; 4 and any other value give lower case.
    ''' </summary>
    Public Enum TextCase1
        None = 0
        AsTyped = 1
        CAPSOnly = 2
        MixedMode = 3
        LowerCase = 4
        [Default] = 0
        DEFAULTCASE = 0
        NotSet = 0
        AUTO = 0
        Null = 0
        Open = 0
        Textcase = 1
        Case_as_typed = 1
        Unchanged = 1
        NoChange = 1
        SameString = 1
        NC = 1
        NoCase = 1
        NoneCase = 1
        Anycase = 1
        ANY_CASE = 1
        Normal = 1
        Normal_Case = 1
        NormalCase = 1
        Text_Normal = 1
        Both = 1
        BothCase = 1
        BothUpperLower = 1
        Mixed = 1
        NONE_UPPER_LOWER = 1
        Blocked = 1
        Upper = 2
        UpperCase = 2
        ToUpper = 2
        Upper_Case = 2
        CAPS = 2
        Capital = 2
        Uppercase_on_databack = 2
        Proper = 3
        Propercase = 3
        Title = 3
        Camel = 3
        SENTENCE = 3
        Words = 3
        LOWER = 4
        Lowercase2 = 4
        Smalence = 4
    End Enum

    Private MyText As TextCase1
    Public Property TextCase() As TBNUmber.TextCase1
        Get
            Return MyText
        End Get
        Set(ByVal Value As TBNUmber.TextCase1)
            MyText = Value
        End Set
    End Property

    Private MyReadOnlyColor As System.Drawing.Color
    Public Property ReadOnlyBackcolor() As System.Drawing.Color
        Get
            Return MyReadOnlyColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyReadOnlyColor = Value
            If Me.ReadOnly = True Then
                Me.BackColor = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Leaving read-only always resets the colour to white, so any BackColor set while read-only is
    ''' lost.
    ''' </summary>
    Protected Overloads Overrides Sub OnReadOnlyChanged(ByVal e As System.EventArgs)
        If Me.ReadOnly = True Then
            Me.BackColor = Me.ReadOnlyBackcolor
        Else
            Me.BackColor = Drawing.Color.White
        End If
        MyBase.OnReadOnlyChanged(e)
    End Sub

    Protected Overloads Overrides Sub OnEnabledChanged(ByVal e As System.EventArgs)
        ' Disabled takes priority over read-only: a disabled box is DimGray whatever its ReadOnly
        ' state.
        If Me.Enabled = True Then
            If Me.ReadOnly = True Then
                Me.BackColor = Me.ReadOnlyBackcolor
            Else
                Me.BackColor = Drawing.Color.White
            End If
        Else
            Me.BackColor = Drawing.Color.DimGray
        End If
        MyBase.OnEnabledChanged(e)
    End Sub

    Protected Overloads Overrides Sub onKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' An apostrophe is refused in every mode, including read-only, before any other check
        ' runs.
        If e.KeyChar = "'" Then e.Handled = True : Exit Sub

        ' Clearing the flag here means the TextChanged that follows a typed key is raised
        ' normally.
        Onchanged = False

        If Me.ReadOnly = False Then


            ' In digit mode, backspace, point, minus, Enter and Escape are accepted as well as
            ' digits. The checks below then refuse a second point and a minus in the wrong place.
            If Me.NumOnly = Numonly1.AcceptNumbersOnly Then
                Dim S1 As Short
                Dim px As String
                px = Me.Text
                S1 = Asc(e.KeyChar)
                If Not (S1 >= 48 And S1 <= 57) Then
                    If (S1 <> 8 And S1 <> 46 And S1 <> 45 _
                        And S1 <> 13 And S1 <> 27 And S1 <> 46) Then
                        e.Handled = True
                    Else
                        If S1 = 46 And InStr(px, ".") <> 0 Then e.Handled = True
                        ' Minus is accepted only with the caret at the start and only if no minus
                        ' remains after the selection. For "-5" with the caret at 0 and nothing
                        ' selected it is refused; with both characters selected, Mid returns an
                        ' empty string and it is accepted.
                        If S1 = 45 And (Me.SelectionStart <> 0 Or InStr(Mid(px, Me.SelectionLength + 1), "-") <> 0) Then e.Handled = True
                    End If
                Else
                    If S1 = 46 Then
                        If InStr(px, ".") <> 0 Then e.Handled = True
                    Else
                        If InStr(px, ".") <> 0 Then
                            ' Once DecLen digits follow the point, a digit typed after the point is
                            ' refused; with DecLen 2 and "12.34", digits are still accepted before it.
                            If Me.SelectionStart >= InStr(px, ".") And Me.SelectionLength = 0 And Len(Mid(px, InStr(px, ".") + 1)) = DecLen Then e.Handled = True
                        End If
                    End If
                End If

            End If
            ' First-key replacement, set up by onGOTfocus: with the caret at the start, a
            ' printable key replaces the whole text (in digit mode, only a digit does). The caret
            ' moves after it and Tag is cleared so later keys type normally. Escape, Enter and
            ' backspace leave the replacement set.
            If Me.SelectionStart = 0 Then
                If Me.Tag = 1 Then
                    Dim Ax As Short
                    Ax = Asc(e.KeyChar)
                    If Not (Ax = 27) And Ax <> Keys.None And Not (Ax = 13) _
                        And Not (Ax = 8) And _
                        IIf(NumOnly = Numonly1.AcceptNumbersOnly, InStr("0123456789", Chr(Ax)) <> 0, True) Then
                        Me.Text = Chr(Ax)
                        Me.SelectionStart = 1
                        Me.Tag = 0
                        e.Handled = True
                    End If
                End If
            End If
        End If
        ' The base call runs even for refused keys, so KeyPress handlers see e.Handled already
        ' set.
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overloads Overrides Sub onKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
    End Sub
    Protected Overloads Overrides Sub onGOTfocus(ByVal e As System.EventArgs)
        If Me.ReadOnly = False Then
            ' Cyan marks focus. Tag 1 sets up the first-key replacement in onKeyPress, and the
            ' caret moves to the start so that replacement applies.
            Me.BackColor = System.Drawing.Color.Cyan
            Me.Tag = 1
            Me.SelectionStart = 0
            Me.SelectionLength = 0
        End If
        MyBase.OnGotFocus(e)
    End Sub

    Private _DecLen As Short
    Protected Overloads Overrides Sub onTextchanged(ByVal e As System.EventArgs)
        Static Flag As Boolean
        ' Guards against re-entry: assigning Me.Text below raises TextChanged again, and the
        ' nested call returns at once.
        If Flag = True Then Exit Sub
        Flag = True
        If Not Me.Text = "" Then
            ' Case is only rewritten in text mode; in digit mode the text passes through
            ' unchanged.
            If Not NumOnly = Numonly1.AcceptNumbersOnly Then
                If TextCase = TextCase1.None Then
                    ' When TextCase is None, the file setting decides: 2 leaves the text alone, 0
                    ' gives proper case and any other value gives upper case.
                    If G_AlphaSet1 = 2 Then
                        Flag = False
                    Else
                        ' Assigning Text moves the caret, so its position is saved and restored.
                        ' Typing "ab" with the caret at 2 gives "Ab", and the caret stays at 2.
                        Dim CCP = Me.SelectionStart
                        If G_AlphaSet1 = 0 Then
                            Me.Text = StrConv(Me.Text, VbStrConv.ProperCase)
                        Else
                            Me.Text = StrConv(Me.Text, VbStrConv.Uppercase)
                        End If
                        Me.SelectionStart = CCP
                        Flag = False
                    End If
                Else
                    If TextCase = TextCase1.AsTyped Then
                        Flag = False
                    Else
                        Dim CCP = Me.SelectionStart
                        If TextCase = TextCase1.MixedMode Then
                            Me.Text = StrConv(Me.Text, VbStrConv.ProperCase)
                        ElseIf TextCase = TextCase1.CAPSOnly Then
                            Me.Text = StrConv(Me.Text, VbStrConv.Uppercase)
                        Else
                            ' LowerCase and any value not matched above end up in lower case.
                            Me.Text = StrConv(Me.Text, VbStrConv.Lowercase)
                        End If
                        Me.SelectionStart = CCP
                        Flag = False
                    End If
                End If
            End If
        End If
        Flag = False
        ' Only the outermost call reaches this line, so subscribers see a single TextChanged after
        ' any rewrite, and none while Onchanged is True.
        If OnCh = False Then MyBase.OnTextchanged(e)
    End Sub
    Protected Overloads Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        ' The base event runs first; then the colour returns to white, or to the read-only colour.
        MyBase.OnLostFocus(e)
        If Not Me.ReadOnly = True Then
            Me.BackColor = Drawing.Color.White
        Else
            Me.BackColor = MyReadOnlyColor
        End If
    End Sub
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The default is as typed. A readable first line in the settings file replaces it. A line
        ' CInt cannot parse throws out of the constructor, after Finally has closed the file.
        G_AlphaSet1 = 2
        MyReadOnlyColor = Drawing.Color.WhiteSmoke
        If IO.File.Exists(Windows.Forms.Application.StartupPath & "\tb.ini") Then
            FileOpen(1, Windows.Forms.Application.StartupPath & "\tb.ini", OpenMode.Input)
            Try
                If Not EOF(1) Then G_AlphaSet1 = CInt(LineInput(1))
            Finally
                FileClose(1)
            End Try
        End If
    End Sub

#End Region
End Class
