' Lets a numeric up-down box edit numeric cells inside a DataGridView by implementing the grid's
' editing-control contract. The grid must set EditingControlDataGridView before
' PrepareEditingControlForEdit, OnValueChanged or OnKeyDown run, since each reads the current cell
' through it. Every change of Value is written straight into the grid's current cell, which is
' then marked dirty. Ctrl+D copies the cell above into the current cell, or copies one selected
' cell's value across all the selected rows and columns.
Imports System.Windows.Forms
Imports System.Windows

<System.ComponentModel.ToolboxItem(False)> _
Friend Class TVNumberEditing
    Inherits NumericUpDown
    Implements IDataGridViewEditingControl
    ''' <summary>
    ''' Owning grid, assigned by the grid through EditingControlDataGridView.
    ''' </summary>
    Private dataGridViewControl As DataGridView
    ''' <summary>
    ''' Set by OnValueChanged or by the grid. OnValueChanged clears it when Value already equals the
    ''' cell's value.
    ''' </summary>
    Private valueIsChanged As Boolean = False
    Private rowIndexNum As Integer

    Public Sub New()
    End Sub

    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return Me.Value
        End Get
        Set(ByVal value As Object)
            ' A value that isn't numeric, such as Nothing or plain text, puts 0 in the box.
            If IsNumeric(value) Then
                ' The NumericUpDown Value setter throws when the number is outside
                ' Minimum..Maximum.
                Me.Value = CDec(value)
            Else
                Me.Value = 0
            End If
            Me.Focus()
        End Set
    End Property

    Public Function GetEditingControlFormattedValue( _
            ByVal context As DataGridViewDataErrorContexts) _
            As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue

        ' The cell's formatted values are text, as the calendar editor hands them back.
        Return Me.Value.ToString()
    End Function

    Public Sub ApplyCellStyleToEditingControl( _
            ByVal dataGridViewCellStyle As DataGridViewCellStyle) _
            Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl

        Me.Font = dataGridViewCellStyle.Font
    End Sub

    Public Property EditingControlRowIndex() As Integer _
            Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property

    Public Function EditingControlWantsInputKey( _
            ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) _
            As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Masking with Keys.KeyCode drops Shift, Ctrl and Alt, so Shift+Left still counts as Left.
        ' The box keeps the arrow and paging keys, and it takes any other key only when the grid
        ' does not want it.
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, _
                Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                Return Not dataGridViewWantsInputKey
        End Select
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) _
        Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' The selectAll argument is not read. The row index is taken from the grid's current row
        ' instead.
        rowIndexNum = dataGridViewControl.CurrentRow.Index
        Me.Select(0, Len(MyBase.ToString()))
        Me.Focus()
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() _
        As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' False tells the grid not to move the editor when the value changes.
            Return False
        End Get
    End Property

    Public Property EditingControlDataGridView() _
        As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            dataGridViewControl = value
        End Set
    End Property

    Public Property EditingControlValueChanged() _
        As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() _
        As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
        ' The current cell's value, passed through Funs.JS_fIsNull with 0, is compared with Value.
        ' Only a real difference is written back. Marking the cell dirty and then clean again
        ' makes the grid notice the edit without leaving the cell in a dirty state.
        If Funs.JS_fIsNull(dataGridViewControl.CurrentCell.Value, 0) <> Me.Value Then
            valueIsChanged = True
            dataGridViewControl.CurrentCell.Value = Me.Value
            Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
            Me.EditingControlDataGridView.NotifyCurrentCellDirty(False)
        Else
            valueIsChanged = False
        End If
    End Sub

    ' A typed number reaches Value, as in JS_NumericUpDown.
    Protected Overrides Sub UpdateEditText()
        MyBase.UpdateEditText()
        ChangingText = False
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        MyBase.OnLeave(e)
    End Sub

    Protected Overrides Sub OnKeyDown(e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
        Select Case (e.KeyCode)
            Case Keys.D
                If e.Control Then
                    With Me.dataGridViewControl
                        ' Row 0 has no row above it, so Ctrl+D does nothing in the first row. This
                        ' also applies to a multi-cell selection.
                        If (.CurrentCell.RowIndex <= 0) Then Exit Sub
                        If .SelectedCells.Count = 1 Then
                            Dim intColIndex As Integer = .CurrentCell.ColumnIndex
                            ' Copies the value of the same column one row up, then shows it in the
                            ' box.
                            .CurrentCell.Value = .Item(intColIndex, .CurrentCell.RowIndex - 1).Value
                            Me.Value = CDec(.CurrentCell.Value)
                        Else
                            Dim colIndex As Collections.ObjectModel.Collection(Of Integer) = New ObjectModel.Collection(Of Integer)
                            Dim rowIndex As Collections.ObjectModel.Collection(Of Integer) = New ObjectModel.Collection(Of Integer)

                            Dim colIndexNum As Integer = -1
                            Dim rowIndexNum As Integer = -1

                            ' An index is skipped only when it equals the previous selected cell's
                            ' index. An index that repeats without being adjacent in SelectedCells
                            ' is therefore listed again. For example, cells (1,2) and (1,3) give
                            ' columns [1] and rows [2,3].
                            For i As Integer = 0 To .SelectedCells.Count - 1
                                If colIndexNum = .SelectedCells.Item(i).ColumnIndex Then
                                    Continue For
                                End If
                                colIndexNum = .SelectedCells(i).ColumnIndex
                                colIndex.Add(colIndexNum)
                            Next

                            For i As Integer = 0 To .SelectedCells.Count - 1
                                If rowIndexNum = .SelectedCells.Item(i).RowIndex Then
                                    Continue For
                                End If
                                rowIndexNum = .SelectedCells(i).RowIndex
                                rowIndex.Add(rowIndexNum)
                            Next

                            ' The source value is the last entry of SelectedCells, not the current
                            ' cell.
                            Dim value As Object = .SelectedCells.Item(.SelectedCells.Count - 1).Value
                            ' Visits every listed column and row pair and skips read-only cells.
                            ' Each write makes that cell current and wraps the assignment in
                            ' BeginEdit and EndEdit.
                            For c As Integer = 0 To colIndex.Count - 1
                                For r As Integer = 0 To rowIndex.Count - 1
                                    If .Item(colIndex.Item(c), rowIndex.Item(r)).ReadOnly Then
                                        Continue For
                                    End If
                                    If .Item(colIndex.Item(c), rowIndex.Item(r)).ReadOnly Then
                                        Continue For
                                    Else
                                        .CurrentCell = .Item(colIndex.Item(c), rowIndex.Item(r))
                                        .BeginEdit(True)
                                        .Item(colIndex.Item(c), rowIndex.Item(r)).Value = value
                                        .EndEdit()
                                    End If
                                Next
                            Next
                            ' CurrentCell is now the last writable cell that was visited, so the
                            ' box shows that cell's value.
                            Me.Value = CDec(.CurrentCell.Value)
                        End If
                    End With

                End If
        End Select
    End Sub

End Class
