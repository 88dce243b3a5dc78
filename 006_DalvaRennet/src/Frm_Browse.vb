' Part of a Windows Forms form: declares its menu items, a combo box and a checkbox as
' event-raising controls, plus private fields for SQL text, datasets and Boolean flags.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Browse
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in this partial class bind to these controls with Handles
    ''' clauses, and assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents EditSTOPSERVICESettingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComboBoxFY As ComboBox
    Friend WithEvents ConvertThisGuestToREGULARGuestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GuestLikesAndDislikesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OTACommssionMenuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditCommssionDetailsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents EditNameAddressToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditOTACommissionDetailsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupNAMEOnBillsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents einvoicing As ToolStripMenuItem
    Friend WithEvents EinvoiceDetailsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CB_Billnowise As CheckBox

    ''' <summary>
    ''' Dim at class level makes these fields Private; the strings start as Nothing, the Booleans as
    ''' False and M_Company as 0.
    ''' </summary>
    Dim RentText As String
    Dim Changing As Boolean
    Dim SQL As String
    Dim SQLZ As String
    Dim SQLZ1 As String
    Dim M_Company As Integer
    ''' <summary>
    ''' Both datasets stay Nothing until assigned, so they must be created or filled before their
    ''' tables are read.
    ''' </summary>
    Dim DS As DataSet
    Dim DS1 As DataSet

    Dim DefaultChanging As Boolean

End Class
