Imports System.ComponentModel

''' <summary>
''' Date box the grid shows while a CalendarCell is edited; the picked date goes back to the cell.
''' </summary>
<ToolboxItem(False)> _
Public Class CalendarEditingControl
    Inherits JS_Date
    Implements IDataGridViewEditingControl

    ''' <summary>
    ''' The grid sets this when it hosts the control. While it is Nothing, OnTextChanged does not
    ''' notify the grid.
    ''' </summary>
    Private dataGridViewControl As DataGridView
    ''' <summary>
    ''' Tells the grid the shown date differs from the cell's value. Every text change sets it, and
    ''' the grid resets it through EditingControlValueChanged.
    ''' </summary>
    Private valueIsChanged As Boolean = False
    Private rowIndexNum As Integer

    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' The cell receives the date as a short date string in the current culture's pattern.
            Return Me.Value.ToShortDateString
        End Get
        Set(ByVal value As Object)
            ' Values that are not dates, such as Nothing or blank text, are ignored, and the box
            ' keeps its current date.
            If IsDate(value) Then Me.Value = CDate(value)
        End Set
    End Property
    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return EditingControlFormattedValue
    End Function
    ''' <summary>
    ''' Only the font comes from the cell style; colors and alignment stay the control's own.
    ''' </summary>
    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.Font = dataGridViewCellStyle.Font
    End Sub
    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property
    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Masking with KeyCode drops Shift, Ctrl and Alt, so for example Shift+Left is handled as
        ' Left.
        Select Case key And Keys.KeyCode
            ' These keys move or delete inside the date text, so the control keeps them instead of
            ' letting the grid move to another cell.
            Case Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.Delete, Keys.Back
                Return True
            Case Else
                ' Any other key goes to the grid when the grid wants it, and otherwise stays with
                ' the control.
                Return Not dataGridViewWantsInputKey
        End Select
    End Function
    ''' <summary>
    ''' Nothing needs preparing, because the date is already set through
    ''' EditingControlFormattedValue.
    ''' </summary>
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
    End Sub
    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' The box keeps its size and place when the date changes.
            Return False
        End Get
    End Property
    Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            dataGridViewControl = value
        End Set
    End Property
    Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property
    ''' <summary>
    ''' The panel behind the box shows the control's own cursor.
    ''' </summary>
    Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    ''' <summary>
    ''' A typed or picked change marks the current cell dirty so the grid commits the new date when
    ''' the cell is left. Without this call the grid does not take the edit.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        If dataGridViewControl Is Nothing Then Exit Sub
        valueIsChanged = True
        dataGridViewControl.NotifyCurrentCellDirty(True)
    End Sub
End Class
