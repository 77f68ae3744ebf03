' Lets a JS_ComboEx act as the in-cell editor of a DataGridView through
' IDataGridViewEditingControl. The grid must set EditingControlDataGridView first, because editing
' setup, text changes, the F5 key and the changed-flag setter all read the grid's current row or
' cell through it. Text is the only value carried: each text change that differs from the cell is
' written straight into the cell, and setting the changed flag copies the cell back into the text.
Imports System.Windows.Forms
Imports System.ComponentModel

<ToolboxItem(False)> _
Friend Class JS_GridColComboExEdit
    Inherits JS_ComboEx

    Implements IDataGridViewEditingControl ' 继承类代理方法

    Private dataGridViewControl As DataGridView ' 此控制所属的DataGridView
    Private valueIsChanged As Boolean = False ' 此控制的值是否已更改
    Private rowIndexNum As Integer ' 此控制所在的行号
    ' 构造方法，设置基础属性
    Public Sub New()
        IsEmbed = True
        Multiline = False ' 不允许多行，回车作为选中
    End Sub
    ' DataGridView中的当前单元格所代表的控件的值
    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return Me.Text
        End Get
        Set(ByVal value As Object)
            Me.Text = CStr(value)
            Me.Focus()
        End Set
    End Property
    ' 获取控件的值
    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Me.Text
    End Function
    ' 设置控件外观
    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.Font = dataGridViewCellStyle.Font
    End Sub
    ' 此控件所在的行号
    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property
    ' 是否允许按键退出当前单元格编辑
    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Masking with Keys.KeyCode drops modifiers, so Shift+Left counts as Left and the combo
        ' keeps it instead of the grid moving to another cell.
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Keys.F5 ' 获取下拉列表值
                ' F5 asks the current cell's column to reload its list; that column must be a
                ' JS_GridColComboEx or the cast fails, and with no Return here the function gives
                ' False.
                Dim Column As JS_GridColComboEx = dataGridViewControl.CurrentCell.OwningColumn
                Column.DataLoad()
            Case Else
                ' Any other key stays with the combo only when the grid does not claim it.
                Return Not dataGridViewWantsInputKey
        End Select
    End Function
    ' 准备编辑列
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' 获取此控件所在的行号
        rowIndexNum = dataGridViewControl.CurrentRow.Index

        ' 选中控件中的所有文本，以备编辑
        Me.SelectAll()

        ' 获取焦点，可以接收键盘事件
        Me.Focus()
    End Sub
    ' 值改变时，控件是否重新定位
    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property
    ' 此控件所在的DataGridView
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
            ' Each set reloads the text from the current cell through Funs.JS_fIsNull; if the text
            ' actually changes, OnTextChanged then finds it equal to the cell and sets the flag
            ' back to False, whatever value was passed in.
            Me.Text = Funs.JS_fIsNull(dataGridViewControl.CurrentCell.Value, "")
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() As System.Windows.Forms.Cursor Implements System.Windows.Forms.IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Protected Overrides Sub OnTextChanged(ByVal eventargs As System.EventArgs)
        ' Example: the cell holds "A" and the user types to make "AB"; the strings differ, so the
        ' flag is set and "AB" is stored in the cell at once rather than at commit.
        If String.Compare(Funs.JS_fIsNull(dataGridViewControl.CurrentCell.Value, ""), Me.Text) <> 0 Then
            valueIsChanged = True
            dataGridViewControl.CurrentCell.Value = Me.Text
            ' The dirty state is raised and cleared right away, since the value is already stored
            ' in the cell.
            Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
            Me.EditingControlDataGridView.NotifyCurrentCellDirty(False)
            ' TextChanged listeners are raised only for text that differs from the cell.
            MyBase.OnTextChanged(eventargs)
        Else
            valueIsChanged = False
        End If
    End Sub
    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        MyBase.OnLeave(e)
    End Sub
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
    End Sub
End Class
