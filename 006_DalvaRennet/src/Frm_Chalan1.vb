' Declares part of a Windows Forms form: its labels, date picker, number boxes, check boxes and
' combo boxes as WithEvents fields, plus private fields for a dataset, a row view, a query string,
' integer settings and Boolean flags.
Imports JalroDex.BL_Transport.BL
Imports JalroDex.BL_Transport.DL
Imports JalroDex.BL_Accounts
Imports JalroDex.BL_Accounts.DL
Imports JalroDex.BL_Accounts.BL
Imports JalroDex.PWCryptography
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Chalan1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and reassigning a field moves its
    ''' handlers to the new control.
    ''' </summary>
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TBVehicleNumber As JalroDex.TBNUmber
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TBINo As JalroDex.TBNUmber
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TBDriverPhoneNO As JalroDex.TBNUmber
    Friend WithEvents CHKDrivers As System.Windows.Forms.CheckBox
    Friend WithEvents CBDrivers As System.Windows.Forms.ComboBox
    Friend WithEvents CBCars As System.Windows.Forms.ComboBox
    Friend WithEvents CHKCars As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Class-level Dim fields are Private, and DS and DRV hold Nothing until assigned.
    ''' </summary>
    Dim DS As DataSet, DRV As DataRowView
    Dim SQL As String
    '-- Financial year
    Dim m_FY As Integer
    Dim m_Company As Integer
    Dim TT_Outlet As Integer
    ''' <summary>
    ''' These flags start as False and the integers above as 0 until code sets them.
    ''' </summary>
    Dim Starting As Boolean
    Dim TempIndex As Integer
    Dim AutoChlNo As Boolean
    Dim First As Boolean
    Dim AllowOlderDate As Boolean
End Class
