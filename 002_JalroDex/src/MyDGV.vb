Imports System.Windows.Forms
Imports System.Security.Permissions
Public Class MyDGV
    Inherits DataGridView
    Dim _NumOnly As Short
    Dim _DecLen As Short

#Region "Property"
    ''' <summary>
    ''' Only the value 1 turns on the numeric filter in ProcessCmdKey.
    ''' </summary>
    Public Property NumOnly() As Short
        Get
            Return Me._NumOnly
        End Get
        Set(ByVal value As Short)
            _NumOnly = value
        End Set
    End Property

    ''' <summary>
    ''' Digits allowed after the period while NumOnly is 1.
    ''' </summary>
    Public Property DecLen() As Short
        Get
            Return Me._DecLen
        End Get
        Set(ByVal value As Short)
            _DecLen = value
        End Set
    End Property
#End Region

#Region "MySubEvent"
    ''' <summary>
    ''' e must be a KeyEventArgs; KeyDown always supplies one.
    ''' </summary>
    Public Overloads Sub OnKeyPressEvent(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent KeyPressEvent(sender, e)
    End Sub
    Public Custom Event KeyPressEvent As KeyEventHandler
        AddHandler(ByVal value As KeyEventHandler)
            Me.Events.AddHandler("KeyPressEvent", value)
        End AddHandler
        RemoveHandler(ByVal value As KeyEventHandler)
            Me.Events.RemoveHandler("KeyPressEvent", value)
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As KeyEventArgs)
            Dim handler As KeyEventHandler = CType(Me.Events("KeyPressEvent"), KeyEventHandler)
            If handler IsNot Nothing Then
                handler.Invoke(sender, e)
            End If
        End RaiseEvent
    End Event


    Public Sub [Control_KeyDown](ByVal sender As [Object], ByVal e As KeyEventArgs)
    End Sub

    Public Sub [SubscribeEvents](ByVal control As Control)
        AddHandler control.KeyDown, AddressOf OnKeyPressEvent
    End Sub

    ''' <summary>
    ''' Runs for every child the grid adds, editing controls included, so each forwards KeyDown to
    ''' KeyPressEvent; the settings below are reapplied each time and override designer values.
    ''' </summary>
    Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
        SubscribeEvents(e.Control)
        RowHeadersVisible = False
        AllowUserToDeleteRows = False
        AllowUserToOrderColumns = False
        AllowUserToResizeColumns = False
        AllowUserToResizeRows = False
        SelectionMode = DataGridViewSelectionMode.CellSelect
        MyBase.OnControlAdded(e)
    End Sub

#End Region

    Protected Overrides Function [ProcessCmdKey](ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData <> Keys.Enter And keyData <> Keys.Left And keyData <> Keys.Right And keyData <> Keys.Up And keyData <> (Keys.Down) And keyData <> Keys.Delete Then
            ' The effective length of TextBoxes.([0..9][.])
            If Me.NumOnly = 1 Then
                ' Values of 255 and up carry modifier bits, so Shift or Ctrl combinations skip the
                ' filter.
                If keyData < 255 Then
                    ' The key code is compared as a character, so the digit-row keys 0 to 9 match;
                    ' the period and keypad decimal keys stand for the period.
                    Dim KeyChar As String = Chr(keyData)
                    If keyData = Keys.OemPeriod Or keyData = Keys.Decimal Then KeyChar = "."
                    If InStr("0123456789.", KeyChar) = 0 Then
                        'For numeric
                        keyData = CType(Nothing, Keys)
                    End If
                    ' With no current cell, as in an empty grid, there is no typed text to check.
                    If Not IsNothing(Me.CurrentCell) AndAlso InStr(GiveNullLIB(IIf(IsNothing(Me.CurrentCell.EditedFormattedValue), "", Me.CurrentCell.EditedFormattedValue), "").ToString, ".") <> 0 Then
                        If KeyChar = "." Then
                            'Input period after a period has been input.
                            keyData = CType(Nothing, Keys)
                        Else
                            'Input following a period is longer than DecLen figures.
                            Dim str As String = Me.CurrentCell.EditedFormattedValue.ToString
                            ' Example: DecLen 2 and text 1.23 being typed, two digits after the
                            ' period, rejects the key.
                            If str.Substring(str.IndexOf(".") + 1).Length >= Me.DecLen Then
                                keyData = CType(Nothing, Keys)
                            End If
                        End If
                    End If
                End If
            End If
            ' A rejected key leaves keyData as 0 (Keys.None).
            If keyData = Nothing Then
                ' Clear KeyPress event parameter.
                msg.WParam = CType(0, IntPtr)
            End If
            ' Just key pressed is not Enter,but cell isn't edit mode.
        Else
            If Me.EditMode <> DataGridViewEditMode.EditOnEnter Then
                ' Change edit mode to edit mode.
                msg.WParam = CType(CInt(keyData), IntPtr)
            End If
        End If


        Return (MyBase.ProcessCmdKey(msg, keyData))

    End Function

    <UIPermission(SecurityAction.LinkDemand, Window:=UIPermissionWindow.AllWindows)> _
    Protected Overrides Function [ProcessDialogKey](ByVal keyData As Keys) As Boolean

        ' CellLeave raised below always reports column 0, row 0, whatever cell is left.
        Dim ev As New DataGridViewCellEventArgs(0, 0)

        ' Just key pressed is Enter.
        If keyData = Keys.Enter Then
            If Me.EditMode <> DataGridViewEditMode.EditOnEnter AndAlso Not IsNothing(Me.CurrentCell) Then
                ' With no current cell, as in an empty grid, Enter passes unchanged and no cell is
                ' left. Enter anywhere but the last cell of the last row becomes Tab so focus moves
                ' on; there Enter passes unchanged.
                If Me.CurrentCell.ColumnIndex = Me.ColumnCount - 1 And Me.CurrentRow.Index = Me.Rows.Count - 1 Then
                    keyData = keyData
                Else
                    keyData = Keys.Tab
                End If
                Me.EndEdit()
                MyBase.OnCellLeave(ev)
            End If
        End If

        If keyData = Keys.Left Or keyData = Keys.Right Or keyData = Keys.Up Or keyData = Keys.Down Then
            If Me.EditMode <> DataGridViewEditMode.EditOnEnter Then
                Me.EndEdit()
                MyBase.OnCellLeave(ev)
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)

    End Function

    Protected Overrides Sub [OnCellLeave](ByVal e As DataGridViewCellEventArgs)
        MyBase.OnCellLeave(e)
    End Sub

    <SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)> _
    Protected Overrides Function [ProcessDataGridViewKey](ByVal e As KeyEventArgs) As Boolean
        ' Enter acts as the Right key, moving one cell right rather than down.
        If e.KeyCode = Keys.Enter Then
            Return Me.ProcessRightKey(e.KeyData)
        Else
            Return MyBase.ProcessDataGridViewKey(e)
        End If
    End Function


End Class
