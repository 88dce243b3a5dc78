' Supplies a DataGridView column whose cells are edited with a numeric text box. The column hands
' the grid an NDC cell as its template, and NDC names NumericCellTextBox as its editor type, so
' the grid creates that control when a cell enters edit mode. Cell values are kept as strings. The
' editor passes its text back as the formatted value, and on every text change it marks itself
' changed and tells the owning grid that the current cell is dirty, so the grid must assign
' EditingControlDataGridView before any text change reaches it.
Imports System
Imports System.Windows.Forms

Public Class NumericDGVColumn
    Inherits DataGridViewColumn

    Public Sub New()
        ' Each new row's cell is cloned from this NDC template, so cells of this column get its
        ' editor type and its string value type.
        MyBase.New(New NDC)
    End Sub

End Class

Public Class NDC
    Inherits DataGridViewTextBoxCell

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides ReadOnly Property EditType() As Type
        Get
            Return GetType(NumericCellTextBox)
        End Get
    End Property

    ' Mono's text box cell puts its own text box in place of the EditType editor the grid created; there the grid
    ' gives the numeric editor its text itself (EditingControlFormattedValue).
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        ' Elsewhere the base call copies the initial formatted value and the cell style into the
        ' editor the grid made.
        If Type.GetType("Mono.Runtime") Is Nothing Then MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
    End Sub

    Public Overrides ReadOnly Property ValueType() As Type
        Get
            ' Cell values are stored as the typed text, not as a number.
            Return GetType(String)
        End Get
    End Property

End Class

Class NumericCellTextBox
    Inherits TBNUmber
    Implements IDataGridViewEditingControl
#Region "IDataEditingControl Members"

    Private _valueChanged As Boolean
    Private _dataGridView As DataGridView

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle) Implements System.Windows.Forms.IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.BackColor = dataGridViewCellStyle.BackColor
        Me.Font = dataGridViewCellStyle.Font
        Me.ForeColor = dataGridViewCellStyle.ForeColor
    End Sub

    Public Property EditingControlDataGridView() As System.Windows.Forms.DataGridView Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return _dataGridView
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridView)
            _dataGridView = value
        End Set
    End Property
    Public Property EditingControlFormattedValue() As Object Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return Me.Text
        End Get
        Set(ByVal value As Object)
            ' A Nothing value throws here, since ToString is called on it.
            Me.Text = value.ToString
        End Set
    End Property
    Public Property EditingControlRowIndex() As Integer Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return Me._rowIndex
        End Get
        Set(ByVal value As Integer)
            Me._rowIndex = value
        End Set
    End Property
#Region "Members"
    Private _rowIndex As Integer
#End Region

    Public Property EditingControlValueChanged() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return Me._valueChanged
        End Get
        Set(ByVal value As Boolean)
            Me._valueChanged = value
        End Set
    End Property
    Public Function EditingControlWantsInputKey(ByVal keyData As System.Windows.Forms.Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean _
       Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Enter and Escape always stay with the editor; any other key goes to the editor only when
        ' the grid does not claim it, so an arrow key the grid wants returns False.
        Select Case keyData
            Case Keys.Enter, Keys.Escape
                Return True
        End Select
        Return Not dataGridViewWantsInputKey
    End Function

    Public ReadOnly Property EditingPanelCursor() As System.Windows.Forms.Cursor Implements System.Windows.Forms.IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object Implements System.Windows.Forms.IDataGridViewEditingControl.GetEditingControlFormattedValue
        ' The text is returned as typed, whatever the error context.
        Return Me.Text
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements System.Windows.Forms.IDataGridViewEditingControl.PrepareEditingControlForEdit

    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' False keeps the editor in place when its value changes.
            Return False
        End Get
    End Property

#End Region

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        ' Notify the DataGridView that the contents of the cell 
        ' have changed.
        MyBase.OnTextChanged(e)
        ' The flag tells the grid the edit holds a new value, and NotifyCurrentCellDirty makes the
        ' grid treat the cell as edited, so the text is committed when editing ends.
        Me._valueChanged = True
        Me._dataGridView.NotifyCurrentCellDirty(True)
    End Sub

End Class
