' Declares part of a Windows Forms form class and its per-form state fields, which start as zero,
' Nothing, False or Date.MinValue until the form's code assigns them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_BillModify4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Dim at class level makes each of these fields Private to the form instance.
    ''' </summary>
    Dim mOLDGST As Decimal
    Dim mOLDGSTInd As Decimal
    Dim M_CRNo As Integer
    Dim M_ORGLT As Decimal
    Dim M_ORGLT1 As Decimal
    Dim M_ORGRent As Decimal

    Dim m_ORGFOOD As Decimal
    Dim m_ORGEXBED As Decimal
    Dim M_Heads As Integer
    Dim M_Taxable As Decimal
    Dim M_LTAMT As Decimal
    Dim M_LTAMT1 As Decimal
    ''' <summary>
    ''' Each name in a shared Dim takes its own type, so DS is a DataSet and SQL a String.
    ''' </summary>
    Dim DS As DataSet, SQL As String
    Dim SQLLT As String, SQLLT1 As String, DRV As DataRowView
    Dim m_GNo As Integer, mNettRent As Decimal, mLTType As Integer
    Dim m_LRATE As Decimal
    Dim m_LRATE1 As Decimal
    Dim AllInclusive As String
    Dim m_roomdues As Decimal, m_Head As Integer
    Dim M_Co As Integer, LTOK As String, SqlFields As String
    Dim GL_Cash As Decimal, Initializing As Boolean
    Dim m_adroom As Integer, ROW As Integer, m_Drate As Decimal
    Dim T_FY As Integer, T_ROW As Integer, SCOL As Integer
    Dim b_postdate As Date, b_bno As Integer, b_mop As Integer

    Dim GENCHANGING As Boolean
    Dim NR_Head As Integer, NR_Rno As Integer, mRentType As Integer
    Dim m_TCI_date As Date

    Dim DR As DataRow
    Dim DRLT As DataRow, DRLT1 As DataRow, DRLT2 As DataRow
    ''' <summary>
    ''' RCount stays Nothing until a list is assigned, so calling Add or Count on it first throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim RCount As List(Of Integer)

    Dim mRoomMAxCNT As Integer
    Dim CurrentMAxCNT As Integer

End Class
