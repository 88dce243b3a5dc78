Imports System.Reflection
Imports JalroDex
Imports Xunit

Public Class ControlTests

    ' Keys reach the controls through their own OnKeyPress/OnKeyDown, as typing does.
    Private Shared Sub Press(ByVal C As Control, ByVal K As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(C, New Object() {New KeyEventArgs(K)})
    End Sub

    Private Shared Sub Type(ByVal TB As TextBox, ByVal S As String)
        For Each Ch As Char In S
            Dim E As New KeyPressEventArgs(Ch)
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(TB, New Object() {E})
            If Not E.Handled Then TB.SelectedText = Ch
        Next
    End Sub

    <Fact>
    Public Sub TBNUmber_NumOnly_KeepsDigitsAndDecLenDecimals()
        Dim TB As New TBNUmber
        TB.NumOnly = TBNUmber.Numonly1.Decimal1
        TB.DecLen = 2
        Type(TB, "1a2.3b45")
        Assert.Equal("12.34", TB.Text)
    End Sub

    <Fact>
    Public Sub TBNUmber_TextCase_UpperCase_ForcesCapitals()
        Dim TB As New TBNUmber
        TB.NumOnly = TBNUmber.Numonly1.AlphaNumeric
        TB.TextCase = TBNUmber.TextCase1.UpperCase
        Type(TB, "ab1c")
        Assert.Equal("AB1C", TB.Text)
    End Sub

    ' A PBTBList on the shown form F whose outside list ListBox1 (below it) holds the names.
    Private Shared Function ListOnForm(ByVal F As Form, ByVal ListBox1 As ListBox, ByVal ParamArray Names() As String) As PBTBList
        ListBox1.Location = New Point(10, 100) : ListBox1.Size = New Size(200, 150)
        Dim PbList1 As New PBTBList With {.Location = New Point(10, 10), .Size = New Size(124, 25), .SHLSTBOX = True}
        F.Controls.Add(PbList1)
        F.Controls.Add(ListBox1)
        PbList1.LSTWords = ListBox1
        Dim DT As New DataTable
        DT.Columns.Add("name")
        For Each S As String In Names
            DT.Rows.Add(S)
        Next
        F.Show()
        ListBox1.DataSource = DT
        ListBox1.DisplayMember = "name"
        PbList1.RefreshDRV()
        Return PbList1
    End Function

    <Fact>
    Public Sub PBTBList_ArrowsAndEnter_PickFromOutsideList_LeavingItInPlace()
        Using F As New Form
            Dim ListBox1 As New ListBox
            Dim PbList1 = ListOnForm(F, ListBox1, "Apple", "Banana", "Cherry")
            Dim Picked As String = Nothing
            AddHandler PbList1.KeyDown1, Sub(ByRef sender As Object, ByRef e As KeyEventArgs)
                                             If e.KeyCode = Keys.Enter Then Picked = PbList1.RefreshDRV()("name")
                                         End Sub
            Dim Placed As Rectangle = ListBox1.Bounds
            PbList1.Size = New Size(150, 30)
            Press(PbList1.txtSelection, Keys.Down)
            Press(PbList1.txtSelection, Keys.Down)
            Press(PbList1.txtSelection, Keys.Up)
            Press(PbList1.txtSelection, Keys.Enter)
            Assert.Equal("Banana", Picked)
            Assert.Equal("Banana", PbList1.txtSelection.Text)
            Assert.Equal(Placed, ListBox1.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub ActiveDPNet_MonthAndYear_SetPeriodAndRaiseOnChanged()
        Dim DP As New ActiveDPNet
        Dim Seen As String = ""
        AddHandler DP.On_Changed, Sub(sender As Object, e As EventArgs) Seen = DP.DP1.Value.ToString("yyyy-MM-dd") & " " & DP.DP2.Value.ToString("yyyy-MM-dd")
        DP.NumericUpDown1.Value = 2024
        DP.ComboBox1.SelectedIndex = 1
        Assert.Equal("2024-02-01 2024-02-29", Seen)
    End Sub

    <Fact>
    Public Sub ShortStringDictionary_AddReplaceRemove()
        Dim D As New ShortStringDictionary
        D.Add(7, "1")
        Assert.True(D.Contains("7"))
        D(7) = D(7) + 2
        Assert.Equal("3", D("7"))
        D.Remove(7)
        Assert.False(D.Contains(7))
        D.Add("a", "x")
        D.RemoveALL()
        Assert.Equal(0, D.Count)
    End Sub

    <Fact>
    Public Sub SortLV_OrdersNumbersByValueAndTextAlphabetically_SecondClickReverses()
        Using F As New Form
            Dim LV As New ListView
            F.Controls.Add(LV)
            F.Show()
            For Each S As String() In New String()() {New String() {"10", "pear"}, New String() {"9", "Apple"}, New String() {"100", "fig"}}
                LV.Items.Add(New ListViewItem(S))
            Next
            LV.ListViewItemSorter = New SortLV(0, SortOrder.None)
            LV.Sort()
            Assert.Equal({"9", "10", "100"}, LV.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).ToArray)
            LV.ListViewItemSorter = New SortLV(1, SortOrder.None)
            LV.Sort()
            Assert.Equal({"Apple", "fig", "pear"}, LV.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(1).Text).ToArray)
            LV.ListViewItemSorter = New SortLV(1, SortOrder.Ascending)
            LV.Sort()
            Assert.Equal({"pear", "fig", "Apple"}, LV.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(1).Text).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub TBNUmber_DecLenReached_DigitsStillGoBeforePoint_MinusOnlyInFront()
        Dim TB As New TBNUmber
        TB.NumOnly = TBNUmber.Numonly1.Decimal1
        TB.DecLen = 2
        Type(TB, "12.34")
        TB.SelectionStart = 0
        Type(TB, "9-")
        Assert.Equal("912.34", TB.Text)
    End Sub

    <Fact>
    Public Sub PBTBList_DownArrow_PassesASecondEntryOfTheSameName()
        Using F As New Form
            Dim ListBox1 As New ListBox
            Dim PbList1 = ListOnForm(F, ListBox1, "Apple", "Apple", "Banana")
            Press(PbList1.txtSelection, Keys.Down)
            Press(PbList1.txtSelection, Keys.Down)
            Assert.Equal(2, ListBox1.SelectedIndex)
            Assert.Equal("Banana", PbList1.txtSelection.Text)
        End Using
    End Sub

    ' With the numeric filter on, the period and keypad decimal keys pass as the period, and Delete passes after a period.
    <Fact>
    Public Sub MyDGV_NumOnly_PeriodKeysPassAndDeleteIsNoPeriod()
        Using F As New Form
            Dim G As MyDGV = NumericGrid(F, "1.5")
            Assert.True(Passes(G, Keys.Delete))
            G.Rows(0).Cells(0).Value = "1"
            Assert.True(Passes(G, Keys.OemPeriod))
            Assert.True(Passes(G, Keys.Decimal))
            Assert.False(Passes(G, Keys.A))
        End Using
    End Sub

    ' A grid on the shown form F, its one cell holding Value and current, with the numeric filter on and two decimals.
    Private Shared Function NumericGrid(ByVal F As Form, ByVal Value As String) As MyDGV
        Dim G As New MyDGV
        F.Controls.Add(G)
        F.Show()
        G.Columns.Add("amt", "amt")
        G.Rows.Add(Value)
        G.CurrentCell = G.Rows(0).Cells(0)
        G.NumOnly = 1
        G.DecLen = 2
        Return G
    End Function

    ' Whether the key K pressed in the grid G reaches it.
    Private Shared Function Passes(ByVal G As MyDGV, ByVal K As Keys) As Boolean
        Dim Msg As Message = Message.Create(G.Handle, &H100, New IntPtr(CInt(K)), IntPtr.Zero)
        Dim Args() As Object = {Msg, K}
        GetType(MyDGV).GetMethod("ProcessCmdKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(G, Args)
        Return CType(Args(0), Message).WParam.ToInt32 = CInt(K)
    End Function

    ' With DecLen 2, a digit is taken while the text being typed has one digit after the period, and refused at two.
    <Fact>
    Public Sub MyDGV_NumOnly_DigitRefusedOnceTheTypedTextHasDecLenDecimals()
        Using F As New Form
            Dim G As MyDGV = NumericGrid(F, "1")
            G.BeginEdit(False)
            G.EditingControl.Text = "1.2"
            Assert.True(Passes(G, Keys.D3))
            G.EditingControl.Text = "1.23"
            Assert.False(Passes(G, Keys.D4))
        End Using
    End Sub

    ' With no current cell (the rows cleared), the filter still refuses a letter and passes a digit.
    <Fact>
    Public Sub MyDGV_NumOnly_NoCurrentCell_KeyIsStillFiltered()
        Using F As New Form
            Dim G As MyDGV = NumericGrid(F, "1")
            G.Rows.Clear()
            Assert.False(Passes(G, Keys.A))
            Assert.True(Passes(G, Keys.D1))
        End Using
    End Sub

    ' Frm_EditKOT sets CRName from the stored bill and then calls ReSetValues; in room mode it is the free-food flag.
    <Fact>
    Public Sub KITPayment_ReSetValues_RestoresStoredFreeFoodFlag()
        Using K As New KITPayment
            K.MOP = 2
            K.CRName = "YES"
            K.ReSetValues()
            Assert.True(K.FFCheckBox.Checked)
        End Using
    End Sub

End Class
