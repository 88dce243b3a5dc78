' Declares the occupancy form's designer-generated buttons, labels, panels, split container and
' menu items, plus the private state fields the form keeps between events.
Imports JalroDex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Occupancy
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls visible across the assembly, and WithEvents lets handlers attach
    ''' through Handles clauses, so assigning another control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Btn_Refresh As System.Windows.Forms.Button
    Friend WithEvents BTNPrintWIN As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents KAVACHIncreaseNoOfUsersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogIn24OnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogInToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogOutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Variable Declarations"

    ''' <summary>
    ''' Dim inside a class declares Private fields, so numeric fields start at zero, Boolean fields
    ''' at False and object fields at Nothing.
    ''' </summary>
    Dim KeyState1 As Integer
    Dim p As Point
    Dim GRPH As Graphics
    Dim DRP As DataRow
    ''' <summary>
    ''' Each jagged array is Nothing until every level is allocated, so indexing it before New or
    ''' ReDim throws a NullReferenceException.
    ''' </summary>
    Dim picarr()() As PictureBox
    Dim picarrX()()() As Object
    Dim OldFont As Font
    Dim OldStyle As FontStyle
    Dim UpdatingGrid1 As Boolean
    Dim Starting As Boolean
    Dim DS2 As DataSet
    Dim Running As Boolean
    Dim Dict As ShortStringDictionary
    Dim Dict1 As ShortStringDictionary
    Dim BlockStatus As ShortStringDictionary
    Dim DS As DataSet
    Dim DRV As DataRowView
    Dim DV As DataView
    Dim I As Integer
    Dim carray() As Color
    Dim m_GNo As Integer
    Dim m_RNo As Integer
    Dim CurRno As Integer
    Dim DRVEmpty As Boolean
    Dim m_DragRno As String
    Dim m_DragGno As Integer
    Dim aByte() As Byte
    Dim Updating As Boolean
    Dim PIC() As Object
    Dim bMouseIsDown As Boolean
    Dim DragDropRectangle As Rectangle
    Dim DragDripBMP As Bitmap
    Dim sptr As System.IntPtr
    Dim SQL As String
    Dim mATOT As Integer
#End Region

End Class
