Imports DalvaRen.net

' What the test classes share around the program's windows: the hotel's window opened behind the licence check, the
' forms closed after each test, a menu item's form, and what a report window shows.
Public Module Screens

    ' Behind the licence check, logged in once as the login (PW) leaves the user: the menus don't ask again.
    Public Sub LoggedInOnce()
        Harness.BehindLicence()
        User.OneTime = True
    End Sub

    ' As LoggedInOnce, with the idle logout out of reach.
    Public Sub LoggedIn()
        LoggedInOnce()
        G_IdleTime = 999 : G_AutoLogoutTime = 999
    End Sub

    ' As LoggedIn, with the hotel's main window shown and its timers stopped.
    Public Sub ShowBehindLicence(ByVal Main As HMSMain)
        LoggedIn()
        Main.Show()
        Application.DoEvents()
        Main.Starttimers(False)
    End Sub

    ' Closes every open form but the message boxes (the watcher answers those) and the windows of the types kept.
    ' The accounts and travel desk windows are disposed instead: closing them ends the program (End in their FormClosed).
    Public Sub CloseForms(ByVal ParamArray Keep() As Type)
        Shut(False, Keep)
    End Sub

    ' As CloseForms, each closed form disposed too: a closed chart isn't disposed, and would be shown again on the next database.
    Public Sub DisposeForms(ByVal ParamArray Keep() As Type)
        Shut(True, Keep)
    End Sub

    Private Sub Shut(ByVal AndDispose As Boolean, ByVal Keep() As Type)
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name = "MessageBoxForm" OrElse Keep.Contains(F.GetType) Then Continue For
            If TypeOf F Is PbAccMain OrElse TypeOf F Is PowerTA Then F.Dispose() : Continue For
            F.Close()
            If AndDispose Then F.Dispose()
        Next
    End Sub

    ' Closes every other form, then stops the hotel's window's timers and disposes it.
    Public Sub CloseHotel(ByVal Main As HMSMain)
        CloseForms(GetType(HMSMain))
        Main.Starttimers(False)
        Main.Timer2.Enabled = False
        Main.Dispose()
    End Sub

    ' The form whose modal loop handles the messages now (Mono keeps it in the context of its UI thread): a timer closes a
    ' modal form from that form's own loop only, or its ShowDialog never hears that it closed. While a DoEvents called inside
    ' that loop handles them (RMSMain's Timer3 calls one on each tick), no loop does: the form's context stays, but the quit
    ' that a closed form's context posts is taken by the DoEvents, and the loop waits on.
    Public Function LoopForm() As Form
        Dim T As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.Application+MWFThread")
        Dim Flags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim Context As ApplicationContext = T.GetProperty("Context", Flags Or Reflection.BindingFlags.Instance).GetValue(T.GetProperty("Current", Flags Or Reflection.BindingFlags.Static).GetValue(Nothing))
        If New Diagnostics.StackTrace().GetFrames().Select(Function(S) S.GetMethod.Name).FirstOrDefault(Function(N) N = "RunLoop" OrElse N = "DoEvents") = "DoEvents" Then Return Nothing
        Return Context?.MainForm
    End Function

    ' Clicks a main window's menu item and returns the form of type T it opened among that window's children.
    Public Function Open(Of T As Form)(ByVal Item As ToolStripItem) As T
        Item.PerformClick()
        Application.DoEvents()
        Dim Top As ToolStripItem = Item
        While Top.OwnerItem IsNot Nothing
            Top = Top.OwnerItem
        End While
        Return Top.Owner.FindForm.MdiChildren.OfType(Of T).Single
    End Function

    ' A timer, started, that closes each print preview and report window once it shows: a modal one from its own loop only
    ' (LoopForm, which runs it after Shown), a window shown without a loop of its own once visible.
    Public Function PreviewCloser() As Timer
        Dim Closer As New Timer With {.Interval = 200}
        AddHandler Closer.Tick, Sub()
                                    For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If (TypeOf F Is PrintPreviewDialog Or TypeOf F Is Frm_Cry_ReportViewer) AndAlso If(F.Modal, LoopForm() Is F, F.Visible) Then F.Close()
                                    Next
                                End Sub
        Closer.Start()
        Return Closer
    End Function

    ' A timer, not started, that draws the page of the bill that the preview shows on a bitmap by the document's own page
    ' handler (Mono has no printer to draw it), hands what went wrong (Nothing once drawn) to Drawn, and closes the preview.
    ' It acts from the preview's own modal loop only: not while its Load pumps messages (before Shown), nor while the loop of
    ' a message box shown above it runs (Mono's preview says "No printers are installed."; that loop outlives the answered
    ' box). Closed there, the preview is disposed where its ShowDialog never hears of it, and the check-out hangs.
    Public Function BillDrawer(ByVal Drawn As Action(Of Exception)) As Timer
        Dim Tick As New Timer With {.Interval = 100}, Shown As Boolean = False
        AddHandler DalvaRen.net.My.MyProject.Forms.Frm_VBReportViewer.Shown, Sub() Shown = True
        AddHandler Tick.Tick, Sub()
                                  Dim V = Application.OpenForms.OfType(Of Frm_VBReportViewer).FirstOrDefault
                                  If V Is Nothing OrElse Not Shown OrElse LoopForm() IsNot V Then Exit Sub
                                  Tick.Stop()
                                  Dim Failed As Exception = Nothing
                                  Try
                                      Using Page As New Bitmap(850, 1100), G As Graphics = Graphics.FromImage(Page)
                                          PrintCreatedBill(V.PPC1.Document, New Printing.PrintPageEventArgs(G, New Rectangle(0, 0, 850, 1100), New Rectangle(0, 0, 850, 1100), Nothing))
                                      End Using
                                  Catch ex As Exception
                                      Failed = ex
                                  End Try
                                  Drawn(Failed)
                                  V.Close()
                              End Sub
        Return Tick
    End Function

    ' The cells of every grid the report window's viewer shows, row by row.
    Public Function ReportCells(ByVal V As Frm_Cry_ReportViewer) As List(Of String)
        Dim Cells As New List(Of String)
        Dim Stack As New Stack(Of Control)
        Stack.Push(V.CRV1)
        While Stack.Count > 0
            Dim C As Control = Stack.Pop
            If TypeOf C Is DataGridView Then
                For Each R As DataGridViewRow In CType(C, DataGridView).Rows
                    For Each Cell As DataGridViewCell In R.Cells
                        Cells.Add(Convert.ToString(Cell.Value).Trim)
                    Next
                Next
            End If
            For Each Child As Control In C.Controls
                Stack.Push(Child)
            Next
        End While
        Return Cells
    End Function

    ' The cells of the report the next report window shows (modal or not) once Open has run; the window is closed once read.
    Public Function NextReport(ByVal Open As Action) As List(Of String)
        Dim Cells As New List(Of String)
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim V = Application.OpenForms.OfType(Of Frm_Cry_ReportViewer).FirstOrDefault(Function(X) X.Visible)
                               If V Is Nothing Then Exit Sub
                               T.Stop()
                               Application.DoEvents()
                               Cells.AddRange(ReportCells(V))
                               V.Close()
                           End Sub
        T.Start()
        Open()
        T.Stop()
        Return Cells
    End Function
End Module

' A test class on the hotel's main window: shown behind the licence check before each test, closed with its forms after.
Public MustInherit Class HotelWindowTest
    Implements IDisposable

    Protected ReadOnly Main As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain

    Public Sub New()
        Screens.ShowBehindLicence(Main)
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Screens.CloseHotel(Main)
    End Sub
End Class

' A test class on the restaurant's screens: behind the licence check before each test; after it, the bill windows' grids
' let go of their data and every form but the main windows is closed.
Public MustInherit Class RestaurantTest
    Implements IDisposable

    Public Sub New()
        Screens.LoggedIn()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each F As Frm_KOT_Final In Application.OpenForms.OfType(Of Frm_KOT_Final).ToList
            F.Grid1.DataSource = Nothing
        Next
        Screens.CloseForms(GetType(RMSMain), GetType(HMSMain))
    End Sub
End Class
