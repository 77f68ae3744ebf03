' Extends the DataGridViewX grid with several features: Enter-key navigation modes, a right-click
' menu, zero-hiding and byte check-box painting, a header check-all box, row numbering, a running
' sum of selected numbers, and unit captions on quantity and cost columns. The right-click menu
' offers row deletion, column visibility, Excel export and search. Enter is caught in
' ProcessCmdKey, which turns the current column's display position into the next or previous shown
' column through IsNextColVisible, IsBackColVisible and iDisplayIndex. The menu is built by Menu
' from the constructor, shown from OnCellMouseClick and dispatched by item Tag in mnu_Click. Its
' deletions raise the deleting event, remove through RowRemove and then raise the deleted event.
' ReadOnly and AllowUserToDeleteRows drive the visibility of the two delete items, and the single
' shared chk box carries its column name in its Tag.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports DevComponents.DotNetBar.Controls

<ToolboxBitmap(GetType(DataGridView))> Public Class JS_Grid : Inherits DataGridViewX
    ''' <summary>
    ''' Raised only in the Selected Enter mode, with the current cell's column and row, after which
    ''' the Enter key counts as handled.
    ''' </summary>
    Public Event EnterPress As OnEnterPress
    Public Event ColumnVisibleChanged As OnColumnVisibleChanged
    ''' <summary>
    ''' Raised by chk_CheckedChanged after the whole column has been set, with the check box itself
    ''' as sender.
    ''' </summary>
    Public Event CheckAllChanged As OnCheckAllChanged

    ''' <summary>
    ''' How ProcessCmdKey treats a plain Enter. None leaves the key to the grid's normal handling,
    ''' and MoveNext and MoveBack step across shown columns and wrap to the next row. MoveDown lets
    ''' the grid move down except on the last row, and Selected raises EnterPress.
    ''' </summary>
    Public Enum EnterModeValue
        None = 0
        MoveNext = 1
        MoveDown = 2
        Selected = 3
        MoveBack = 4
    End Enum
    ''' <summary>
    ''' Read by Menu, which builds nothing when it is False, and by OnCellMouseClick before showing
    ''' the menu; the constructor runs Menu while the field still holds True.
    ''' </summary>
    Dim _IsMenu As Boolean = True
    <Browsable(True), Description("Ẩn/Hiện Menu"), Category("Welvotro")> Public Property IsMenu() As Boolean
        Get
            Return _IsMenu
        End Get
        Set(ByVal value As Boolean)
            _IsMenu = value
        End Set
    End Property

    ''' <summary>
    ''' Only matters for columns whose name ends in ID. When True, a right-click there shows no menu
    ''' and reaches the base handler only if the cell holds a non-empty value; when False, such a
    ''' column gets the menu like any other.
    ''' </summary>
    Dim _IsUsedID As Boolean = True
    <Browsable(True), Description("Ngăn không cho hiện ContextMenu ở cột ID"), Category("Welvotro")> Public Property IsUsedID() As Boolean
        Get
            Return _IsUsedID
        End Get
        Set(ByVal value As Boolean)
            _IsUsedID = value
        End Set
    End Property

    ''' <summary>
    ''' When True, OnRowPrePaint recolours every JS_GridColNumber cell just before its row paints:
    ''' zero in WhiteSmoke, negatives in red, anything else in the default colour.
    ''' </summary>
    Dim _IsHideZero As Boolean = False
    <Category("Welvotro"), Description("Ẩn/Hiện giá trị Zero")> Public Property IsHideZero() As Boolean
        Get
            Return _IsHideZero
        End Get
        Set(ByVal value As Boolean)
            _IsHideZero = value
        End Set
    End Property

    ''' <summary>
    ''' When True, OnColumnAdded renames each new column to its DataPropertyName, so code can look
    ''' columns up by the bound field name.
    ''' </summary>
    Dim _AutoColumnsName As Boolean = True
    <Category("Welvotro"), Description("Tự động tạo tên cột = tên DataField")> Public Property AutoColumnsName() As Boolean
        Get
            Return _AutoColumnsName
        End Get
        Set(ByVal value As Boolean)
            _AutoColumnsName = value
        End Set
    End Property

    ''' <summary>
    ''' Applied to every existing column when set, through SortModeChanged, and to each column added
    ''' later in OnColumnAdded.
    ''' </summary>
    Dim _SortMode As System.Windows.Forms.DataGridViewColumnSortMode = Windows.Forms.DataGridViewColumnSortMode.Automatic
    <Category("Welvotro"), Description("Chọn hình thức Sort")> Public Property SortMode() As System.Windows.Forms.DataGridViewColumnSortMode
        Get
            Return _SortMode
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewColumnSortMode)
            _SortMode = value
            SortModeChanged()
        End Set
    End Property

    ''' <summary>
    ''' Backing field of EnterMode; Alt+Enter and Ctrl+Enter change the mode for a single key press
    ''' only and leave this value as it is.
    ''' </summary>
    Dim _IsEnterSelected As EnterModeValue = EnterModeValue.MoveNext
    <Category("Welvotro"), Description("Xử lý khi nhấn Enter")> Public Property EnterMode() As EnterModeValue
        Get
            Return _IsEnterSelected
        End Get
        Set(ByVal value As EnterModeValue)
            _IsEnterSelected = value
        End Set
    End Property

    ''' <summary>
    ''' RequestEdit holds this True only while it sizes, fills and focuses the embedded combo, so
    ''' other code can read it during that span.
    ''' </summary>
    Dim _IsShow As Boolean = False
    <Browsable(False), Category("Welvotro"), Description("Cho biết Control đang quá trình Show --> Khong phat sinh su kien IndexChanged")> Public Property IsShow() As Boolean
        Get
            Return _IsShow
        End Get
        Set(ByVal value As Boolean)
            _IsShow = value
        End Set
    End Property

    ''' <summary>
    ''' When False, OnCurrentCellChanged returns at once, and number and calendar columns no longer
    ''' enter edit mode by themselves.
    ''' </summary>
    Dim _ControlAutoShow As Boolean = True
    <Browsable(False), Category("Welvotro"), Description("Cho phép tự động ẩn/Hiện EditingControl")> Public Property ControlAutoShow() As Boolean
        Get
            Return _ControlAutoShow
        End Get
        Set(ByVal value As Boolean)
            _ControlAutoShow = value
        End Set
    End Property

    ''' <summary>
    ''' Read by HeaderText, which numbers the row headers only when this is True. Setting it does
    ''' not renumber existing rows until rows are next added or removed.
    ''' </summary>
    Dim _ShowRowNumber As Boolean = False
    <Category("Welvotro"), Description("Cho phép ẩn hiển thị RowHeader")> Public Property ShowRowNumber() As Boolean
        Get
            Return _ShowRowNumber
        End Get
        Set(ByVal value As Boolean)
            _ShowRowNumber = value
        End Set
    End Property

    Dim _LockedEdit As Boolean = False
    <Category("Welvotro"), Description("Cho phép Lock/Unlock khi chuyển Status")> Public Property LockedEdit() As Boolean
        Get
            Return _LockedEdit
        End Get
        Set(ByVal value As Boolean)
            _LockedEdit = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the protected scroll bar's Visible flag; kept out of the property grid and out of
    ''' designer code.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Description("Xem thanh trượt dọc đang ẩn hay hiện")> Public Property VerticalBarVisible() As Boolean
        Get
            Return VerticalScrollBar.Visible
        End Get
        Set(ByVal value As Boolean)
            VerticalScrollBar.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' OnCellEnter reads this to decide whether to scroll toward the last column.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Description("Xem thanh trượt dọc đang ẩn hay hiện")> Public Property HorizontalBarVisible() As Boolean
        Get
            Return HorizontalScrollBar.Visible
        End Get
        Set(ByVal value As Boolean)
            HorizontalScrollBar.Visible = value
        End Set
    End Property

    Dim _IsFindAuto As Boolean = True
    <Description("Tự động tìm sau khi Enter hay không")> Public Property IsFindAuto() As Boolean
        Get
            Return _IsFindAuto
        End Get
        Set(ByVal value As Boolean)
            _IsFindAuto = value
        End Set
    End Property

    Dim _ColumnReadOnly As New Collection(Of String)
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> Public Property ColumnReadOnly() As Collection(Of String)
        Get
            Return _ColumnReadOnly
        End Get
        Set(ByVal value As Collection(Of String))
            _ColumnReadOnly = value
        End Set
    End Property

    ''' <summary>
    ''' Gates ViewUMID; while False, the unit captions in headers and tool tips are left alone.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> Public Property IsViewUM() As Boolean = False

    ''' <summary>
    ''' Shadows the base property rather than overriding it, so a caller holding the grid as a
    ''' DataGridView sets the base property directly and skips the reset below.
    ''' </summary>
    Public Overloads Property DataSource() As Object
        Get
            Return MyBase.DataSource
        End Get
        Set(ByVal value As Object)
            ' Clearing first makes every assignment, even of the list already bound, a real change
            ' of source, so the grid unbinds, rebinds and raises DataSourceChanged.
            MyBase.DataSource = Nothing
            MyBase.DataSource = value
        End Set
    End Property


    ''' <summary>
    ''' Sets the alternating row colour and centred headers, then builds the default five-item
    ''' context menu. A form can call Menu again later with its own strip, whose items then come
    ''' first.
    ''' </summary>
    Public Sub New()
        MyBase.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Linen
        MyBase.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Menu(Nothing)
    End Sub

    ''' <summary>
    ''' Any cursor set on the grid goes back to the default arrow whenever the grid receives focus.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Catches Enter before the grid's own key handling. Modifiers pick a variant of EnterMode for
    ''' this press only: Alt+Enter swaps MoveNext and MoveDown, and Ctrl+Enter turns MoveNext into
    ''' MoveBack; other modes keep their value. Returning True marks the key handled. Any error,
    ''' such as a missing current cell, jumps to Err and returns False, so the key goes on to normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal KeyData As System.Windows.Forms.Keys) As Boolean
        On Error GoTo Err
        Dim tEnter As EnterModeValue = EnterMode
        ' Adding a modifier flag to a key code equals their Or, so this matches Alt+Enter exactly
        ' and no other mix of modifiers.
        If KeyData = Keys.Enter + Keys.Alt Then
            KeyData = Keys.Enter
            If tEnter = EnterModeValue.MoveNext Then
                tEnter = EnterModeValue.MoveDown
            ElseIf tEnter = EnterModeValue.MoveDown Then
                tEnter = EnterModeValue.MoveNext
            End If
        ElseIf KeyData = Keys.Enter + Keys.Control Then
            KeyData = Keys.Enter
            If tEnter = EnterModeValue.MoveNext Then
                tEnter = EnterModeValue.MoveBack
            End If
        End If
        If KeyData = Keys.Enter Then
            ' With a single row every press is on the last row, so MoveDown is turned into
            ' MoveNext.
            If Me.RowCount = 1 AndAlso tEnter = EnterModeValue.MoveDown Then
                tEnter = EnterModeValue.MoveNext
            End If
            Select Case tEnter
                Case EnterModeValue.None
                    ' False means the key is not consumed here, so the grid handles Enter the way
                    ' a plain DataGridView does.
                    Return False
                Case EnterModeValue.MoveNext
                    '------------------------------------
                    Me.Focus()
                    Dim iInx_Col_Next As Integer
                    Dim iInx_Col_Visible As Integer
                    Dim iInx_Row_Next As Integer
                    Dim iInx_Col_Show As Integer

                    ' Navigation works in display order. The current column's DisplayIndex is
                    ' stepped to the next shown position, and iDisplayIndex turns that position
                    ' back into the column index that Cells needs. For example, with four shown
                    ' columns and the current one at position 1, the next position is 2 and the
                    ' cell stays on this row. From position 3 the search wraps to position 0,
                    ' which is not greater, so the cell moves to position 0 of the next row.
                    iInx_Col_Next = MyBase.Columns(MyBase.CurrentCell.ColumnIndex).DisplayIndex
                    iInx_Row_Next = MyBase.CurrentCell.RowIndex
                    iInx_Col_Visible = IsNextColVisible(iInx_Col_Next)
                    iInx_Col_Show = iDisplayIndex(iInx_Col_Visible)

                    If iInx_Col_Visible > iInx_Col_Next Then
                        MyBase.CurrentCell = MyBase.Rows(iInx_Row_Next).Cells(iInx_Col_Show)
                    Else
                        iInx_Row_Next = MyBase.CurrentCell.RowIndex + 1
                        ' After the last row the cursor wraps to row 0 instead of leaving the
                        ' grid.
                        If iInx_Row_Next < Me.RowCount Then
                            MyBase.CurrentCell = MyBase.Rows(iInx_Row_Next).Cells(iInx_Col_Show)
                        Else
                            MyBase.CurrentCell = MyBase.Rows(0).Cells(iInx_Col_Show)
                        End If
                    End If
                    Return True
                    '------------------------------------------------------------------------------------------
                Case EnterModeValue.MoveDown
                    ' On any row but the last, the key is left to the grid, which moves down by
                    ' itself. On the last row this code goes to row 0 of the next shown column, so
                    ' with five rows, Enter in row 4 at position 1 lands on row 0 at position 2.
                    If MyBase.CurrentCell.RowIndex < Me.RowCount - 1 Then Return False
                    Dim iInx_View As Integer = MyBase.Columns(Me.CurrentCell.ColumnIndex).DisplayIndex
                    Dim iInx_View_Next As Integer
                    iInx_View_Next = IsNextColVisible(iInx_View)
                    Dim iInx_Next As Integer
                    iInx_Next = iDisplayIndex(iInx_View_Next)
                    MyBase.CurrentCell = MyBase.Rows(0).Cells(iInx_Next)
                    Return True
                Case EnterModeValue.MoveBack
                    Me.Focus()
                    Dim iInx_Col_Next As Integer = MyBase.Columns(Me.CurrentCell.ColumnIndex).DisplayIndex
                    Dim iInx_Col_Visible As Integer
                    Dim iInx_Row_Next As Integer
                    iInx_Row_Next = MyBase.CurrentCell.RowIndex
                    ' Mirror of MoveNext: a smaller position means a previous column was found on
                    ' this row. A position that is not smaller means the search wrapped from the
                    ' first column to the last shown one, and the cell then goes to the next row.
                    ' So from position 0 of row 2, with four shown columns, the cell lands on
                    ' position 3 of row 3.
                    iInx_Col_Visible = IsBackColVisible(iInx_Col_Next)
                    Dim iInx_Col_Show As Integer
                    iInx_Col_Show = iDisplayIndex(iInx_Col_Visible)

                    If iInx_Col_Visible < iInx_Col_Next Then
                        MyBase.CurrentCell = MyBase.Rows(iInx_Row_Next).Cells(iInx_Col_Show)
                    Else
                        iInx_Row_Next = MyBase.CurrentCell.RowIndex + 1
                        If iInx_Row_Next < Me.RowCount Then
                            MyBase.CurrentCell = MyBase.Rows(iInx_Row_Next).Cells(iInx_Col_Show)
                        Else
                            MyBase.CurrentCell = MyBase.Rows(0).Cells(iInx_Col_Show)
                        End If
                    End If
                    Return True
                    '------------------------------------------------------------------------------------------------
                Case EnterModeValue.Selected
                    ' The event carries the current cell's column and the current row's index; the
                    ' grid itself does not move.
                    RaiseEvent EnterPress(Me, New System.Windows.Forms.DataGridViewCellEventArgs(CurrentCell.ColumnIndex, CurrentRow.Index))
                    Return True
            End Select
        Else
            ' Tab and every other key go to the base handler unchanged.
            If KeyData = Keys.Tab Then
                Return MyBase.ProcessCmdKey(msg, KeyData)
            Else
                Return MyBase.ProcessCmdKey(msg, KeyData)
            End If
        End If
' Reached on any error, and also when tEnter holds a value that no Case lists; the function then
' returns its default False.
Err:
    End Function

    ''' <summary>
    ''' Returns the index of the column whose DisplayIndex equals iView. When no column has that
    ''' position, the loop ends and the function returns the Integer default 0.
    ''' </summary>
    Private Function iDisplayIndex(ByVal iView As Integer) As Integer
        Dim i As Integer
        For i = 0 To Me.ColumnCount - 1
            If Me.Columns(i).DisplayIndex = iView Then Return i
        Next
    End Function

    ''' <summary>
    ''' Searches by column index from the right, not by display order, and returns -1 for a grid
    ''' with no columns or no visible ones.
    ''' </summary>
    Public Function LastColVisible() As Integer
        On Error Resume Next
        If Me.ColumnCount <= 0 Then Return -1
        Dim i As Integer
        For i = Me.ColumnCount - 1 To 0 Step -1
            If Me.Columns(i).Visible Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Finds the next shown display position after iView, wrapping to the start when iView is the
    ''' last position. A position counts only when the column at that position has the same index as
    ''' the position, which holds for every column while none has been reordered. When nothing
    ''' qualifies, i keeps the value the For loop left: ColumnCount after the first branch, iView
    ''' after the second.
    ''' </summary>
    Private Function IsNextColVisible(ByVal iView As Integer) As Integer
        On Error Resume Next
        Dim i As Integer
        If (iView < Me.ColumnCount - 1) Then
            For i = iView + 1 To Me.ColumnCount - 1
                If iDisplayIndex(i) = i Then
                    If Me.Columns(i).Visible Then Return i
                End If
            Next
        Else
            For i = 0 To iView - 1
                If iDisplayIndex(i) = i Then
                    If Me.Columns(i).Visible Then Return i
                End If
            Next
        End If
        Return i
    End Function

    ''' <summary>
    ''' Finds the previous shown display position before iView; from position 0 it searches down
    ''' from the last column, position 0 included. So a grid with only column 0 shown returns 0, and
    ''' MoveBack then moves down a row in the same column. When nothing qualifies, the loop leaves i
    ''' at -1, which iDisplayIndex maps to column 0.
    ''' </summary>
    Private Function IsBackColVisible(ByVal iView As Integer) As Integer
        On Error Resume Next
        Dim i As Integer
        'Nếu > 0 
        If iView > 0 Then
            For i = iView - 1 To 0 Step -1
                If iDisplayIndex(i) = i Then
                    If Me.Columns(i).Visible Then Return i
                End If
            Next
        Else
            For i = Columns.Count - 1 To iView Step -1
                If iDisplayIndex(i) = i Then
                    If Me.Columns(i).Visible Then Return i
                End If
            Next
        End If
        Return i
    End Function

    ''' <summary>
    ''' Opens the editor as soon as a JS_GridColNumber or JS_GridColCalendar cell becomes current,
    ''' so typing goes straight into it. Nothing happens when auto show is off, the grid is
    ''' read-only, the column is hidden or the cell is already editing. BeginEdit(False) leaves the
    ''' editor's text unselected, and errors jump to Err and are dropped.
    ''' </summary>
    Protected Overrides Sub OnCurrentCellChanged(ByVal e As System.EventArgs)
        MyBase.OnCurrentCellChanged(e)
        If Me.ControlAutoShow = False Then Exit Sub
        On Error GoTo Err

        If Me.ReadOnly Then Exit Sub

        If Not Me.CurrentCell Is Nothing Then
            If Not Me.Columns(Me.CurrentCell.ColumnIndex).Visible Then Exit Sub
        End If


        If Not Me.CurrentCell Is Nothing AndAlso Not Me.CurrentCell.IsInEditMode Then
            If TypeOf Me.Columns(Me.CurrentCell.ColumnIndex) Is JS_GridColNumber OrElse TypeOf Me.Columns(Me.CurrentCell.ColumnIndex) Is JS_GridColCalendar Then
                Me.BeginEdit(False)
            End If
        End If
