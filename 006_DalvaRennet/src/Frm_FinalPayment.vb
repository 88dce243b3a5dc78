' Declares part of a Windows form: a DataGridView with five text columns, a second grid, two
' buttons, a group box, a panel and a set of form-level working fields. Construction runs
' InitializeComponent, and disposal releases the component container before handing off to the
' base form.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports JalroDex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_FinalPayment
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GridMOP As System.Windows.Forms.DataGridView
    Friend WithEvents BillType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Company As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Details1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button

    Dim m_Gno As Integer
    Dim m_TEMP As String
    Dim UpdatingGL As Boolean
    Dim GLACText As String
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 21 by 17 elements, 357 slots in all.
    ''' </summary>
    Dim Co_Array(20, 16) As Object
    Dim TFile As String
    Dim TEMP As String
    Dim TEMPPRO As String
    Dim m1_Tot As Decimal
    Dim DS As DataSet = New DataSet
    Dim DRV As DataRowView
    Dim m_CO As Integer
    Dim Cur_ROW As Integer
    Dim Executing As Boolean = False
    Dim ExecutingGet As Boolean = False
    Dim m_CO_Date As DateTime
    ''' <summary>
    ''' These start as empty strings rather than Nothing.
    ''' </summary>
    Dim m_GNOS As String = ""
    Dim m_RNOs As String = ""
    Dim mSTOPEXTRA As Boolean
    Dim Initialized As Boolean

    ''' <summary>
    ''' InitializeComponent runs first, so whatever it sets up is ready before the caller gets the
    ''' form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call, when disposing is True,
            ' and only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
