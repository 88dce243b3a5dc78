' Adapts the PBList control so a DataGridView can host it as a cell editor. The grid assigns its
' own reference, the row index and the changed flag through the interface properties and reads
' them back. Values pass through the formatted-value property, and key routing decides which
' keystrokes the control keeps while editing.
Imports JalroDex

Friend Class CellPBLIST
    Inherits PBList
    Implements IDataGridViewEditingControl
    ''' <summary>
    ''' Grid currently hosting this editor; only stored here for the grid to read back.
    ''' </summary>
    Private _dataGridView As DataGridView
    Private _rowIndex As Integer
    ''' <summary>
    ''' Changes only through EditingControlValueChanged, which the grid uses to decide whether the
    ''' cell needs committing.
    ''' </summary>
    Private _valueChanged As Boolean

    Public Sub ApplyCellStyleToEditingControl(dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle) Implements System.Windows.Forms.IDataGridViewEditingControl.ApplyCellStyleToEditingControl
    End Sub

    Public Property EditingControlDataGridView As System.Windows.Forms.DataGridView Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return _dataGridView
        End Get
        Set(value As System.Windows.Forms.DataGridView)
            _dataGridView = value
        End Set
    End Property

    ''' <summary>
    ''' The getter reports the text of LSTWords, while the setter writes the cell value's ToString
    ''' form into txtSelection.
    ''' </summary>
    Public Property EditingControlFormattedValue As Object Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return LSTWords.Text
        End Get
        Set(value As Object)
            txtSelection.Text = value.ToString()
        End Set
    End Property

    Public Property EditingControlRowIndex As Integer Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return _rowIndex
        End Get
        Set(value As Integer)
            _rowIndex = value
        End Set
    End Property

    Public Property EditingControlValueChanged As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return _valueChanged
        End Get
        Set(value As Boolean)
            _valueChanged = value
        End Set
    End Property

    ''' <summary>
    ''' Navigation keys always stay with the control so it can move within its list. Any other key
    ''' goes to the control only when the grid does not claim it. For example, Tab with
    ''' dataGridViewWantsInputKey True returns False, so the grid handles it.
    ''' </summary>
    Public Function EditingControlWantsInputKey(keyData As System.Windows.Forms.Keys, dataGridViewWantsInputKey As Boolean) As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlWantsInputKey
        Select Case keyData
            Case Keys.Up, _
                 Keys.Down, _
                 Keys.Left, _
                 Keys.Right, _
                 Keys.Home, _
                 Keys.End, _
                 Keys.PageDown, _
                 Keys.PageUp
                Return True

            Case Else
                Return Not dataGridViewWantsInputKey
        End Select
    End Function

    Public ReadOnly Property EditingPanelCursor As System.Windows.Forms.Cursor Implements System.Windows.Forms.IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    ''' <summary>
    ''' Ignores the error context and returns the same value as EditingControlFormattedValue.
    ''' </summary>
    Public Function GetEditingControlFormattedValue(context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object Implements System.Windows.Forms.IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return EditingControlFormattedValue
    End Function

    Public Sub PrepareEditingControlForEdit(selectAll As Boolean) Implements System.Windows.Forms.IDataGridViewEditingControl.PrepareEditingControlForEdit
    End Sub

    ''' <summary>
    ''' False tells the grid not to re-layout the editor when its value changes.
    ''' </summary>
    Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property

End Class
