' Declares a Windows form's private state fields, builds its designer controls when constructed,
' and frees its component container when disposed.
Imports JalroDex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Kitchen_KOT
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'ServiceCharge
    Dim G_ShowSC As Boolean
    Dim m_ServicetaxEligible As Boolean
    Dim m_ServiceTax As Decimal
    Dim m_CESS As Decimal
    Dim OLDCode As Integer
    Dim HT As Integer
    Dim SCROLLSTOP As Boolean
    Dim DdlyText As String
    ''' <summary>
    ''' With no As clause, SI is typed Object.
    ''' </summary>
    Dim SI
    Dim JustEntered As Boolean
    Dim SQL As String
    Dim m_Temp As String
    Dim Started As Boolean
    Dim DRV As DataRowView
    ''' <summary>
    ''' DS, dt, DTOutlet and DTFree are created by field initializers, which run before the
    ''' constructor body, so they already exist when InitializeComponent runs.
    ''' </summary>
    Dim DS As New DataSet
    Dim G_Channel As Integer
    Dim G_CH_Co As Integer
    Dim m_RType As Int16
    Dim Initialised As Boolean
    Dim Array1 As Array
    Dim FirstTime As Boolean
    Dim Changing As Boolean
    Dim m_Company As Long
    Dim m_Outlet As Long
    Dim m_Channel As Long
    Dim m_Fy As Long
    Dim m_Txndt As Date
    Dim dt As New DataTable
    Dim DTOutlet As New DataTable
    ''' <summary>
    ''' CROW and CCOL are both Integer, because the As clause covers the whole list.
    ''' </summary>
    Dim CROW, CCOL As Integer
    Dim handling As Boolean
    Dim lastkey As Integer
    Dim lastcol As Integer
    Dim EndingEdit As Boolean
    Dim EndedEdit As Boolean
    Dim Combo1Row As Integer
    Dim DTFree As New DataTable
    Dim Opened As Boolean
    Dim m_ROffType As Char
    Dim m_rOff As Decimal
    Dim m_SCAmt As Decimal
    Dim m_SCAmt1 As Decimal
    Dim G_SCSet As Short
    Dim G_STSet As Short
    Dim M_CESS2 As Decimal
    Dim mSTTableNo As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing if no designer component needed the container, and
            ' disposing is False during finalization, when managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally runs the base disposal even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
