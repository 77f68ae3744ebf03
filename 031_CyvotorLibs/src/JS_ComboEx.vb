' Turns a text box into a combo box whose text holds a key from the SQLValueMember column of a
' DataTable, with a grid in a pop-up list that shows rows filtered by what is typed. Data comes in
' through DataLoad (a query or stored procedure), DataLoad(table) or DataCache. Each of these
' rebinds the BindingSource and grid, clears Text, puts the old text back if it still matches a
' row, and raises DataChanged. No selection is stored: SelectedIndex looks up the current Text, so
' setting SelectedIndex, SelectedValue or FindStringExact all end up writing Text. IsShowDrop
' records whether the list is open; it is set by ShowDropBox and the Opened/Closed handlers and
' read by the key, wheel, focus and validation handlers.
Imports System.Data.SqlClient
Imports System.ComponentModel

Imports System.ComponentModel.Design
Imports DevComponents.DotNetBar
<ToolboxItem(True)> _
Public Class JS_ComboEx
    Inherits JS_TextBox

    ''' <summary>
    ''' Square button docked at the right, sized to the client height; a click toggles the list.
    ''' </summary>
    Private WithEvents btnDropdown As JS_Button
    ''' <summary>
    ''' AutoClose is off, so the list closes only through the explicit Close calls in this class.
    ''' </summary>
    Private WithEvents dropDownlist As New ToolStripDropDown
    ''' <summary>
    ''' Wraps the grid so it can sit inside the ToolStripDropDown; dropGrid_Resize keeps its size
    ''' equal to the grid.
    ''' </summary>
    Private WithEvents hostCtrl As ToolStripControlHost
    Private WithEvents dropGrid As JS_ComboExDrop

    Public Delegate Sub OnDataChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub OnSelectedIndex(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Handlers may see this more than once for one change: the Text setter raises it, and the
    ''' SelectedIndex and SelectedValue setters raise it again when the index differs.
    ''' </summary>
    Public Event SelectedIndexChanged As OnSelectedIndex
    Public Event DataChanged As OnDataChanged

    ''' <summary>
    ''' Text at focus gain or at the last raise from OnTextChanged; it is compared there so that
    ''' unchanged text raises nothing.
    ''' </summary>
    Dim _TextOld As String
    ''' <summary>
    ''' True only while DataLoad() runs its query; the Finally block resets it.
    ''' </summary>
    Dim _IsDataLoading As Boolean

#Region "PROPERTY"
    ''' <summary>
    ''' Starts as an empty table, so the Rows.Count checks work before any load; the setter also
    ''' points BindSource at the new table.
    ''' </summary>
    Private _DataSource As New DataTable
    <Browsable(False)> Public Property DataSource As DataTable
        Get
            Return _DataSource
        End Get
        Set(ByVal value As DataTable)
            _DataSource = value
            BindSource.DataSource = value
        End Set
    End Property
    Private _BindSource As New BindingSource
    ''' <summary>
    ''' Outside design mode the grid gets the same BindingSource, so the filters set by Filter and
    ''' cleared by the Text setter change the rows the grid shows.
    ''' </summary>
    <Browsable(False)> Public Property BindSource As BindingSource
        Get
            Return _BindSource
        End Get
        Set(ByVal value As BindingSource)
            _BindSource = value
            If JS_IsDesignMode Then Exit Property
            dropGrid.BindSource = value
        End Set
    End Property
    ''' <summary>
    ''' When true, ReLoad does nothing, opening the list or gaining focus does not select all the
    ''' text, and validation keeps unmatched text by taking the grid's EnterText.
    ''' </summary>
    Private _IsEmbed As Boolean = False
    <Browsable(False)> Public Property IsEmbed As Boolean
        Get
            Return _IsEmbed
        End Get
        Set(ByVal value As Boolean)
            _IsEmbed = value
        End Set
    End Property
    ''' <summary>
    ''' Passed to the grid in the constructor and on every later set.
    ''' </summary>
    Private _ColumnShow As Byte = 2
    <Browsable(False)> Public Property ColumnShow As Byte
        Get
            Return _ColumnShow
        End Get
        Set(ByVal value As Byte)
            _ColumnShow = value
            If JS_IsDesignMode Then Exit Property
            dropGrid.ColumnShow = value
        End Set
    End Property
    ''' <summary>
    ''' Name of the key column; Text is matched against it in lookups and in the filter expression.
    ''' </summary>
    Private _SQLValueMember As String
    <Browsable(False)> Public Property SQLValueMember As String
        Get
            Return _SQLValueMember
        End Get
        Set(ByVal value As String)
            _SQLValueMember = value
            If JS_IsDesignMode Then Exit Property
            dropGrid.SQLValueMember = value
        End Set
    End Property
    ''' <summary>
    ''' Query text, or procedure name when IsUseSP is set, for DataLoad(); Nothing or empty means no
    ''' load.
    ''' </summary>
    Private _SQLSource As String
    <Browsable(False), _
    Category("Welvotro"), _
    Description("Nhập câu truy vấn để load dữ liệu"), _
    DefaultValue(CStr(Nothing))> _
    Public Property SQLSource As String
        Get
            Return _SQLSource
        End Get
        Set(ByVal value As String)
            _SQLSource = value
        End Set
    End Property
    Private _SQLSearchID As String
    <Browsable(False), _
    Category("Welvotro"), _
    DefaultValue(""), _
    Description("Mã dữ liệu tạo màn hình tìm kiếm")> _
    Public Property SQLSearchID As String
        Get
            Return _SQLSearchID
        End Get
        Set(ByVal value As String)
            ' The value is handed to the grid as its GridID and to the search form in OnFind.
            _SQLSearchID = value
            If JS_IsDesignMode Then Exit Property
            dropGrid.GridID = value
        End Set
    End Property
    ''' <summary>
    ''' OnFind does nothing unless this is non-empty.
    ''' </summary>
    <Browsable(False), _
    Category("Welvotro"), _
    DefaultValue(""), _
    Description("Nhập tên bảng dữ liệu để phục vụ cho màn hình tìm kiếm")> _
    Public Property SQLTableName As String
    <Browsable(False), _
    Category("Welvotro"), _
    Description("Điều kiện loại trừ khi tìm kiếm"), _
    DefaultValue(CStr(Nothing))> _
    Public Property SQLException As String
    <Browsable(False), _
    Category("Welvotro"), _
    Description("Điều kiện loại trừ khi tìm kiếm"), _
    DefaultValue(CStr(Nothing))> _
    Public Property SQLOrder As String
    ''' <summary>
    ''' Passed with ParaValue to JS_fReturnDataTable only when IsUseSP is true.
    ''' </summary>
    <Browsable(False), _
    Category("Welvotro"), _
    Description("Name of Parameter để nạp cmd nếu sử dụng SP"), _
    DefaultValue(CStr(Nothing))> _
        Public Property ParaName As String()
    <Browsable(False), _
    Category("Welvotro"), _
    Description("Name of Parameter để nạp cmd nếu sử dụng SP"), _
    DefaultValue(CStr(Nothing))> _
    Public Property ParaValue As Object()
    <Browsable(False), _
    Category("Welvotro"), _
    Description("Sử dụng Store để nạp dữ liệu"), _
    DefaultValue(False)> _
    Public Property IsUseSP As Boolean
    ''' <summary>
    ''' No backing field: this and the next two properties read and write the grid directly.
    ''' </summary>
    <Browsable(False), _
    Category("Welvotro"), _
    Description("Ẩn Column Header"), _
    DefaultValue(False)> _
    Public Property ColumnHeadersVisible As Boolean
        Get
            Return dropGrid.ColumnHeadersVisible
        End Get
        Set(ByVal value As Boolean)
            dropGrid.ColumnHeadersVisible = value
        End Set
    End Property
    <Browsable(False), _
    Category("Welvotro"), _
    Description("Ẩn Column Header"), _
    DefaultValue(False)> _
    Public Property RowHeadersVisible As Boolean
        Get
            Return dropGrid.RowHeadersVisible
        End Get
        Set(ByVal value As Boolean)
            dropGrid.RowHeadersVisible = value
        End Set
    End Property
    <Browsable(False), _
   Category("Welvotro"), _
   Description("Ẩn Fillter"), _
   DefaultValue(False)> _
   Public Property FillterVisible As Boolean
        Get
            Return dropGrid.FillterVisible
        End Get
        Set(ByVal value As Boolean)
            dropGrid.FillterVisible = value
        End Set
    End Property
    ''' <summary>
    ''' CacheID, iAllow and iOption are the arguments DataCache passes to Cached.DataGet; a
    ''' non-Nothing Cached makes ReLoad use the cache instead of the query.
    ''' </summary>
    <Browsable(False)> _
    Public Property CacheID As String
    <Browsable(False)> _
    Public Property iAllow As Byte
    <Browsable(False)> _
    Public Property iOption As Byte
    <Browsable(False)> _
    Public Property Cached As JS_Cache
    ''' <summary>
    ''' Derived on each read from JS_fFindInTable over the key column; -1 for a missing or empty
    ''' table.
    ''' </summary>
    <Browsable(False)> _
    Public Property SelectedIndex As Integer
        Get
            Dim _Index As Integer = -1
            If DataSource Is Nothing OrElse DataSource.Rows.Count <= 0 Then Return _Index
            _Index = JS_fFindInTable(DataSource, SQLValueMember, Text.ToString)
            Return _Index
        End Get
        Set(ByVal value As Integer)
            Dim _OldIndex As Integer = SelectedIndex
            ' Out of range clears the text; with 3 rows, value 3 fails because Rows.Count 3 < 4,
            ' while value 1 writes row 1's key into Text.
            If DataSource Is Nothing OrElse DataSource.Rows.Count <= 0 OrElse DataSource.Rows.Count < value + 1 OrElse value < 0 Then
                Text = ""
            Else
                Text = DataSource.Rows(value)(SQLValueMember)
            End If
            ' Raised here in addition to the raise inside the Text setter.
            If _OldIndex <> value Then RaiseEvent SelectedIndexChanged(Me, New EventArgs)
        End Set
    End Property
    ''' <summary>
    ''' Selects as a side effect: Text becomes the given value when it is found and "" when it is
    ''' not; Nothing is searched as "".
    ''' </summary>
    Public Function FindStringExact(ByVal _Text As Object) As Integer
        If DataSource Is Nothing Then
            Text = ""
            Return -1
        End If
        If _Text Is Nothing Then _Text = ""
        Dim _SelectIndex As Integer = -1
        _SelectIndex = JS_fFindInTable(DataSource, SQLValueMember, _Text)
        If _SelectIndex >= 0 Then
            Text = _Text
        Else
            Text = ""
        End If
        Return _SelectIndex
    End Function
    ''' <summary>
    ''' Types the selected row's cell by its column: a non-empty Date gives a Date, a String column
    ''' gives a String, a numeric-looking value gives a Decimal (Int32 5 gives 5D), and anything
    ''' else gives a String. A Date cell that came back as "" falls through to the String branch.
    ''' </summary>
    <Browsable(False)> Default Public ReadOnly Property ColValue(ByVal _ColIndex As Integer) As Object
        Get
            If DataSource Is Nothing Then Return Nothing
            Dim _SelectIndex As Integer = SelectedIndex
            If _SelectIndex < 0 Then Return Nothing
            Dim _Val As Object = JS_fIsNull(DataSource.Rows(_SelectIndex)(_ColIndex), "")
            If DataSource.Columns(_ColIndex).DataType Is GetType(Date) AndAlso Not _Val.Equals("") Then
                Return CDate(_Val)
            ElseIf DataSource.Columns(_ColIndex).DataType Is GetType(String) Then
                Return CStr(_Val)
            ElseIf IsNumeric(_Val) Then
                Return CDec(_Val)
            Else
                Return CStr(_Val)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same conversion by column name; Nothing when no row matches Text.
    ''' </summary>
    <Browsable(False)> Default Public ReadOnly Property ColValue(ByVal _ColName As String) As Object
        Get
            If DataSource Is Nothing Then Return Nothing
            Dim _SelectIndex As Integer = SelectedIndex
            If _SelectIndex >= 0 Then
                Dim _Val As Object = JS_fIsNull(DataSource.Rows(_SelectIndex)(_ColName), "")
                If DataSource.Columns(_ColName).DataType Is GetType(Date) AndAlso Not _Val.Equals("") Then
                    Return CDate(_Val)
                ElseIf DataSource.Columns(_ColName).DataType Is GetType(String) Then
                    Return CStr(_Val)
                ElseIf IsNumeric(_Val) Then
                    Return CDec(_Val)
                Else
                    Return CStr(_Val)
                End If
            End If
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Shadows, not Overrides: code holding this control as a JS_TextBox reaches the base Text and
    ''' skips the event and the filter reset below.
    ''' </summary>
    <Browsable(False)> _
    Public Shadows Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            ' The event fires only when the text really changes, but every assignment, even of the
            ' same value, clears the filter and restores the full list.
            If String.Compare(MyBase.Text, value) <> 0 Then
                MyBase.Text = value
                RaiseEvent SelectedIndexChanged(Me, New EventArgs)
            End If
            BindSource.Filter = ""
        End Set
    End Property
    ''' <summary>
    ''' The getter returns "" rather than Nothing when nothing matches. In the setter
    ''' FindStringExact has already written Text, so the assignment that follows repeats it.
    ''' </summary>
    <Browsable(False)> Public Property SelectedValue As Object
        Get
            If SelectedIndex < 0 Then Return ""
            Return Text
        End Get
        Set(ByVal value As Object)
            Dim _OldIndex As Integer = SelectedIndex
            Dim _SelectIndex As Integer = FindStringExact(JS_fIsNull(value, "").ToString)
            If DataSource Is Nothing OrElse _SelectIndex < 0 Then
                Text = ""
            Else
                Text = JS_fIsNull(value, "").ToString
            End If
            If _OldIndex <> _SelectIndex Then RaiseEvent SelectedIndexChanged(Me, New EventArgs)
        End Set
    End Property
    ''' <summary>
    ''' Counts every row of the table, not the filtered view.
    ''' </summary>
    <Browsable(False)> Public ReadOnly Property ItemCount As Integer
        Get
            Return DataSource.Rows.Count
        End Get
    End Property
    Private _IsShowDrop As Boolean
    <Browsable(False)> Private Property IsShowDrop As Boolean
        Get
            Return _IsShowDrop
        End Get
        Set(ByVal value As Boolean)
            _IsShowDrop = value
        End Set
    End Property
#End Region

#Region "INTITIAL CONTROLS"
    ''' <summary>
    ''' Typed text is forced to upper case before any lookup or filter sees it.
    ''' </summary>
    Public Sub New()

        Me.SuspendLayout()

        '//Create Object ====================================================================================
        '//btnDropdown
        btnDropdown = New JS_Button
        Me.Controls.Add(btnDropdown)
        Me.Margin = New Padding(0)
        Me.CharacterCasing = CharacterCasing.Upper
        Me.IsASCII = True

        Me.Multiline = False
        Me.Height = 20
        Me.Width = 100
        With btnDropdown
            .Text = ""
            ' Height is 20 at this point, so the button is a square the height of the client area.
            .Height = Me.ClientSize.Height
            .Width = .Height
            .TabStop = False
            .BackColor = Color.Transparent
            .ColorTable = eButtonColor.Flat
            .Style = eDotNetBarStyle.Windows7
            .Cursor = Cursors.Arrow
            .Dock = DockStyle.Right
            .Image = My.Resources.Drop
        End With
        '//dropGrid
        dropGrid = New JS_ComboExDrop
        hostCtrl = New ToolStripControlHost(dropGrid)
        hostCtrl.AutoSize = False
        hostCtrl.Control.Location = New Point(0, 0)
        hostCtrl.Control.Dock = DockStyle.Fill
        hostCtrl.Width = dropGrid.Width
        hostCtrl.Height = 200
        dropDownlist.Items.Add(hostCtrl)
        dropDownlist.AutoSize = False
        ' With AutoClose off the list stays open while focus moves into the grid; OnLostFocus,
        ' OnValidated and the key handlers close it.
        dropDownlist.AutoClose = False
        dropGrid.ColumnShow = ColumnShow
        ' These go through the properties above, so the values land on the grid.
        Me.ColumnHeadersVisible = True
        Me.FillterVisible = True
        Me.ResumeLayout()
        ' Attached after construction, so only later size changes of the grid, such as AutoReSize
        ' in ShowDropBox, resize the host and the list.
        AddHandler dropGrid.Resize, AddressOf dropGrid_Resize
    End Sub
    Private Sub dropGrid_Resize(ByVal sender As Object, ByVal e As EventArgs)
        hostCtrl.Size = dropGrid.Size
        dropDownlist.Height = dropGrid.Height
        dropDownlist.Width = dropGrid.Width
    End Sub
    Public Sub Dropdown(ByVal _IsDropDown As Boolean)
        If _IsDropDown Then ShowDropBox() Else dropDownlist.Close()
    End Sub
    ''' <summary>
    ''' Keeps the button square after the box changes height.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        With btnDropdown
            .Text = ""
            .Height = Me.ClientSize.Height
            .Width = .Height
            .Dock = DockStyle.Right
        End With
    End Sub

    ''' <summary>
    ''' Enter closes the list. Modifier, function and navigation keys in the empty cases do nothing
    ''' here. Up and Down step one row, stopping at both ends, and select all the text while the
    ''' list is closed so the next keystroke replaces it.
    ''' </summary>
    Protected Overrides Sub OnKeyUp(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyUp(e)
        If e.KeyData = Keys.Enter Then dropDownlist.Close() : Exit Sub
        Select Case e.KeyCode
            Case Keys.ControlKey, Keys.Menu, Keys.CapsLock, Keys.NumLock, Keys.Tab, Keys.Escape, Keys.Pause, Keys.Snapshot, Keys.Shift, Keys.ShiftKey
            Case Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11, Keys.F12
            Case Keys.Left, Keys.Right, Keys.PageDown, Keys.PageUp, Keys.Home, Keys.End
            Case Keys.Down, Keys.Up
                If DataSource.Rows.Count <= 0 Then Exit Sub
                If e.KeyCode = Keys.Up Then
                    If SelectedIndex > 0 Then
                        SelectedIndex -= 1
                        If Not IsShowDrop Then SelectAll()
                    End If
                Else
                    If SelectedIndex < DataSource.Rows.Count - 1 Then
                        SelectedIndex += 1
                        If Not IsShowDrop Then SelectAll()
                    End If
                End If
            Case Else
                ' Any other key narrows the list to keys starting with the typed text and opens it
                ' if the box has focus.
                Filter(Text)
                If Me.Enabled AndAlso Me.Focused AndAlso Not IsShowDrop Then ShowDropBox()
                e.Handled = True
        End Select
    End Sub
    ''' <summary>
    ''' Wheel up (Delta &gt; 0) moves to the previous row and wheel down to the next, with the same
    ''' limits as the arrow keys.
    ''' </summary>
    Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseWheel(e)
        If DataSource.Rows.Count <= 0 Then Exit Sub
        If e.Delta > 0 Then
            If SelectedIndex > 0 Then
                SelectedIndex -= 1
                If Not IsShowDrop Then SelectAll()
            End If
        Else
            If SelectedIndex < DataSource.Rows.Count - 1 Then
                SelectedIndex += 1
                If Not IsShowDrop Then SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' KeyValue ignores modifiers, so Alt+Down reaches the Down case, where e.Alt toggles the list.
    ''' A plain Down with the list open moves focus into the grid, F3 opens the search form and F5
    ''' reloads.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        Select Case e.KeyValue
            Case Keys.Escape
                dropDownlist.Close()
            Case Keys.Enter, Keys.Delete
                dropDownlist.Close()
            Case Keys.F3
                dropDownlist.Close()
                OnFind(Me, New EventArgs)
            Case Keys.F4
                If IsShowDrop Then
                    dropDownlist.Close()
                Else
                    If Not IsEmbed Then SelectAll()
                    ShowDropBox()
                End If
            Case Keys.F5
                ReLoad()
            Case Keys.Down
                If e.Alt Then
                    If IsShowDrop Then
                        dropDownlist.Close()
                    Else
                        If Not IsEmbed Then SelectAll()
                        ShowDropBox()
                    End If
                Else
                    If IsShowDrop Then dropGrid.Focus()
                End If
        End Select
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
    End Sub
    ''' <summary>
    ''' Records the text for OnTextChanged. With the list open or when embedded, the caret goes to
    ''' the end instead of selecting everything.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        _TextOld = Text
        If Not IsShowDrop AndAlso Not IsEmbed Then
            SelectAll()
        Else
            Me.SelectionStart = Me.TextLength
            Me.SelectionLength = Me.TextLength
        End If
    End Sub
    ''' <summary>
    ''' The list closes only when focus has left the button, the list, the grid and the box itself. The button and the list
    ''' are asked whether they hold it: under Mono the control taking the focus is not yet Focused when this one loses it.
    ''' </summary>
    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        MyBase.OnLostFocus(e)
        If Not btnDropdown.ContainsFocus AndAlso Not dropDownlist.ContainsFocus AndAlso Not dropGrid.Focused AndAlso Not Me.Focused Then dropDownlist.Close()
    End Sub
    ''' <summary>
    ''' Does nothing while there are no rows. If Text matches no row: with the list open or when
    ''' embedded, non-empty text is replaced by the grid's EnterText and empty text only raises the
    ''' event; otherwise Text is cleared, so a closed box cannot keep a value absent from the table.
    ''' </summary>
    Protected Overrides Sub OnValidated(ByVal e As EventArgs)
        MyBase.OnValidated(e)
        If _DataSource Is Nothing Then
            Exit Sub
        Else
            If _DataSource.Rows.Count <= 0 Then Exit Sub
        End If
        If Not IDExist() Then
            If (IsShowDrop OrElse IsEmbed) AndAlso Not Text.Equals("") Then
                Text = dropGrid.EnterText()
            ElseIf (IsShowDrop OrElse IsEmbed) AndAlso Text.Equals("") Then
                RaiseEvent SelectedIndexChanged(Me, New EventArgs)
            Else
                Text = ""
            End If
        End If
        ' The list stays open only when validation ran because focus moved into the grid.
        If IsShowDrop AndAlso dropGrid.Focused Then Exit Sub
        dropDownlist.Close()
    End Sub
    Private Function IDExist() As Boolean
        If SelectedIndex >= 0 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Shows the wait cursor during the load; Cached decides between the cache and the query.
    ''' </summary>
    Public Sub ReLoad()
        If IsEmbed Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If Not Cached Is Nothing Then
            DataCache()
        Else
            DataLoad()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Public Sub DataCache()
        If JS_IsDesignMode Then Exit Sub
        Dim _Text As String = Text
        ' Refreshes the cache entry first when AP_IsCached is false.
        If Not AP_IsCached Then Cached.Refresh(CacheID)
        DataSource = Cached.DataGet(CacheID, iAllow, iOption)
        BindSource.DataSource = DataSource
        dropGrid.ItemCount = ItemCount
        dropGrid.BindSource = BindSource
        dropGrid.SQLValueMember = SQLValueMember
        ' Clearing and then looking up the old text keeps the selection across reloads: "A01" that
        ' is now row 4 comes back, and a removed key leaves Text "".
        Text = ""
        If BindSource.Count > 0 And _Text <> "" Then SelectedIndex = FindStringExact(_Text)
        RaiseEvent DataChanged(Me, New EventArgs)
    End Sub
    ''' <summary>
    ''' A Nothing table is ignored, and DataChanged is not raised.
    ''' </summary>
    Public Sub DataLoad(ByVal _Data As DataTable)
        If JS_IsDesignMode Then Exit Sub
        Dim _Text As String = Text
        If Not _Data Is Nothing Then
            DataSource = _Data
            BindSource.DataSource = DataSource
            dropGrid.ItemCount = ItemCount
            dropGrid.BindSource = BindSource
            dropGrid.SQLValueMember = SQLValueMember
            Text = ""
            If BindSource.Count > 0 And _Text <> "" Then SelectedIndex = FindStringExact(_Text)
            RaiseEvent DataChanged(Me, New EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' If the query throws, the assignment never happens, so the old table and text stay, the error
    ''' is shown with the query text, and DataChanged is still raised.
    ''' </summary>
    Public Sub DataLoad()
        If JS_IsDesignMode Then Exit Sub
        Dim _Text As String = Text
        If SQLSource = "" Then Exit Sub
        Try
            _IsDataLoading = True
            If IsUseSP Then
                DataSource = JS_fReturnDataTable(SQLSource, ParaName, ParaValue, True)
            Else
                DataSource = JS_fReturnDataTable(SQLSource, False)
            End If
            BindSource.DataSource = DataSource
            dropGrid.ItemCount = ItemCount
            dropGrid.BindSource = BindSource
            dropGrid.SQLValueMember = SQLValueMember
            Text = ""
            If BindSource.Count > 0 And _Text <> "" Then SelectedIndex = FindStringExact(_Text)
        Catch ex As Exception
            JS_sErrShow(ex.Message & vbCrLf & SQLSource, "Thông báo lỗi ...")
        Finally
            _IsDataLoading = False
            GC.Collect()
        End Try
        RaiseEvent DataChanged(Me, New EventArgs)
    End Sub
    ''' <summary>
    ''' Any change of visibility closes the list so it is not left floating.
    ''' </summary>
    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        dropDownlist.Close()
    End Sub
    ''' <summary>
    ''' Raises only when the table has rows and the text differs from _TextOld, which is updated
    ''' first.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        If _DataSource.Rows.Count <= 0 Then Exit Sub
        If String.Compare(Text, _TextOld) <> 0 Then _TextOld = Text : RaiseEvent SelectedIndexChanged(Me, e)
    End Sub
    ''' <summary>
    ''' Builds a DataColumn LIKE prefix filter. Quotes are doubled and [ ] * % are bracketed so they
    ''' match literally: with key column Code, the text AB'C% gives (Code Like 'AB''C[%]%'). The
    ''' column name goes in unescaped.
    ''' </summary>
    Private Sub Filter(ByVal _Text As String)
        Dim _Escaped As String = ""
        If _Text IsNot Nothing Then
            For Each _Char As Char In _Text
                Select Case _Char
                    Case "'"c : _Escaped &= "''"
                    Case "["c, "]"c, "*"c, "%"c : _Escaped &= "[" & _Char & "]"
                    Case Else : _Escaped &= _Char
                End Select
            Next
        End If
        Dim bind_filter As String = "(" & SQLValueMember & " Like '" & _Escaped & "%')"
        BindSource.Filter = bind_filter
    End Sub
    ''' <summary>
    ''' Opens the search form only when SQLTableName is set; a Yes result selects the returned text
    ''' through FindStringExact.
    ''' </summary>
    Public Overridable Sub OnFind(ByVal Sender As Object, ByVal e As EventArgs)
        If JS_fIsNull(SQLTableName, "").Equals("") Then Exit Sub
        Dim frm As New JS_frmComboFind
        With frm
            .SQLException = SQLException
            .SQLSearchID = SQLSearchID
            .SQLOrder = SQLOrder
            .SQLTableName = SQLTableName
            .SQLValueMember = SQLValueMember
            If .ShowDialog() = Windows.Forms.DialogResult.Yes Then
                SelectedIndex = FindStringExact(frm.SelectedText)
            End If
        End With
        frm.Dispose()
    End Sub
#End Region

#Region "PRIVATE UTILITY"
    ''' <summary>
    ''' The list is never added to Controls, so it is disposed here; Finally makes sure the base
    ''' disposal runs even if that call throws.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            dropDownlist.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

#Region "PRIVATE"
    ''' <summary>
    ''' IsShowDrop is set before the row check so a second call cannot re-enter; an empty table
    ''' resets it and closes.
    ''' </summary>
    Private Sub ShowDropBox()
        If DataSource Is Nothing Then Exit Sub
        If IsShowDrop Then Exit Sub
        IsShowDrop = True
        If DataSource.Rows.Count <= 0 Then IsShowDrop = False : dropDownlist.Close() : Exit Sub
        '//position (position dropdown list for searchtextbox)
        hostCtrl.Control.Location = New Point(0, 0)
        hostCtrl.Control.Dock = DockStyle.Fill

        ' Shown directly below the box. The size is applied after Show, and then the grid is moved
        ' to the selected row. It is shown by Visible, not Show, which under Mono hands the drop-down every key
        ' of the program, AutoClose off or not, until a click elsewhere.
        dropDownlist.Location = PointToScreen(New Point(0, Me.Height))
        dropDownlist.Visible = True
        '//assign
        dropDownlist.Size = hostCtrl.Size
        dropDownlist.AutoClose = False
        hostCtrl.Focus()
        ' Puts the grid's cursor on the row whose key equals Text within the current view, or on
        ' -1 when nothing matches.
        BindSource.Position = If(SelectedIndex >= 0, BindSource.Find(SQLValueMember, Text), -1)
        dropGrid.ItemCount = ItemCount
        ' AutoReSize may resize the grid, which through dropGrid_Resize resizes the host and the
        ' list.
        dropGrid.AutoReSize()
        ' Focus returns to the box so typing keeps filtering the open list.
        Me.Focus()
    End Sub
#End Region

#Region "EVENTS"
    ''' <summary>
    ''' Toggles the list and also clears IsShowDrop directly, not only through the Closed handler.
    ''' </summary>
    Private Sub btnDropdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDropdown.Click
        If IsShowDrop Then
            dropDownlist.Close()
            IsShowDrop = False
        Else
            If Not IsEmbed Then SelectAll()
            ShowDropBox()
        End If
    End Sub
    Private Sub dropDownlist_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles dropDownlist.Closed
        IsShowDrop = False
        ' A pick or Escape in the list leaves the focus in the hidden list under Mono: it goes back to the box.
        If dropGrid.Focused Then Me.Focus()
    End Sub

    ''' <summary>
    ''' Together with the Closed handler, keeps IsShowDrop in step with the list however it is
    ''' opened or closed.
    ''' </summary>
    Private Sub dropDownlist_Opened(ByVal sender As Object, ByVal e As EventArgs) Handles dropDownlist.Opened
        IsShowDrop = True
    End Sub

    ''' <summary>
    ''' The Text setter raises the event and clears the filter before the list closes.
    ''' </summary>
    Private Sub dropGrid_RowSelected(ByVal sender As Object, ByVal e As EventArgs) Handles dropGrid.RowSelected
        Text = dropGrid.TextSelected
        dropDownlist.Close()
    End Sub
    ''' <summary>
    ''' Closes the list without changing Text.
    ''' </summary>
    Private Sub dropGrid_Cancel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dropGrid.Cancel
        dropDownlist.Close()
    End Sub

#End Region

End Class