Err:
    End Sub

    ''' <summary>
    ''' Resets both cursors once a source is bound, so the grid does not keep a wait cursor after a
    ''' bind.
    ''' </summary>
    Protected Overrides Sub OnDataSourceChanged(ByVal e As System.EventArgs)
        MyBase.OnDataSourceChanged(e)
        Me.Cursor = Cursors.Default
        Me.UseWaitCursor = False
    End Sub

    ''' <summary>
    ''' Does not call the base method, so every data error ends in a message box showing the
    ''' exception text. On Error Resume Next keeps a failure while showing it from escaping the
    ''' grid.
    ''' </summary>
    Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        On Error Resume Next
        MsgBox(e.Exception.Message, , "Data Grid Error")
    End Sub
    ''' <summary>
    ''' When IsHideZero is on, colours are written into each number cell's own Style just before the
    ''' row paints, so they follow the current value. A value of 0 shows in WhiteSmoke, -5 in red,
    ''' and 12, DBNull or text in the default colour. The comparisons are late-bound on the Object
    ''' value.
    ''' </summary>
    Protected Overrides Sub OnRowPrePaint(ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs)
        If IsHideZero = False Then
            MyBase.OnRowPrePaint(e)
        Else
            Dim i As Integer
            For i = 0 To Me.ColumnCount - 1
                If Not TypeOf Me.Columns(i) Is JS_GridColNumber Then Continue For
                If Not Me(i, e.RowIndex).Value Is DBNull.Value AndAlso IsNumeric(Me(i, e.RowIndex).Value) Then
                    If Me(i, e.RowIndex).Value = 0 Then
                        Me(i, e.RowIndex).Style.ForeColor = Color.WhiteSmoke
                    ElseIf Me(i, e.RowIndex).Value < 0 Then
                        Me(i, e.RowIndex).Style.ForeColor = Color.Red
                    Else
                        Me(i, e.RowIndex).Style.ForeColor = Me.DefaultCellStyle.ForeColor
                    End If
                Else
                    Me(i, e.RowIndex).Style.ForeColor = Me.DefaultCellStyle.ForeColor
                End If
            Next
            MyBase.OnRowPrePaint(e)
        End If
    End Sub

    Protected Overrides Sub OnCellPainting(ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)
        MyBase.OnCellPainting(e)
        ' Mono ticks a check box cell for a Boolean only; a number (the accounts' IsCash and IsDebt) is ticked when not 0, as .NET does.
        If e.Handled OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn _
            OrElse Not TypeOf e.Value Is Byte Then Exit Sub
        ' Paints background, border and selection but not the content, so the base check box glyph
        ' is not drawn under the one drawn next.
        e.Paint(e.CellBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
        ' Centres the standard 13-pixel glyph: a cell at (10, 40) sized 100 by 22 puts it at (53,
        ' 44). Any non-zero byte is drawn as checked.
        CheckBoxRenderer.DrawCheckBox(e.Graphics, New Point(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2),
                                      If(CByte(e.Value) = 0, VisualStyles.CheckBoxState.UncheckedNormal, VisualStyles.CheckBoxState.CheckedNormal))
        ' Handled stops the grid from painting the cell again over this result.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives each check box and number column a 0 in the new row. It also sets 0 as both the shown
    ''' value for nulls and the value written back to the source when a cell is cleared. That style
    ''' change applies to the whole column and is repeated for every new row.
    ''' </summary>
    Protected Overrides Sub OnDefaultValuesNeeded(ByVal e As System.Windows.Forms.DataGridViewRowEventArgs)
        MyBase.OnDefaultValuesNeeded(e)
        On Error Resume Next
        If MyBase.ColumnCount = 0 Then Exit Sub
        Dim i As Integer
        For i = 0 To MyBase.ColumnCount - 1
            If TypeOf MyBase.Columns(i) Is DataGridViewCheckBoxColumn Or TypeOf MyBase.Columns(i) Is JS_GridColNumber Then
                MyBase.Columns(i).DefaultCellStyle.DataSourceNullValue = 0
                MyBase.Columns(i).DefaultCellStyle.NullValue = 0
                MyBase.Item(i, e.Row.Index).Value = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Scrolls toward the right end when the cell entered is within one column index of the last
    ''' visible column; for example, with LastColVisible at 7, entering column 6 or 7 scrolls. The
    ''' comparison uses column indexes, not display order.
    ''' </summary>
    Protected Overrides Sub OnCellEnter(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        MyBase.OnCellEnter(e)
        If HorizontalBarVisible = False Then Exit Sub
        Dim Inx As Integer = LastColVisible()
        If Inx - e.ColumnIndex <= 1 Then
            Me.HorizontalScrollingOffset = 5000
        End If
    End Sub

    ''' <summary>
    ''' On an empty grid the key is swallowed: the base method is not called, so no KeyPress event
    ''' reaches handlers.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Me.RowCount <= 0 Then Exit Sub
        MyBase.OnKeyPress(e)
    End Sub

    ''' <summary>
    ''' Same empty-grid rule as OnKeyPress. After the base handling, Ctrl+F opens the find dialog
    ''' through the menu's mnuFind item, and the F key returns here with or without Ctrl. Delete and
    ''' Ctrl+D then work only on an editable grid and column, and On Error Resume Next skips failing
    ''' statements one at a time.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If Me.RowCount <= 0 Then Exit Sub
        MyBase.OnKeyDown(e)
        On Error Resume Next
        If MyBase.CurrentCell Is Nothing Then Exit Sub
        Select Case e.KeyCode
            Case Keys.F
                If e.Control Then
                    If mnuDefault.Items.Count <= 0 Then Exit Sub
                    Dim mnu As ToolStripMenuItem = mnuDefault.Items("mnuFind")
                    If mnu Is Nothing Then Exit Select
                    mnu_Click(mnu, New System.EventArgs)
                End If
                Exit Sub
            Case Keys.Enter
        End Select
        If Me.ReadOnly Then Exit Sub
        If MyBase.Columns(MyBase.CurrentCell.ColumnIndex).ReadOnly Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Delete
                If MyBase.CurrentCell.ReadOnly Then Exit Sub
                MyBase.CurrentCell.Value = Nothing
            Case Keys.D
                If e.Control = True AndAlso MyBase.SelectedCells.Count > 0 Then
                    Dim i As Integer
                    ' Ctrl+D copies down. One selected cell takes the value of the cell above it
                    ' in the same column. With several selected, every cell but the last one in
                    ' SelectedCells takes that last cell's value, skipping read-only cells and
                    ' rows; with three selected, items 0 and 1 take the value of item 2.
                    If MyBase.SelectedCells.Count = 1 Then
                        If MyBase.CurrentCell.ReadOnly = True OrElse Me.CurrentRow.ReadOnly = True Then Exit Sub
                        MyBase.CurrentCell.Value = MyBase.Item(MyBase.CurrentCell.ColumnIndex, MyBase.CurrentCell.RowIndex - 1).Value
                    Else
                        For i = 0 To MyBase.SelectedCells.Count - 2
                            If MyBase.SelectedCells(i).ReadOnly = True Then Continue For
                            If MyBase.Rows(MyBase.SelectedCells(i).RowIndex).ReadOnly = True Then Continue For
                            MyBase.SelectedCells(i).Value = MyBase.SelectedCells(MyBase.SelectedCells.Count - 1).Value
                        Next
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes 1-based numbers into the row headers, so row 0 shows 1, and widens the header column
    ''' to 50, which also moves the check-all box through OnRowHeadersWidthChanged. It turns
    ''' VirtualMode on before numbering and numbers only when ShowRowNumber is True and the grid has
    ''' rows.
    ''' </summary>
    Private Sub HeaderText()
        If _ShowRowNumber = False Then Exit Sub
        If MyBase.VirtualMode = False Then MyBase.VirtualMode = True
        If MyBase.RowCount <= 0 Then Exit Sub
        MyBase.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        MyBase.RowHeadersWidth = 50
        Dim i As Integer
        For i = 0 To MyBase.RowCount - 1
            MyBase.Rows(i).HeaderCell.Value = (i + 1).ToString()
        Next
    End Sub
    ''' <summary>
    ''' Renumbers the rows, then turns DBNull into 0 in the number columns of the row at e.RowIndex,
    ''' which is the first of the rows added in this call.
    ''' </summary>
    Protected Overrides Sub OnRowsAdded(ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs)
        MyBase.OnRowsAdded(e)
        HeaderText()
        If Me.ColumnCount = 0 Then Exit Sub
        Dim i As Integer
        For i = 0 To Me.ColumnCount - 1
            If Not TypeOf Me.Columns(i) Is JS_GridColNumber OrElse Me(i, e.RowIndex).Value IsNot DBNull.Value Then Continue For
            Me(i, e.RowIndex).Value = 0
        Next
    End Sub

    ''' <summary>
    ''' Renumbers after a removal so the numbers stay continuous.
    ''' </summary>
    Protected Overrides Sub OnRowsRemoved(ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs)
        MyBase.OnRowsRemoved(e)
        HeaderText()
    End Sub

    Private Sub Me_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Me.DataError
        JS_sShowAlert(e.Exception.Message, "Thông báo")
    End Sub

    ''' <summary>
    ''' Header cells, with a negative index, end the method before the base call, so no
    ''' CellValueChanged event is raised for them. Otherwise the unit captions are refreshed for the
    ''' changed row.
    ''' </summary>
    Protected Overrides Sub OnCellValueChanged(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        MyBase.OnCellValueChanged(e)
        ViewUMID(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Updates the unit captions for the row being entered, then repaints the whole grid so the new
    ''' header text shows at once.
    ''' </summary>
    Protected Overrides Sub OnRowEnter(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        MyBase.OnRowEnter(e)
        ViewUMID(e.RowIndex)
        Refresh()
    End Sub

    ''' <summary>
    ''' Adds up the numeric values of selected cells in JS_GridColNumber columns and hands the total
    ''' to Sum; text, empty cells and other column types are skipped. With one cell or none
    ''' selected, the total is 0; for example, 10, 2.5 and a blank in number columns plus 7 in a
    ''' text column give 12.5. An error shows its message, and the partial total is still sent.
    ''' </summary>
    Protected Overrides Sub OnSelectionChanged(ByVal e As System.EventArgs)
        MyBase.OnSelectionChanged(e)
        Dim _Sum As Decimal = 0
        Dim i As Integer
        Try
            If MyBase.SelectedCells.Count <= 1 Then GoTo SumNull
            For i = 0 To MyBase.SelectedCells.Count - 1
                If TypeOf Me.Columns(MyBase.SelectedCells(i).ColumnIndex) Is JS_GridColNumber Then
                    If IsNumeric(MyBase.SelectedCells(i).Value) Then
                        _Sum += MyBase.SelectedCells(i).Value
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
SumNull:
        Me.Sum(_Sum)
    End Sub

    ''' <summary>
    ''' Sends the total to the open form named AP_frmMain through a late-bound SUM call; nothing
    ''' happens in design mode or when that form is not open.
    ''' </summary>
    Private Sub Sum(ByVal _Sum As Decimal)
        If Common.JS_IsDesignMode = True Then Return
        Dim obj As Object = System.Windows.Forms.Application.OpenForms("AP_frmMain")
        If obj Is Nothing Then Return
        obj.SUM(_Sum)
        obj = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Places the given combo over the cell at iCol, iRow, sized to the cell's full rectangle, with
    ''' the cell's text as its text (a null value gives an empty string), and gives it focus.
    ''' Read-only grids and rows are left alone. GetCellDisplayRectangle returns an empty rectangle
    ''' for a cell that is not displayed, so the cell needs to be in view first.
    ''' </summary>
    Public Sub RequestEdit(ByRef cmb As JS_Combo, ByVal iCol As Integer, ByVal iRow As Integer)
        If Me.ReadOnly Then Exit Sub
        If Me.Rows(iRow).ReadOnly = True Then Exit Sub
        Dim _Value As String
        _Value = JS_fIsNull(Me(iCol, iRow).Value, "")
        ' IsShow brackets the whole placement and ends False once the combo has been focused.
        Me.IsShow = True
        Dim CellPos As Rectangle
        CellPos = Me.GetCellDisplayRectangle(iCol, iRow, False)
        With cmb
            .AutoCompleteMode = Windows.Forms.AutoCompleteMode.None
            .Embed = True
            .Height = CellPos.Height
            .Width = CellPos.Width
            .Location = CellPos.Location
            .Visible = True
            .Text = _Value
            .Show()
            .Focus()
            ' A second Focus call is made when the first did not take.
            If cmb.Focused = False Then 'Truong hop tam biet -- > Vẩn nhay den cell
                .Focus()
            End If
        End With
        Me.IsShow = False
    End Sub

    ''' <summary>
    ''' Keeps the two delete items visible only while users may delete rows; the method stops at the
    ''' first item it cannot find.
    ''' </summary>
    Protected Overrides Sub OnAllowUserToDeleteRowsChanged(ByVal e As System.EventArgs)
        MyBase.OnAllowUserToDeleteRowsChanged(e)
        Dim tMnu As ToolStripItem = Me.mnuDefault.Items("mnuDel1")
        If tMnu Is Nothing Then Exit Sub
        tMnu.Visible = Me.AllowUserToDeleteRows
        tMnu = mnuDefault.Items("mnuDel2")
        If tMnu Is Nothing Then Exit Sub
        tMnu.Visible = Me.AllowUserToDeleteRows
    End Sub

    ''' <summary>
    ''' A read-only grid also stops new rows. Columns tagged T by OnColumnAdded were read-only on
    ''' their own, so they are set read-only again whatever the grid's switch did to them. The
    ''' delete items then follow the read-only state alone.
    ''' </summary>
    Protected Overrides Sub OnReadOnlyChanged(ByVal e As System.EventArgs)
        MyBase.OnReadOnlyChanged(e)
        Me.AllowUserToAddRows = Not Me.ReadOnly
        Dim i As Integer
        For i = 0 To Me.Columns.Count - 1
            If Me.Columns(i).HeaderCell.Tag = "T" Then
                Me.Columns(i).ReadOnly = True
            End If
        Next
        Dim tMnu As ToolStripItem = Me.mnuDefault.Items("mnuDel1")
        If tMnu Is Nothing Then Exit Sub
        tMnu.Visible = Not Me.ReadOnly
        tMnu = mnuDefault.Items("mnuDel2")
        If tMnu Is Nothing Then Exit Sub
        tMnu.Visible = Not Me.ReadOnly
    End Sub

    ''' <summary>
    ''' New columns take the grid's SortMode. The T tag marks a column that is read-only while the
    ''' grid is editable, which OnReadOnlyChanged later restores; on a read-only grid nothing is
    ''' tagged.
    ''' </summary>
    Protected Overrides Sub OnColumnAdded(ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
        MyBase.OnColumnAdded(e)
        e.Column.SortMode = SortMode
        If e.Column.ReadOnly = True And Me.ReadOnly = False Then
            e.Column.HeaderCell.Tag = "T"
        End If
        If Me.AutoColumnsName = False Then Exit Sub
        e.Column.Name = e.Column.DataPropertyName
    End Sub

    Dim mnuDefault As ContextMenuStrip
    ''' <summary>
    ''' Left and middle clicks go to the base handler unchanged. A right-click on a data cell makes
    ''' it current and shows the menu at the mouse, except in columns whose name ends in ID, where
    ''' IsUsedID decides. Right-clicks on headers do nothing, not even the base event.
    ''' </summary>
    Protected Overrides Sub OnCellMouseClick(ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        If e.Button <> MouseButtons.Right Then MyBase.OnCellMouseClick(e) : Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        CurrentCell = Me(e.ColumnIndex, e.RowIndex)
        ' Takes the last two characters of the column name, so a column named CustomerID gives ID.
        Dim _ColumnName As String = Microsoft.VisualBasic.Right(Me.Columns(e.ColumnIndex).Name, 2)
        If _ColumnName = "ID" Then
            If IsUsedID = True Then
                If Me(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value OrElse Convert.ToString(Me(e.ColumnIndex, e.RowIndex).Value) = "" Then Exit Sub
                MyBase.OnCellMouseClick(e)
            Else
                If Not IsMenu Then Exit Sub
                mnuDefault.Show(Control.MousePosition)
            End If
        Else
            If Not IsMenu Then Exit Sub
            mnuDefault.Show(Control.MousePosition)
        End If
    End Sub

    ''' <summary>
    ''' Builds the context menu: either a fresh strip, or the passed strip followed by a separator,
    ''' and then the five built-in items. Each item's Tag copies its Name, and mnu_Click dispatches
    ''' on that Tag. When IsMenu is False, the current menu is kept unchanged.
    ''' </summary>
    Public Sub Menu(ByVal _Menu As ContextMenuStrip)
        If Not IsMenu Then Exit Sub
        mnuDefault = New ContextMenuStrip
        mnuDefault.Items.Clear()
        If _Menu IsNot Nothing Then
            mnuDefault = Nothing
            mnuDefault = _Menu
            Dim mnuls As New ToolStripSeparator
            mnuDefault.Items.Add(mnuls)
        End If
        For i As Integer = 1 To 5
            Dim mnu As New ToolStripMenuItem
            With mnu
                Select Case i
                    Case 1
                        .Image = My.Resources.Resources.Del
                        .Text = "Xóa dòng đang chọn"
                        .Name = "mnuDel1"
                        ' The delete items start visible only on an editable grid that allows
                        ' deletion. Later changes to either switch are tracked by
                        ' OnReadOnlyChanged and OnAllowUserToDeleteRowsChanged.
                        .Visible = Not Me.ReadOnly And AllowUserToDeleteRows
                    Case 2
                        .Image = My.Resources.Resources.Stop1
                        .Text = "Xóa tất cả dòng"
                        .Name = "mnuDel2"
                        .Visible = Not Me.ReadOnly And AllowUserToDeleteRows
                    Case 3
                        .Image = My.Resources.Resources.Yes
                        .Text = "Tùy chọn ẩn/hiện cột"
                        .Name = "mnuHide"
                        .Visible = True
                    Case 4
                        .Image = My.Resources.Resources.Excel
                        .Text = "Xuất ra file Excel"
                        .Name = "mnuExcel"
                    Case Else
                        .Image = My.Resources.Resources.Search
                        .Text = "Tìm kiếm"
                        .Name = "mnuFind"
                        ' Ctrl+F is shown on the item; OnKeyDown also handles Ctrl+F itself by
                        ' calling mnu_Click with this item.
                        .ShortcutKeys = Keys.Control + Keys.F
                        .ShowShortcutKeys = True
                End Select
                .Tag = .Name
                AddHandler mnu.Click, AddressOf mnu_Click
            End With
            mnuDefault.Items.Add(mnu)
        Next
    End Sub

    ''' <summary>
    ''' A single check box shared by every CreateCheck call, so the grid has at most one check-all
    ''' box; a later call moves it to the new column.
    ''' </summary>
    Private chk As New CheckBox
    ''' <summary>
    ''' Turns the named column into a narrow, fixed-width column with an empty header and lays the
    ''' check box over that header. The box sits just past the row headers, so the layout assumes
    ''' the column is shown first. The column name goes into the box's Tag for chk_CheckedChanged,
    ''' and removing the handler before adding it leaves only one subscription after repeated calls.
    ''' </summary>
    Public Sub CreateCheck(ByVal _ColumnName As String)
        Me.Columns(_ColumnName).Width = 30
        Me.Columns(_ColumnName).Resizable = DataGridViewTriState.False
        Me.Columns(_ColumnName).HeaderText = ""
        With chk
            .TabStop = False
            .AutoSize = False
            .BackColor = Color.Transparent
            .Height = 20
            .Width = Me.Columns(_ColumnName).Width
            .Top = 2
            .Left = Me.RowHeadersWidth
            .CheckAlign = ContentAlignment.MiddleCenter
            .Tag = _ColumnName
            .Visible = Me.Columns(_ColumnName).Visible
        End With
        RemoveHandler chk.CheckedChanged, AddressOf chk_CheckedChanged
        AddHandler chk.CheckedChanged, AddressOf chk_CheckedChanged
        Me.Controls.Add(chk)
    End Sub

    ''' <summary>
    ''' Keeps the check-all box just right of the row headers when their width changes, as it does
    ''' when HeaderText sets 50.
    ''' </summary>
    Protected Overrides Sub OnRowHeadersWidthChanged(ByVal e As System.EventArgs)
        MyBase.OnRowHeadersWidthChanged(e)
        chk.Left = Me.RowHeadersWidth
    End Sub

    ''' <summary>
    ''' Looks up a private field of the runtime's grid by name; where no such field exists, GetField
    ''' returns Nothing and OnScroll only calls the base method.
    ''' </summary>
    Private Shared ReadOnly FirstColIndex As Reflection.FieldInfo = GetType(DataGridView).GetField("first_col_index", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
    ''' <summary>
    ''' Mono's grid finds the first column to show at a horizontal offset by adding up every column's width, the hidden
    ''' ones too, while its scroll bar spans the shown columns alone, so a grid holding hidden columns never showed its
    ''' last ones; the first column is taken here from the shown columns' widths. Mono gives its vertical scrolls here as
    ''' horizontal ones, so the offset is the grid's own.
    ''' </summary>
    Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
        ' Walks the shown columns in display order, adding widths until the running total passes
        ' the scroll offset. With shown widths 100, 80 and 120 and an offset of 150, the first
        ' column ends at 100 and the second at 180, so the second column's display index is
        ' stored. It is stored before the base method runs, so the base handling sees it.
        If FirstColIndex IsNot Nothing Then
            Dim _Left As Integer = 0
            For Each _Col As DataGridViewColumn In Me.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex)
                If Me.HorizontalScrollingOffset < _Left + _Col.Width Then
                    FirstColIndex.SetValue(Me, _Col.DisplayIndex)
                    Exit For
                End If
                _Left += _Col.Width
            Next
        End If
        MyBase.OnScroll(e)
    End Sub

    ''' <summary>
    ''' Copies the box's state into every editable cell of its column, then commits the edit and
    ''' raises CheckAllChanged. A read-only grid or column leaves the cells as they are, though the
    ''' box itself still changes. sender.Tag is the column name set by CreateCheck.
    ''' </summary>
    Private Sub chk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.ReadOnly Then Exit Sub
        If Me.Columns.Item(sender.Tag).ReadOnly Then Exit Sub
        Dim i As Integer
        For i = 0 To Me.RowCount - 1
            If Me.Item(sender.Tag, i).ReadOnly Then Continue For
            Me.Item(sender.Tag, i).Value = sender.Checked
        Next
        Me.EndEdit()
        RaiseEvent CheckAllChanged(chk, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' A bound row is taken off through its list, so it leaves the table too: Mono's Rows.RemoveAt takes off the grid's
    ''' row alone, and the line then came back on the next bind and was saved. The grid first lets go of its current cell,
    ''' which ends its edit: Mono left its editor on the removed row ('Object reference not set ...'), or moved it onto the
    ''' next line during the removal, whose quantity then took 0.
    ''' </summary>
    Friend Sub RowRemove(ByVal _Index As Integer)
        ' Without a data source the row is removed from the grid directly. Otherwise the index is
        ' handed unchanged to the list's binding manager, which reads it as a position in the
        ' bound list.
        If Me.DataSource Is Nothing Then Me.Rows.RemoveAt(_Index) : Exit Sub
        Me.CurrentCell = Nothing
        Me.BindingContext(Me.DataSource, Me.DataMember).RemoveAt(_Index)
    End Sub
    ' A removal made outside the grid (JS_GridBar) asks the UserDeletingRow handlers first, as the grid's own delete does.
    Friend Sub RowDeleting(ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs)
        Me.OnUserDeletingRow(e)
    End Sub
    ''' <summary>
    ''' Runs the menu command named by the item's Tag; an item without a Tag does nothing. mnuFind
    ''' has no Case of its own and is handled by Case Else.
    ''' </summary>
    Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If JS_fIsNull(sender.Tag, "").Equals("") Then Exit Sub
        Select Case sender.Tag
            Case "mnuDel1"
                ' Deleting one row needs an editable grid that allows deletion, a current cell,
                ' and a row that is neither read-only nor tagged Locked. The new row is skipped
                ' without a message.
                If Me.ReadOnly Then Exit Sub
                If Me.AllowUserToDeleteRows = False Then Exit Sub
                If Me.CurrentCell Is Nothing Then Exit Sub
                If Me.CurrentRow.ReadOnly = True OrElse JS_fIsNull(Me.CurrentRow.Tag, "").Equals("Locked") Then
                    Funs.JS_fMsgBox("Dòng này cấm sửa/xóa.", MsgBoxStyle.OkOnly, JS_Enum.JS_MsgImage.StopOrQuit, JS_Enum.JS_MsgButton.OKOnly)
                    Exit Sub
                End If

                If Me.CurrentRow.IsNewRow Then Exit Sub
                ' Both event arguments are made before removal, while CurrentRow still points at
                ' the row being deleted; a handler that sets Cancel stops the deletion.
                Dim e_Delete As New System.Windows.Forms.DataGridViewRowCancelEventArgs(Me.CurrentRow)
                Dim e_Deleted As New System.Windows.Forms.DataGridViewRowEventArgs(Me.CurrentRow)
                Me.OnUserDeletingRow(e_Delete)
                If e_Delete.Cancel Then Exit Sub
                RowRemove(Me.CurrentRow.Index)
                Me.EndEdit()
                Me.OnUserDeletedRow(e_Deleted)
            Case "mnuDel2"
                If Me.ReadOnly Then Exit Sub
                If Me.AllowUserToDeleteRows = False Then Exit Sub
                If Me.CurrentCell Is Nothing Then Exit Sub

                ' All rows are checked first, so one locked or read-only row refuses the whole
                ' deletion before anything is removed.
                Dim i As Integer
                For i = 0 To Me.RowCount - 1
                    If Me.Rows(i).ReadOnly = True OrElse JS_fIsNull(Me.Rows(i).Tag, "").Equals("Locked") Then
                        Funs.JS_fMsgBox("Một số dòng bị cấm sửa/xóa.", MsgBoxStyle.OkOnly, JS_Enum.JS_MsgImage.StopOrQuit, JS_Enum.JS_MsgButton.OKOnly)
                        Exit Sub
                    End If
                Next

                ' Removes the top row until only the new row, or nothing, is left, raising the
                ' deleting and deleted events for each row like a single delete; three rows above
                ' the new row take three passes. A cancel stops the loop, and rows already removed
                ' stay removed.
                While Me.RowCount > 0 AndAlso Not Me.Rows(0).IsNewRow
                    Dim e_DeletingRow As New System.Windows.Forms.DataGridViewRowCancelEventArgs(Me.Rows(0))
                    Dim e_Deleted As New System.Windows.Forms.DataGridViewRowEventArgs(Me.Rows(0))
                    Me.OnUserDeletingRow(e_DeletingRow)
                    If e_DeletingRow.Cancel Then Exit Sub
                    RowRemove(0)
                    Me.EndEdit()
                    Me.OnUserDeletedRow(e_Deleted)
                End While
            Case "mnuHide"
                ' Runs only when the grid's Tag holds a value. The dialog is shown over the main
                ' form, and on OK a JS_clsGridSave for this grid and the current user runs its
                ' Layout.
                If JS_fIsNull(Me.Tag, "").Equals("") Then Exit Sub
                Dim frm As New JS_frmGridSave
                With frm
                    .Grid = Me
                    If .ShowDialog(Common.AP_MainForm) = Windows.Forms.DialogResult.OK Then
                        Dim gridOBJ As New JS_clsGridSave
                        gridOBJ.Grid = Me
                        gridOBJ.UserID = Common.JS_UserID
                        gridOBJ.Layout()
                    End If
                End With
            Case "mnuLayout"
            Case "mnuExcel"
                Dim xlsTemp As _
                    New JS_Export2Excel(Me)
                xlsTemp.Export()
            Case Else
                ' Every other Tag, mnuFind among them, opens the find dialog for this grid as a
                ' modal window.
                Dim frm As New JS_frmGridFind
                With frm
                    .Grid = Me
                    .ShowDialog()
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Pushes SortMode to every current column; columns added later get it in OnColumnAdded.
    ''' </summary>
    Private Sub SortModeChanged()
        If Me.ColumnCount <= 0 Then Exit Sub
        Dim i As Integer
        For i = 0 To Me.ColumnCount - 1
            Me.Columns(i).SortMode = SortMode
        Next
    End Sub

    ''' <summary>
    ''' Clears the error text of every row and every cell, which removes the error icons those texts
    ''' show.
    ''' </summary>
    Public Sub ErrorClear()
        If Me.RowCount <= 0 Then Exit Sub
        Dim j As Integer
        Dim i As Integer
        For i = 0 To Me.RowCount - 1
            Me.Rows(i).ErrorText = ""
            For j = 0 To Me.Columns.Count - 1
                Me.Rows(i).Cells(j).ErrorText = ""
            Next
        Next
    End Sub

    ''' <summary>
    ''' Moves the current data row up one place in the underlying DataTable: the row is copied into
    ''' a new row, the old one is removed, and the copy is inserted one position higher. The same
    ''' column then stays current on the moved row. AcceptChanges runs before and after, so earlier
    ''' pending edits are committed and the move leaves no added or deleted rows behind. The grid
    ''' row index is used as the table's row index, so the grid must show the table's rows in stored
    ''' order; moving row 3 puts it at 2, and row 0 stays put.
    ''' </summary>
    Public Sub MoveUp()
        If Me.ReadOnly Then Exit Sub
        If Me.CurrentCell Is Nothing Then Exit Sub
        If DataSource Is Nothing Then Exit Sub
        If Not TypeOf DataSource Is DataTable AndAlso Not TypeOf DataSource Is BindingSource Then Exit Sub
        Dim dt As New DataTable
        If TypeOf DataSource Is BindingSource Then
            dt = CType(DataSource, BindingSource).DataSource
        Else
            dt = DataSource
        End If
        dt.AcceptChanges()
        Dim iCol As Integer = Me.CurrentCell.ColumnIndex
        Dim iRow As Integer = Me.CurrentCell.RowIndex
        If iRow <= 0 Then Exit Sub
        Dim tRow As DataRow = dt.NewRow
        Dim i As Integer
        For i = 0 To dt.Columns.Count - 1
            tRow(i) = dt.Rows(iRow)(i)
        Next
        dt.Rows.RemoveAt(iRow)
        dt.Rows.InsertAt(tRow, iRow - 1)
        dt.AcceptChanges()
        Me.CurrentCell = Me(iCol, iRow - 1)
    End Sub

    ''' <summary>
    ''' Same copy, remove and insert as MoveUp, one place down. After the removal the table is one
    ''' row shorter, so inserting at iRow + 1 puts the row after its old neighbour: with rows A, B,
    ''' C, moving B gives A, C, B. The last grid row cannot move down.
    ''' </summary>
    Public Sub MoveDown()
        If Me.ReadOnly Then Exit Sub
        If Me.CurrentCell Is Nothing Then Exit Sub
        If Not TypeOf DataSource Is DataTable AndAlso Not TypeOf DataSource Is BindingSource Then Exit Sub
        ' MoveDown goes on for a DataTable, or a BindingSource whose DataSource is a DataTable.
        If TypeOf DataSource Is BindingSource AndAlso Not TypeOf CType(DataSource, BindingSource).DataSource Is DataTable Then Exit Sub
        Dim dt As New DataTable
        If TypeOf DataSource Is BindingSource Then
            dt = CType(DataSource, BindingSource).DataSource
        Else
            dt = DataSource
        End If
        dt.AcceptChanges()
        Dim iCol As Integer = Me.CurrentCell.ColumnIndex
        Dim iRow As Integer = Me.CurrentCell.RowIndex
        If iRow >= Me.RowCount - 1 Then Exit Sub
        Dim tRow As DataRow = dt.NewRow
        Dim i As Integer
        For i = 0 To dt.Columns.Count - 1
            tRow(i) = dt.Rows(iRow)(i)
        Next
        dt.Rows.RemoveAt(iRow)
        dt.Rows.InsertAt(tRow, iRow + 1)
        dt.AcceptChanges()
        Me.CurrentCell = Me(iCol, iRow + 1)
    End Sub

    ''' <summary>
    ''' Writes the row's unit values into the headers and tool tips of the quantity and cost columns
    ''' of up to three unit groups, Inv, Vol and Pkg; each group needs its UMID column present.
    ''' Nothing happens without a current cell or with a negative row. Headers belong to the column,
    ''' so they show the unit of whichever row was last entered or edited, while tool tips are set
    ''' on that row's cells only. For example, an InvUMID of kg gives an InvQty header ending in
    ''' (kg).
    ''' </summary>
    Public Sub ViewUMID(ByVal _Row As Integer)
        If IsViewUM = False Then Exit Sub
        If Me.CurrentCell Is Nothing Then Exit Sub
        If _Row < 0 Then Exit Sub
        If Me.Columns.Contains("InvUMID") Then
            If Me.Columns.Contains("InvQty") Then
                Me.Columns("InvQty").HeaderText = "S.L (" & Me.Item("InvUMID", _Row).Value & ")"
                Me.Item("InvQty", _Row).ToolTipText = "Số Lượng theo ĐVT 1: " & Me.Item("InvUMID", _Row).Value
            End If
            If Me.Columns.Contains("InvCost") Then
                Me.Columns("InvCost").HeaderText = "Đ.Giá 1" & "(" & Me.Item("InvUMID", _Row).Value & ")"
                Me.Item("InvCost", _Row).ToolTipText = "Đơn giá theo ĐVT 1: " & Me.Item("InvUMID", _Row).Value
            End If
            If Me.Columns.Contains("InvUnit") Then
                Me.Columns("InvUnit").HeaderText = "Đ.Giá 1" & "(" & Me.Item("InvUMID", _Row).Value & ")"
                Me.Item("InvUnit", _Row).ToolTipText = "Đơn giá theo ĐVT 1: " & Me.Item("InvUMID", _Row).Value
            End If
        End If
        If Me.Columns.Contains("VolUMID") Then
            If Me.Columns.Contains("VolQty") Then
                Me.Columns("VolQty").HeaderCell.Value = "S.L 2" & "(" & Me.Item("VolUMID", _Row).Value & ")"
                Me.Item("VolQty", _Row).ToolTipText = "Số Lượng theo ĐVT 2: " & Me.Item("VolUMID", _Row).Value
            End If
            If Me.Columns.Contains("VolCost") Then
                Me.Columns("VolCost").HeaderText = "Đ.Giá 2" & "(" & Me.Item("VolUMID", _Row).Value & ")"
                Me.Item("VolCost", _Row).ToolTipText = "Đơn giá theo ĐVT 2: " & Me.Item("VolUMID", _Row).Value
            End If
            If Me.Columns.Contains("VolUnit") Then
                Me.Columns("VolUnit").HeaderText = "Đ.Giá 2" & "(" & Me.Item("VolUMID", _Row).Value & ")"
                Me.Item("VolUnit", _Row).ToolTipText = "Đơn giá theo ĐVT 2: " & Me.Item("VolUMID", _Row).Value
            End If
        End If
        If Me.Columns.Contains("PkgUMID") Then
            If Me.Columns.Contains("PkgQty") Then
                Me.Columns("PkgQty").HeaderCell.Value = "S.L 3" & "(" & Me.Item("PkgUMID", _Row).Value & ")"
                Me.Item("PkgQty", _Row).ToolTipText = "Số Lượng theo ĐVT 3: " & Me.Item("PkgUMID", _Row).Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Signatures used by the events declared at the top of the class.
    ''' </summary>
    Public Delegate Sub OnCheckAllChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnColumnVisibleChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
    Public Delegate Sub OnEnterPress(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    Public Delegate Sub OnSum(ByVal _Sum As Decimal)
End Class
