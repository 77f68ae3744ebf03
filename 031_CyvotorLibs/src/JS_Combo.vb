' A ComboBox subclass that draws its drop-down list as several data columns with alternating row
' colours, sizes those columns from the bound data the first time the list opens, and reloads its
' items from a SQL query string. Keystrokes raise the AddNew, Copy and RefreshCompleted events. F5
' and F3 reload the items, and F3 then opens a search dialog whose chosen text selects the
' matching item. The column count drives three per-column collections (names, widths, numeric
' flags). AutoAddColWith keeps them sized, OnDropDown fills them, and OnDrawItem reads them by the
' same index, so they must stay in step. During a reload the _IsDataLoading flag suppresses
' SelectedIndexChanged, so handlers never see the temporary selections made while rebinding.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Public Class JS_Combo
    Inherits ComboBox

#Region "Khai báo Events"
    Public Delegate Sub OnAddNew(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnCopy(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnRefreshCompleted(ByVal Sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Shadows hides any inherited member of the same name. AddNew is raised by F2 and by
    ''' validation when AllowAddnew is set, Copy by Ctrl+D, and RefreshCompleted after each F5 or F3
    ''' reload.
    ''' </summary>
    Shadows Event AddNew As OnAddNew
    Shadows Event Copy As OnCopy
    Shadows Event RefreshCompleted As OnRefreshCompleted
#End Region

#Region "Khai báo Varis"
    ''' <summary>
    ''' When True, the Up and Down arrows in ProcessCmdKey step through the items instead of going
    ''' to the base control.
    ''' </summary>
    Private _Embed As Boolean = False
    Private _LockedEdit As Boolean = False
    Private _StatusText As String = "Nhấn: F3 - Tìm kiếm, F4 - Hiện danh sách, F5 - Làm tươi danh sách"
    ''' <summary>
    ''' Read by OnValidating: when True, typed text with no exact match in the list is cleared.
    ''' </summary>
    Private _Required As Boolean = True
    Private _AllowAddNew As Boolean = False
    Private _AutoComplete As Boolean = True
    Private _AutoDropDown As Boolean = True
    ''' <summary>
    ''' When True, column widths are measured from the data on the first drop-down. When False, the
    ''' widths the user supplied are kept and AutoAddColWith pads them with 50.
    ''' </summary>
    Private _AutoColWidths As Boolean = True
    ''' <summary>
    ''' Number of columns drawn and measured; zero makes OnDrawItem draw each item's plain string.
    ''' </summary>
    Private _Columns As Byte = 1

    Private _BackColorEven As Color = Color.White
    Private _BackColorOdd As Color = Color.Honeydew
    ''' <summary>
    ''' Filled in OnDropDown with the names of the first _Columns item properties; OnDrawItem looks
    ''' up cell values through these names.
    ''' </summary>
    Private _ColumnNames As Collection(Of String) = New Collection(Of String)
    Private _ColumnWidth As Collection(Of Integer) = New Collection(Of Integer)
    ''' <summary>
    ''' Per-column flag: when True and the cell text is numeric, the value is formatted with
    ''' _DigitDecimal places and right-aligned.
    ''' </summary>
    Private _ColNumber As Collection(Of Boolean) = New Collection(Of Boolean)
    ''' <summary>
    ''' True once the column layout has been computed. OnDataSourceChanged and AutoAddColWith (in
    ''' auto mode) reset it so the next drop-down measures again.
    ''' </summary>
    Private _TheFirstDropdown As Boolean = False

    Private _DigitDecimal As Short
    Private _SQLSource As String
    Private _SQLTableName As String
    Private _SQLException As String
    Private _SQLOrder As String
    ''' <summary>
    ''' Set only for the duration of ChangeSQLSource; OnSelectedIndexChanged checks it.
    ''' </summary>
    Private _IsDataLoading As Boolean
    ''' <summary>
    ''' Colour saved in OnEnter and restored in OnLeave.
    ''' </summary>
    Private _BackColor As Color
    Private _FocusColor As Color = Color.Yellow
    Private _SQLSearchID As String
    Private _IsNoRow As Boolean = True
#End Region

#Region "Khai báo Thuộc tính"
    <Browsable(False)> Public ReadOnly Property IsDataLoading() As Boolean
        Get
            Return _IsDataLoading
        End Get
    End Property

    ''' <summary>
    ''' Setting the value field also sets DisplayMember to the same field, so the shown text and the
    ''' value come from one column unless DisplayMember is set afterwards.
    ''' </summary>
    Public Overloads Property ValueMember() As String
        Get
            Return MyBase.ValueMember
        End Get
        Set(ByVal Value As String)
            MyBase.ValueMember = Value
            Me.DisplayMember = Value
        End Set
    End Property

    <Category("Welvotro"), Description("Cho phép Lock/Unlock khi chuyển Status")> Public Property LockedEdit() As Boolean
        Get
            Return _LockedEdit
        End Get
        Set(ByVal Value As Boolean)
            _LockedEdit = Value
        End Set
    End Property

    <Browsable(False), Category("Welvotro"), Description("Cho phép xác định Combo có phải đang nhúng vào Grid hay không")> Public Property Embed() As Boolean
        Get
            Return _Embed
        End Get
        Set(ByVal Value As Boolean)
            _Embed = Value
        End Set
    End Property

    <Category("Welvotro"), Description("Hiển thị nội dung ở Status bar")> Public Property StatusText() As String
        Get
            Return _StatusText
        End Get
        Set(ByVal Value As String)
            _StatusText = Value
        End Set
    End Property

    <Category("Welvotro"), Description("Bắt buộc dữ liệu nhập phải có trong danh sách hay không?"), DefaultValue(True)> _
    Public Property Required() As Boolean
        Get
            Return _Required
        End Get
        Set(ByVal Value As Boolean)
            _Required = Value
        End Set
    End Property

    <Category("Welvotro"), Description("Cho phép mở Forn để tạo mới danh mục"), DefaultValue(False)> _
    Public Property AllowAddnew() As Boolean
        Get
            Return _AllowAddNew
        End Get
        Set(ByVal Value As Boolean)
            _AllowAddNew = Value
        End Set
    End Property

    <Browsable(False), Category("Welvotro"), Description("Get or Set the Type of Column is Number")> Public Property ColNumber() As Collection(Of Boolean)
        Get
            Return _ColNumber
        End Get
        Set(ByVal Value As Collection(Of Boolean))
            _ColNumber = Value
        End Set
    End Property

    <Browsable(False), Category("Welvotro"), Description("Get or Set the Width of Columns")> Public Property ColumnWidths() As Collection(Of Integer)
        Get
            Return _ColumnWidth
        End Get
        Set(ByVal value As Collection(Of Integer))
            _ColumnWidth = value
        End Set
    End Property

    <Category("Welvotro"), Description("Get or Set the Width of Columns are or not AutoResize"), DefaultValue(True)> _
    Public Property AutoColWidths() As Boolean
        Get
            Return _AutoColWidths
        End Get
        Set(ByVal Value As Boolean)
            _AutoColWidths = Value
            AutoAddColWith()
        End Set
    End Property

    <Category("Welvotro"), Description("Get or Set the DropList of ComboBox are or not AutoDropDown"), DefaultValue(True)> _
   Public Property AutoDropDown() As Boolean
        Get
            Return _AutoDropDown
        End Get
        Set(ByVal Value As Boolean)
            _AutoDropDown = Value
        End Set
    End Property

    <Category("Welvotro"), Description("Get or Set the Number of Columns"), DefaultValue(1)> _
    Public Property Columns() As Byte
        Get
            Return _Columns
        End Get
        Set(ByVal value As Byte)
            _Columns = value
            AutoAddColWith()
        End Set
    End Property

    <Category("Welvotro"), Description("Get or Set the Number of Decimal"), DefaultValue(0)> Public Property DigitDecimal() As Short
        Get
            Return _DigitDecimal
        End Get
        Set(ByVal value As Short)
            _DigitDecimal = value
        End Set
    End Property

    <Category("Welvotro"), Description("Get or Set the Coler of Even row")> Public Property BackColorEven() As Color
        Get
            Return _BackColorEven
        End Get
        Set(ByVal value As Color)
            _BackColorEven = value
        End Set
    End Property

    <Category("Welvotro"), Description("Get or Set the Coler of Odd row")> Public Property BackColorOdd() As System.Drawing.Color
        Get
            Return _BackColorOdd
        End Get
        Set(ByVal value As System.Drawing.Color)
            _BackColorOdd = value
        End Set
    End Property

    <Category("Welvotro"), Description("Đổi màu nền khi Focus")> Public Property FocusColor() As Color
        Get
            Return _FocusColor
        End Get
        Set(ByVal Value As Color)
            _FocusColor = Value
        End Set
    End Property

    <Browsable(False), Category("Welvotro"), Description("Nhập câu truy vấn để load dữ liệu"), DefaultValue(CType(Nothing, String))> Public Property SQLSource() As String
        Get
            Return _SQLSource
        End Get
        Set(ByVal Value As String)
            _SQLSource = Value
        End Set
    End Property

    <Browsable(False), Category("Welvotro"), Description("Mã dữ liệu tạo màn hình tìm kiếm"), DefaultValue("")> _
    Public Property SQLSearchID() As String
        Get
            Return _SQLSearchID
        End Get
        Set(ByVal Value As String)
            _SQLSearchID = Value
        End Set
    End Property
    <Browsable(False), Category("Welvotro"), Description("Nhập tên bảng dữ liệu để phục vụ cho màn hình tìm kiếm"), DefaultValue(CType(Nothing, String))> _
    Public Property SQLTableName() As String
        Get
            Return _SQLTableName
        End Get
        Set(ByVal Value As String)
            _SQLTableName = Value
        End Set
    End Property

    <Browsable(False), Category("Welvotro"), Description("Điều kiện loại trừ khi tìm kiếm"), DefaultValue(CType(Nothing, String))> Public Property SQLException() As String
        Get
            Return _SQLException
        End Get
        Set(ByVal Value As String)
            _SQLException = Value
        End Set
    End Property

    <Browsable(False), Category("Welvotro"), Description("Điều kiện loại trừ khi tìm kiếm"), DefaultValue(CType(Nothing, String))> _
       Public Property SQLOrder() As String
        Get
            Return _SQLOrder
        End Get
        Set(ByVal Value As String)
            _SQLOrder = Value
        End Set
    End Property
    <Browsable(False), DefaultValue(False)> Public Property IsNoRow() As Boolean
        Get
            Return _IsNoRow
        End Get
        Set(ByVal Value As Boolean)
            _IsNoRow = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter always reports OwnerDrawVariable, and any other value throws, so the custom
    ''' painting in OnDrawItem cannot be turned off through this property.
    ''' </summary>
    Public Overloads Property DrawMode() As DrawMode
        Get
            Return DrawMode.OwnerDrawVariable
        End Get
        Set(ByVal value As DrawMode)
            If value <> DrawMode.OwnerDrawVariable Then
                Throw New NotSupportedException("Needs to be DrawMode.OwnerDrawVariable")
            End If
            MyBase.DrawMode = DrawMode.OwnerDrawVariable
        End Set
    End Property

    ''' <summary>
    ''' Only DropDown is accepted because the type-ahead in OnKeyPress edits Text and the selection
    ''' range.
    ''' </summary>
    Public Overloads Property DropDownStyle() As ComboBoxStyle
        Get
            Return MyBase.DropDownStyle
        End Get
        Set(ByVal value As ComboBoxStyle)
            If value <> ComboBoxStyle.DropDown Then
                Throw New NotSupportedException("ComboBoxStyle.DropDown is the only supported style")
            End If
            MyBase.DropDownStyle = ComboBoxStyle.DropDown
        End Set
    End Property

    ''' <summary>
    ''' Reads the selected item's property at position ColIndex in the binding's property list.
    ''' DBNull and Nothing both come back as Nothing, and so does the result when there is no
    ''' binding.
    ''' </summary>
    <Browsable(False)> Default Public ReadOnly Property ColValues(ByVal ColIndex As Integer) As Object
        Get
            If Me.DataManager Is Nothing Then Return Nothing
            Dim collProperty As PropertyDescriptorCollection = Me.DataManager.GetItemProperties
            Dim TheValue As Object = FilterItemOnProperty(SelectedItem, collProperty(ColIndex).Name)
            If TheValue Is DBNull.Value OrElse TheValue Is Nothing Then TheValue = Nothing
            Return TheValue
        End Get
    End Property

    ''' <summary>
    ''' Same lookup by property name, except that a missing binding, DBNull or Nothing all give an
    ''' empty string.
    ''' </summary>
    <Browsable(False)> Default Public ReadOnly Property ColValues(ByVal ColName As String) As Object
        Get
            If Me.DataManager Is Nothing Then Return ""
            Dim TheValue As Object = FilterItemOnProperty(SelectedItem, ColName)
            If TheValue Is DBNull.Value OrElse TheValue Is Nothing Then TheValue = ""
            Return TheValue
        End Get
    End Property

    ''' <summary>
    ''' Returns an empty string rather than Nothing when no item is selected.
    ''' </summary>
    <Browsable(False)> Public Property SelectedValue() As Object
        Get
            If SelectedIndex < 0 Then Return ""
            Return MyBase.SelectedValue
        End Get
        Set(ByVal Value As Object)
            MyBase.SelectedValue = Value
        End Set
    End Property
#End Region

#Region "Events Handler"
    ''' <summary>
    ''' Computes the column layout once per data source. For each of the first _Columns properties
    ''' it stores the name and, in auto mode, measures every item's formatted text, keeping the
    ''' widest up to 300 px. It then adds 20 px of padding and caps the result at 300. Example:
    ''' columns measuring 40 and 310 become 60 and 300, so the drop-down width is 30 + 60 + 300 =
    ''' 390.
    ''' </summary>
    Protected Overrides Sub OnDropDown(ByVal e As System.EventArgs)
        MyBase.OnDropDown(e)
        If Me.DataManager Is Nothing Then Exit Sub
        If _TheFirstDropdown Then Exit Sub

        Dim TheWidth As Integer = 30
        Dim TheValue As String
        Dim TheWithCol As Integer
        Dim CollProperty As PropertyDescriptorCollection = Me.DataManager.GetItemProperties
        _ColumnNames.Clear()
        ' In manual mode the existing widths are left alone and only summed into the drop-down
        ' width.
        If _AutoColWidths Then _ColumnWidth.Clear()
        For i As Integer = 0 To _Columns - 1
            _ColumnNames.Add(CollProperty(i).Name)
            If _AutoColWidths Then
                TheWithCol = 0
                For j As Integer = 0 To Me.DataManager.Count - 1
                    TheValue = Convert.ToString(FilterItemOnProperty(Items(j), CollProperty(i).Name))
                    ' Uses the same number and date formatting as OnDrawItem, so the measured
                    ' width matches the text that is drawn.
                    If IsNumeric(TheValue) AndAlso _ColNumber(i) Then
                        TheValue = FormatNumber(TheValue, _DigitDecimal)
                    ElseIf IsDate(TheValue) And TheValue.Length > 7 Then
                        TheValue = FormatDateTime(CDate(TheValue), DateFormat.ShortDate)
                    End If
                    If TextRenderer.MeasureText(TheValue.ToString, Me.Font).Width > TheWithCol Then
                        TheWithCol = TextRenderer.MeasureText(TheValue.ToString, Me.Font).Width
                    End If
                    ' Stops scanning once the cap is reached, since a wider value would be cut
                    ' back to 300 anyway.
                    If TheWithCol >= 300 Then Exit For
                Next
            End If
            TheWithCol += 20
            TheWithCol = CInt(IIf(300 > TheWithCol, TheWithCol, 300))
            If _AutoColWidths Then _ColumnWidth.Add(TheWithCol)
            TheWidth += _ColumnWidth(i)
        Next
        Me.DropDownWidth = TheWidth
        ' Later drop-downs skip the measuring until the data source changes.
        _TheFirstDropdown = True
    End Sub

    ''' <summary>
    ''' A new data source can have different fields and values, so the layout is recomputed on the
    ''' next drop-down.
    ''' </summary>
    Protected Overrides Sub OnDataSourceChanged(ByVal e As System.EventArgs)
        MyBase.OnDataSourceChanged(e)
        _TheFirstDropdown = False
    End Sub

    ''' <summary>
    ''' Unselected rows get the even or odd background by index parity and black text; the selected
    ''' row keeps the system highlight with white text. Each column's text is then drawn in a
    ''' rectangle of its stored width, placed left to right, with grey separator lines between
    ''' columns.
    ''' </summary>
    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        MyBase.OnDrawItem(e)
        If Me.DataManager Is Nothing Then Exit Sub
        If Me.DesignMode Then Exit Sub
        e.DrawBackground()
        Dim rec As Rectangle = e.Bounds
        Dim progressWidth As Integer = 0
        Dim backgroundColor As Color
        Dim TheTextColor As Color
        If (e.State And DrawItemState.Selected) = 0 Then
            ' Index 0 and other even indexes use _BackColorEven; index 3, for example, gives a
            ' remainder of 1 and uses _BackColorOdd.
            backgroundColor = IIf(Convert.ToBoolean(e.Index Mod 2), _BackColorOdd, _BackColorEven)
            Dim backgroundBrush = New SolidBrush(backgroundColor)
            e.Graphics.FillRectangle(backgroundBrush, e.Bounds)
            backgroundBrush.Dispose()
            TheTextColor = Color.Black
        Else
            TheTextColor = Color.White
        End If
        Dim ThePen As New Pen(SystemColors.GrayText)
        Dim TheBrush As New SolidBrush(TheTextColor)
        ' With zero columns the whole item is drawn as one string.
        If Convert.ToBoolean(_Columns) = False Then
            e.Graphics.DrawString(Convert.ToString(Items(e.Index)), Me.Font, TheBrush, rec)
        Else
            ' In right-to-left mode the columns are placed from the last to the first, so the last
            ' column ends up leftmost, and the text is drawn right-to-left without the number or
            ' date formatting.
            If Me.RightToLeft.Equals(Windows.Forms.RightToLeft.Yes) = True Then
                Dim TheFormat As StringFormat = New StringFormat()
                TheFormat.Alignment = StringAlignment.Near
                TheFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
                Dim TheText As String
                For i As Integer = CInt(_Columns - 1) To CInt(0) Step -1
                    ' A column whose width is zero is skipped entirely and takes no space.
                    If Convert.ToBoolean(_ColumnWidth(i)) Then
                        TheText = Convert.ToString(FilterItemOnProperty(Items(e.Index), _ColumnNames(i)))
                        rec.X = progressWidth
                        ' The last column gets 10 extra pixels.
                        If i = _Columns - 1 Then rec.Width = _ColumnWidth(i) + 10 Else rec.Width = _ColumnWidth(i)
                        progressWidth = rec.Right
                        e.Graphics.DrawString(TheText, Me.Font, TheBrush, rec, TheFormat)
                        ' A separator follows each column except column 0, which is placed last in
                        ' this branch.
                        If i > 0 Then
                            e.Graphics.DrawLine(ThePen, rec.Right, rec.Top, rec.Right, rec.Bottom)
                        End If
                    End If
                Next
                TheFormat.Dispose()
            Else
                Dim TheText As String
                For i As Integer = 0 To _Columns - 1
                    If Convert.ToBoolean(_ColumnWidth(i)) Then
                        TheText = Convert.ToString(FilterItemOnProperty(Items(e.Index), _ColumnNames(i)))
                        Dim TheFormat As StringFormat = New StringFormat()
                        ' Numeric cells in flagged columns are formatted and right-aligned.
                        ' Date-like text longer than 7 characters is shown as a short date and
                        ' centred. Everything else keeps the default near alignment.
                        If IsNumeric(TheText) AndAlso _ColNumber(i) Then
                            TheText = FormatNumber(TheText, _DigitDecimal)
                            TheFormat.Alignment = StringAlignment.Far
                        ElseIf IsDate(TheText) And TheText.Length > 7 Then
                            TheText = FormatDateTime(CDate(TheText), DateFormat.ShortDate)
                            TheFormat.Alignment = StringAlignment.Center
                        End If
                        rec.X = progressWidth
                        If i = _Columns - 1 Then rec.Width = _ColumnWidth(i) + 10 Else rec.Width = _ColumnWidth(i)
                        progressWidth = rec.Right
                        e.Graphics.DrawString(TheText.ToString, Me.Font, TheBrush, rec, TheFormat)
                        ' A separator follows each column except the last.
                        If i < _Columns - 1 Then
                            e.Graphics.DrawLine(ThePen, rec.Right, rec.Top, rec.Right, rec.Bottom)
                        End If
                        TheFormat.Dispose()
                    End If
                Next
            End If
        End If
        ThePen.Dispose()
        TheBrush.Dispose()
        ' Drawn last so the focus rectangle sits on top of the cell text and separator lines.
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' F2 raises AddNew, F5 reloads, Delete clears the selection, F3 reloads and then opens the
    ''' search dialog, and Ctrl+D raises Copy.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
        Select Case e.KeyCode
            Case Keys.F2
                RaiseEvent AddNew(Me, New EventArgs)
            Case Keys.F5
                ' RefreshCompleted is raised even when ChangeSQLSource returned early or reported
                ' an error.
                Me.ChangeSQLSource()
                RaiseEvent RefreshCompleted(Me, New EventArgs)
            Case Keys.Delete
                SelectedIndex = -1
            Case Keys.F3
                Me.ChangeSQLSource()
                RaiseEvent RefreshCompleted(Me, New EventArgs)
                ' The reload runs before the dialog, so the dialog's result is matched against
                ' fresh items.
                OnFind(Me, New EventArgs())
            Case Keys.D
                If e.Control Then
                    RaiseEvent Copy(Me, New EventArgs)
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Selects the item whose text exactly matches txt. Resetting to -1 first makes the assignment
    ''' of idx a change, even if idx was already selected. With no match the selection is cleared.
    ''' </summary>
    Sub CopyText(ByVal txt As String)
        Dim idx As Integer = FindStringExact(txt)
        If idx >= 0 Then
            Me.SelectedIndex = -1
            Me.SelectedIndex = idx
            Me.Text = txt
        Else
            Me.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Type-ahead: takes the text before the caret plus the typed character and selects the first
    ''' item that starts with it, highlighting the auto-completed rest. Example: with an item
    ''' "Hanoi", typing "H" into empty text selects it with SelectionStart 1 and SelectionLength 4.
    ''' With no match, the typed text stays and the list is opened.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        ' Control characters such as Backspace are left to the base control.
        If Char.IsControl(e.KeyChar) Then Exit Sub
        ' Opens the list on the first printable key only if AutoDropDown is set.
        If Not DroppedDown Then DroppedDown = _AutoDropDown
        Dim str As String = Text.Substring(0, SelectionStart) + e.KeyChar
        SelectedIndex = FindString(str)
        If SelectedIndex >= 0 Then
            SelectionStart = str.Length
            SelectionLength = Text.Length - SelectionStart
        Else
            DroppedDown = True
            Text = str
            SelectionStart = Text.Length
        End If
        ' Marks the key as handled, because the text has already been set above and the base
        ' control must not insert the character again.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Up and Down are intercepted only when Embed is True. Returning True marks the key as
    ''' processed, and the selection stops at the first or last item instead of wrapping.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Up
                If Not Embed Then Exit Select
                If SelectedIndex > 0 Then
                    SelectedIndex -= 1
                    SelectAll()
                End If
                Return True
            Case Keys.Down
                If Not Embed Then Exit Select
                If SelectedIndex + 1 < Items.Count Then
                    SelectedIndex += 1
                    SelectAll()
                End If
                Return True
            ' Delete clears both the selection and the text, then still goes to the base
            ' processing.
            Case Keys.Delete
                SelectedIndex = -1
                Text = ""
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Moves the selection to the exact match of the typed text. If Required is set, the text is
    ''' not empty and nothing matches, the text is cleared and either AddNew is raised or a message
    ''' is shown. e.Cancel is not set, so focus still leaves the control.
    ''' </summary>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnValidating(e)
        SelectedIndex = FindStringExact(Text)
        If _Required AndAlso SelectedIndex = -1 AndAlso Text <> Nothing Then
            If SelectedIndex >= 0 Then Exit Sub
            Me.Text = Nothing
            If AllowAddnew Then
                RaiseEvent AddNew(Me, New EventArgs)
            Else
                MsgBox("The values you type not in the Combobox List", MsgBoxStyle.Exclamation, "The Item must be require")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Public way to run the same reload that F5 triggers.
    ''' </summary>
    Public Sub DataLoad()
        ChangeSQLSource()
    End Sub
    ''' <summary>
    ''' Swallows selection-change notifications while ChangeSQLSource rebinds and reselects.
    ''' </summary>
    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As System.EventArgs)
        If _IsDataLoading Then Exit Sub
        MyBase.OnSelectedIndexChanged(e)
    End Sub

    ''' <summary>
    ''' Emptying the text also drops the selection, so an empty box never keeps a stale selected
    ''' item.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)
        If Me.Text = Nothing Then SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' The current colour is saved before the focus colour is applied. OnLeave restores it, so the
    ''' saved value is only right if Enter comes before Leave.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        MyBase.OnEnter(e)
        _BackColor = Me.BackColor
        Me.BackColor = FocusColor
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        MyBase.OnLeave(e)
        Me.BackColor = _BackColor
    End Sub

    ''' <summary>
    ''' Does nothing unless SQLTableName is set. It passes the search settings to the dialog and,
    ''' when the dialog returns Yes, selects the exact match of its SelectedText, or clears the
    ''' selection if there is none. The dialog is disposed afterwards.
    ''' </summary>
    Public Overridable Sub OnFind(ByVal Sender As Object, ByVal e As System.EventArgs)
        If String.IsNullOrEmpty(SQLTableName) Then Exit Sub
        Dim Ofrm As New JS_frmComboFind()
        With Ofrm
            .IsNoRow = IsNoRow
            .SQLException = SQLException
            .SQLSearchID = SQLSearchID
            .SQLOrder = SQLOrder
            If .ShowDialog() = Windows.Forms.DialogResult.Yes Then
                SelectedIndex = FindStringExact(Ofrm.SelectedText)
            End If
        End With
        Ofrm.Dispose()
    End Sub

#End Region

#Region "Public Funtions & Sub"
    ''' <summary>
    ''' Sets owner drawing, suggest-append auto-completion, a 14 px item height and default colours,
    ''' then sizes the per-column collections for the default single column.
    ''' </summary>
    Public Sub New()
        Me.DrawMode = DrawMode.OwnerDrawVariable
        Me.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        ItemHeight = 14
        MyBase.BackColor = Color.White
        MyBase.ForeColor = Color.Black
        AutoAddColWith()
    End Sub
    ''' <summary>
    ''' Runs the default constructor first, then sets Name.
    ''' </summary>
    Public Sub New(ByVal _Name As String)
        Me.New()
        Me.Name = _Name

    End Sub
#End Region

#Region "Private Funtions & Sub"
    ''' <summary>
    ''' In manual-width mode, pads _ColumnWidth with 50 px entries or trims it down to Columns. In
    ''' auto mode, clears it and resets the first-drop-down flag so the widths are measured again.
    ''' _ColNumber is always padded with False or trimmed to Columns. Example: Columns going from 1
    ''' to 3 in manual mode turns widths [80] into [80, 50, 50] and flags [False] into [False,
    ''' False, False].
    ''' </summary>
    Private Sub AutoAddColWith()
        Dim idx As Integer
        If Not _AutoColWidths Then
            idx = _ColumnWidth.Count
            If idx < Columns Then
                For idx = _ColumnWidth.Count To Columns - 1
                    _ColumnWidth.Add(50)
                Next
            ElseIf idx > Columns Then
                For idx = _ColumnWidth.Count - 1 To Columns Step -1
                    _ColumnWidth.RemoveAt(idx)
                Next
            End If
        Else
            _ColumnWidth.Clear()
            _TheFirstDropdown = False
        End If
        idx = ColNumber.Count
        If idx < Columns Then
            For idx = _ColNumber.Count To Columns - 1
                _ColNumber.Add(False)
            Next
        ElseIf idx > Columns Then
            For idx = _ColNumber.Count - 1 To Columns Step -1
                _ColNumber.RemoveAt(idx)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Skipped at design time or when SQLSource is empty. It keeps the binding fields and the
    ''' current text, fetches the table, rebinds, restores the fields and reselects the previous
    ''' text. Errors are reported together with the SQL text, and the Finally block always clears
    ''' the loading flag.
    ''' </summary>
    Private Sub ChangeSQLSource()
        If Me.DesignMode Then Exit Sub
        If SQLSource = "" Then Exit Sub
        ' Captured before rebinding so they can be applied again to the new table.
        Dim DataMember As String = MyBase.ValueMember
        Dim DisplayMember As String = Me.DisplayMember
        Dim TheDatatable As New DataTable
        Dim strTemp As String = Text
        Try
            _IsDataLoading = True
            TheDatatable = Data.JS_fReturnDataTable(SQLSource, False)
            Me.DataSource = Nothing
            Me.DataSource = TheDatatable
            ' This setter also overwrites DisplayMember with the value field, so the next line is
            ' what restores a separate display field.
            Me.ValueMember = DataMember
            Me.DisplayMember = DisplayMember
            ' The text is emptied and reselected by exact match only when it was non-empty and the
            ' new table has rows; otherwise the box stays empty.
            Text = ""
            If Items.Count > 0 And Not strTemp = "" Then
                SelectedIndex = FindStringExact(strTemp)
            End If
        Catch ex As Exception
            Call Subs.JS_sErrShow(ex.Message & vbNewLine & SQLSource, "Thông báo lỗi ...")
        Finally
            _IsDataLoading = False
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Handles the control's own Disposed event.
    ''' </summary>
    Private Sub VT_Combo_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        GC.Collect()
    End Sub
#End Region

End Class
