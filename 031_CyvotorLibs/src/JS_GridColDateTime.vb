' Provides a DataGridView column whose cells hold DateTime values and are edited with a
' DateTimePicker that shows day/month/year hours:minutes with spin buttons. When editing starts,
' the cell's InitializeEditingControl hands the grid to the JS_GridColDateTimeEdit instance and
' loads its value, putting today's date into an empty cell. The editor then marks the cell dirty
' on each text change once it knows its grid, and the grid reads the edited value back through
' GetEditingControlFormattedValue.
Imports System.Drawing
Imports System.Data.SqlServerCe
Imports System.ComponentModel
Public Class JS_GridColDateTime
    Inherits DataGridViewColumn
    Public Sub New()
        MyBase.New(New JS_GridColDateTimeCell())
    End Sub
End Class
Public Class JS_GridColDateTimeCell
    Inherits DataGridViewTextBoxCell
    '设置编辑控件

    Public Sub New()
        ' Matches the editor's CustomFormat, so the cell shows the same day-first, 24-hour text as
        ' the picker.
        Me.Style.Format = "dd/MM/yyyy HH:mm"
    End Sub
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        ' Mono's text cell would put its own text box in the grid in place of this editor, so its setup is left out.

        Dim vCtl As JS_GridColDateTimeEdit = CType(Me.DataGridView.EditingControl, JS_GridColDateTimeEdit)
        ' The grid must be set before the value below, because OnTextChanged only notifies the
        ' grid once this is assigned.
        vCtl.EditingControlDataGridView = Me.DataGridView
        ' DBNull becomes Today, midnight of the current date; any other value goes through CDate,
        ' which fails on a value that is not a date.
        vCtl.Value = CDate(IIf(Me.Value Is DBNull.Value, Today, Me.Value))
        ' Writing that date back means an empty cell holds today's date as soon as editing starts,
        ' even if the user leaves without changing it.
        If Me.Value Is DBNull.Value Then Me.Value = vCtl.Value
        vCtl.Show()
    End Sub
    ' 返回编辑控件的类型
    Public Overrides ReadOnly Property EditType() As Type
        Get
            Return GetType(JS_GridColDateTimeEdit)
        End Get
    End Property
    ''设置值类型
    Public Overrides ReadOnly Property ValueType() As System.Type
        Get
            Return GetType(DateTime)
        End Get
    End Property
    '设置初值
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' New rows start with today's date as text in the current culture's short form, with
            ' no time part.
            Return Today.ToShortDateString()
        End Get
    End Property

End Class
<ToolboxItem(False)> _
Friend Class JS_GridColDateTimeEdit
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl
    ' 构造方法，设置基础属性·
    Private dataGridViewControl As DataGridView ' 此控制所属的DataGridView
    Private valueIsChanged As Boolean = False ' 此控制的值是否已更改
    Private rowIndexNum As Integer ' 此控制所在的行号
    Public Sub New()
        MyBase.New()
        ' A custom format together with ShowUpDown gives spin buttons over each field in place of
        ' a drop-down calendar.
        Format = DateTimePickerFormat.Custom
        CustomFormat = "dd/MM/yyyy HH:mm"
        DropDownAlign = LeftRightAlignment.Right
        ShowUpDown = True
    End Sub
    ' DataGridView中的当前单元格所代表的控件的值
    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' Gives the date alone, while GetEditingControlFormattedValue also gives hours and
            ' minutes.
            Return MyBase.Value.ToShortDateString()
        End Get
        Set(ByVal value As Object)
            ' Only strings are parsed, through DateTime.Parse with the current culture, which
            ' throws on text it cannot read; values of any other type are ignored.
            If TypeOf value Is String Then
                MyBase.Value = DateTime.Parse(CStr(value))
            End If
        End Set
    End Property
    ' 获取控件的值
    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        ' Gives hours and minutes as well as the date, in the current culture's general format,
        ' which the grid parses back with that culture.
        Return MyBase.Value.ToString("g", Globalization.CultureInfo.CurrentCulture)
    End Function
    ' 设置控件外观
    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.Font = dataGridViewCellStyle.Font
    End Sub
    ' 此控件所在的行号
    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return Me.rowIndexNum
        End Get
        Set(ByVal value As Integer)
            Me.rowIndexNum = value
        End Set
    End Property
    ' 是否允许按键退出当前单元格编辑
    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Modifiers are masked off, so arrows, Home, End and the page keys stay with the picker to
        ' move between and spin its fields.
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                Return Not dataGridViewWantsInputKey
        End Select
    End Function
    ' 准备编辑列
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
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
            Return Me.dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            Me.dataGridViewControl = value
        End Set
    End Property

    Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return Me.valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            Me.valueIsChanged = value
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() As System.Windows.Forms.Cursor Implements System.Windows.Forms.IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Protected Overrides Sub OnTextChanged(ByVal eventargs As System.EventArgs)
        ' Text changes that arrive before the grid is assigned are skipped, and TextChanged
        ' listeners are not raised for them.
        If Me.EditingControlDataGridView IsNot Nothing Then
            Me.valueIsChanged = True
            ' Only the dirty notice is sent; the new value reaches the cell when the grid commits
            ' and reads GetEditingControlFormattedValue.
            Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
            MyBase.OnTextChanged(eventargs)
        End If
    End Sub
End Class
