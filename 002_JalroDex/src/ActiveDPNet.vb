''' <summary>
''' Pairs a month list and a year spinner with two date pickers: choosing a month or changing the
''' year sets DP1 to the first and DP2 to the last day of that month. The SETTING flag mutes the
''' pickers' own change events while they are set, so one pick raises a single On_Changed. Key
''' presses in either picker are raised again as On_KeyDown, with this control as the sender.
''' </summary>
Public Class ActiveDPNet

    Public Event On_Changed(ByVal sender As Object, ByVal e As EventArgs)
    Public Event On_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
    Dim SETTING As Boolean

    Public Sub New()
        InitializeComponent()
        NumericUpDown1.Value = Today.Year
    End Sub

    ' Picking a month or a year sets the period to the whole of that month.
    Private Sub SetMonth(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, NumericUpDown1.ValueChanged
        ' SelectedIndex is -1 until a month is chosen, so a year change alone, including the one
        ' in New, does nothing.
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        Dim D1 As New Date(CInt(NumericUpDown1.Value), ComboBox1.SelectedIndex + 1, 1)
        SETTING = True
        DP1.Value = D1
        ' Example: index 1 gives the 1st of February; adding a month and taking away a day gives
        ' the 28th, or the 29th in a leap year.
        DP2.Value = D1.AddMonths(1).AddDays(-1)
        SETTING = False
        RaiseEvent On_Changed(Me, e)
    End Sub

    Private Sub DP_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DP1.ValueChanged, DP2.ValueChanged
        If Not SETTING Then RaiseEvent On_Changed(Me, e)
    End Sub

    Private Sub DP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DP1.KeyDown, DP2.KeyDown
        RaiseEvent On_KeyDown(Me, e)
    End Sub

End Class
