' Partial Windows Forms class declaring a form's controls and a few working fields, with the
' designer-style constructor and Dispose. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up.
Imports JalroDex.Cls_SQLMaster

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Database
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as True for every new form and is public so other code can read or reset it; nothing
    ''' here changes it.
    ''' </summary>
    Public g_firsttime As Boolean = True
    Dim PW As New HMS_Shell.net.PasswordCodec
    Dim PWO1 As New HMS_Shell.net.PasswordCodec
    ''' <summary>
    ''' These fields are class-level working state shared by the class's members; nothing here reads
    ''' or writes them.
    ''' </summary>
    Dim SQL As String

    Dim X As Integer
    Dim DR3 As DataRow
    Dim DSS As New DataSet

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since until then every
    ''' WithEvents control field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not from a finaliser,
            ' and only if one was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' Several text inputs use the JalroDex.TBNUmber control type rather than a plain TextBox.
    ''' </summary>
    Friend WithEvents TBSQLPW As JalroDex.TBNUmber
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TBServerName As JalroDex.TBNUmber
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TB2 As System.Windows.Forms.TextBox
    Friend WithEvents TB1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TBSetupPath As JalroDex.TBNUmber
    Friend WithEvents RTB As System.Windows.Forms.RichTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TbnUmber1 As JalroDex.TBNUmber
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label

End Class
