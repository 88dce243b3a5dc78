' A search-as-you-type picker that pairs a text box with a list box bound to rows from a SQL
' query. GetData fills a DataSet table named "1" from the SQL and CNSTR properties, then binds it
' to the list using DPMember and VALMember. Typing selects the first entry starting with the typed
' text, and Up/Down or clicks copy the chosen entry's text back into the box. The handlers share
' the SCROLLSTOP and ManualScroll flags to tell copied text from typed text. DRV holds the
' selected row, and other keys, text changes and focus loss are re-raised as KeyDown1,
' TextChanged1 and LostFocus1.
Imports System.Data.SqlClient
Imports System.Data
Imports System.ComponentModel

Public Class PBList

    ''' <summary>
    ''' Selected row as the list's SelectedItem. It is set by RefreshDRV, the selection-change
    ''' handler and the text-change handler, and is Nothing when nothing is selected.
    ''' </summary>
    Public DRV As DataRowView
    Public SQL1 As String
    Public DS As New DataSet
    ''' <summary>
    ''' True only while a handler copies the selected entry's text into the box, so
    ''' lstSelection_TextChanged keeps the current selection instead of searching or trimming.
    ''' </summary>
    Dim SCROLLSTOP As Boolean
    Dim DPName1, VALName1, CNSTR1 As String
    ''' <summary>
    ''' When True, a list selection change copies the entry's text into the box. Any text change
    ''' clears it.
    ''' </summary>
    Dim ManualScroll As Boolean
    Public Text1 As String = ""
    Public Event KeyDown1(ByRef sender As Object, ByRef e As KeyEventArgs)
    Public Event TextChanged1(ByRef sender As Object, ByRef e As EventArgs)
    Public Event LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Number of rows visible in the list, which callers must set. It is used to decide when typing
    ''' scrolls the list down one row.
    ''' </summary>
    Dim lic1 As Integer

    Public Property ListItemsCount() As Integer
        Get
            Return lic1
        End Get
        Set(ByVal Value As Integer)
            lic1 = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the last value assigned, not text typed since then. The setter pushes the
    ''' value into the box, which runs the search.
    ''' </summary>
    Public Overloads Overrides Property Text() As String
        Get
            Text = Text1
        End Get
        Set(ByVal Value As String)
            Text1 = Value
            txtSelection.Text = Text1
        End Set
    End Property

    <Description("Connection String property")> _
    Public Property CNSTR() As String
        Get
            Return CNSTR1
        End Get
        Set(ByVal Value As String)
            CNSTR1 = Value
        End Set
    End Property

    <Description("The database field to display")> _
    Public Property DPMember() As String
        Get
            Return DPName1
        End Get
        Set(ByVal Value As String)
            DPName1 = Value
        End Set
    End Property

    <Description("The Database Field for the Value")> _
    Public Property VALMember() As String
        Get
            Return VALName1
        End Get
        Set(ByVal Value As String)
            VALName1 = Value
        End Set
    End Property

    Public Property SQL() As String
        Get
            Return SQL1
        End Get
        Set(ByVal Value As String)
            SQL1 = Value
        End Set
    End Property


    ''' <summary>
    ''' Selects the first row when rows exist but none is selected, then returns the selected row,
    ''' or Nothing for an empty list.
    ''' </summary>
    Function RefreshDRV()
        If Me.LSTWords.Items.Count = 0 Then
            DRV = Nothing
        End If
        If Me.LSTWords.SelectedIndex < 0 Then
            If Me.LSTWords.Items.Count > 0 Then
                Me.LSTWords.SelectedIndex = 0
            End If
        End If

        DRV = Me.LSTWords.SelectedItem
        RefreshDRV = DRV
    End Function

    ''' <summary>
    ''' Needs CNSTR and SQL set beforehand. DPMember and VALMember must name columns of the query's
    ''' result.
    ''' </summary>
    Sub GetData()

        Using c1 As New SqlClient.SqlConnection(CNSTR)
            c1.Open()
            Dim da1 As New SqlClient.SqlDataAdapter(Me.SQL, c1)

            ' Clears rows and columns of an earlier table so Fill, which reuses the table named
            ' "1", rebuilds its schema from the new query instead of merging.
            If Me.DS.Tables.Contains("1") Then
                Me.DS.Tables("1").Clear()
                Me.DS.Tables("1").Columns.Clear()
                Me.DS.Tables("1").Dispose()
            End If

            da1.Fill(Me.DS, "1")
        End Using
        Me.LSTWords.DataSource = Me.DS.Tables("1")
        Me.LSTWords.DisplayMember = DPMember
        Me.LSTWords.ValueMember = VALMember
    End Sub
    Private Sub lstSelection_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelection.GotFocus
        Me.txtSelection.BackColor = Color.Cyan
    End Sub

    ''' <summary>
    ''' Arrow keys move the selection within bounds and put the caret at the end. e.Handled stops
    ''' the text box from also acting on them.
    ''' </summary>
    Private Sub txtSelection_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSelection.KeyDown
        If e.KeyCode = Keys.Up Then
            If Me.LSTWords.SelectedIndex > 0 Then

                Me.LSTWords.SelectedIndex -= 1

                ' SCROLLSTOP makes the copied text keep this selection instead of re-running the
                ' search.
                ManualScroll = False
                Me.SCROLLSTOP = True
                Me.txtSelection.Text = Me.LSTWords.Text
                Me.txtSelection.SelectionStart = Me.txtSelection.TextLength
                Me.SCROLLSTOP = False
                ManualScroll = True
            End If
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down Then
            If Me.LSTWords.SelectedIndex < Me.LSTWords.Items.Count - 1 Then
                Me.LSTWords.SelectedIndex += 1

                ManualScroll = False
                Me.SCROLLSTOP = True
                Me.txtSelection.Text = Me.LSTWords.Text
                Me.txtSelection.SelectionStart = Me.txtSelection.TextLength
                Me.SCROLLSTOP = False
                ManualScroll = True
            End If

            e.Handled = True
        Else
            RaiseEvent KeyDown1(sender, e)
        End If
    End Sub

    Private Sub lstSelection_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelection.LostFocus
        Me.txtSelection.BackColor = Color.White

        ' Moving focus into the list leaves the typed text alone so the user can pick there.
        If Me.ActiveControl Is LSTWords Then
            Exit Sub
        End If
        'sets the searchtext to be the same as the currently selected item
        Me.SCROLLSTOP = True
        ' Otherwise the box is reset to the selected entry's text.
        Me.txtSelection.Text = Me.LSTWords.Text
        Me.SCROLLSTOP = False
        RaiseEvent LostFocus1(sender, e)

    End Sub

    Private Sub LSTWords_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTWords.Click
        Try
            Me.SCROLLSTOP = True
            Me.txtSelection.Text = Me.LSTWords.Text
            Me.txtSelection.SelectionStart = 0
            Me.SCROLLSTOP = False
            ' Lets later keyboard moves inside the list keep copying text.
            ManualScroll = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LSTWords_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTWords.GotFocus
    End Sub

    Private Sub LSTWords_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LSTWords.KeyDown
        ' Set before the list handles the key, so arrow moves in the list copy their entry's text.
        ManualScroll = True
        RaiseEvent KeyDown1(sender, e)
    End Sub

    Private Sub LSTWords_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTWords.SelectedIndexChanged
        If ManualScroll Then
            Me.txtSelection.Text = Me.LSTWords.Text
            Me.txtSelection.SelectionStart = 0
        End If
        Me.DRV = Me.LSTWords.SelectedItem
    End Sub

    ''' <summary>
    ''' With no SCROLLSTOP copy, the first entry starting with the text is selected. Text matching
    ''' nothing is trimmed. Example: entries "Apple" and "Banana", typing x after "Ap" gives "Apx",
    ''' which matches nothing, so the character before the caret is removed, and "Ap" then selects
    ''' Apple.
    ''' </summary>
    Private Sub lstSelection_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelection.TextChanged
        ManualScroll = False
        If Me.SCROLLSTOP AndAlso Me.LSTWords.SelectedIndex >= 0 AndAlso Me.LSTWords.Text = Me.txtSelection.Text Then
            ' The text was copied from the selected entry, so the selection stays on that entry.
        ElseIf Me.LSTWords.FindString(Me.txtSelection.Text) >= 0 Then

            Me.LSTWords.SelectedIndex = Me.LSTWords.FindString(Me.txtSelection.Text)
            ' Keeps the match in view. With ListItemsCount 5 and TopIndex 0, a match at index 5
            ' gives 5 - 0 >= 5, so TopIndex becomes 1.
            If Me.LSTWords.SelectedIndex - Me.LSTWords.TopIndex >= ListItemsCount Then
                Me.LSTWords.TopIndex += 1
            End If
        ElseIf Me.SCROLLSTOP = False Then
            Dim caret As Integer = Me.txtSelection.TextLength
            If Me.txtSelection.Text.Length > 0 Then
                ' Removing the character before the caret raises TextChanged again, so this repeats
                ' until the text matches an entry or becomes empty; a keystroke that matches nothing
                ' is undone this way.
                caret = Me.txtSelection.SelectionStart
                ' A caret at position 0 or beyond the text falls back to the end, so Remove always
                ' has a character before it.
                If caret <= 0 OrElse caret > Me.txtSelection.TextLength Then caret = Me.txtSelection.TextLength
                Me.txtSelection.Text = Me.txtSelection.Text.Remove(caret - 1, 1)
                caret -= 1
            End If

            Me.txtSelection.SelectionStart = Math.Min(caret, Me.txtSelection.TextLength)
        End If

        DRV = Me.LSTWords.SelectedItem
        ' Also raised by each nested call from trimming, so listeners see every intermediate text.
        RaiseEvent TextChanged1(sender, e)
    End Sub

    Private Sub PBList_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        txtSelection.Width = Me.Width
        LSTWords.Width = Me.Width

        ' Stacks the list directly under the text box, filling the rest of the height.
        LSTWords.Location = New Point(txtSelection.Location.X, txtSelection.Location.Y + txtSelection.Height)

        LSTWords.Height = Me.Height - txtSelection.Height

    End Sub

End Class
