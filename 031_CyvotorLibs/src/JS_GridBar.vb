''' <summary>
''' A narrow toolbar that works beside a JS_Grid and its DataTable, with buttons to duplicate,
''' remove and reorder grid rows and two copy buttons whose work is left entirely to the host. Add
''' and Remove act on the row holding the grid's current cell and need both Data and DataGrid
''' assigned; PKID names the key column they share. After its own work each built-in button raises a
''' matching "Aft" event with the button as sender, so host handlers see the finished state. Buttons
''' inserted through ButtonAdd all report through the single AddButtonClick event.
''' </summary>
Public Class JS_GridBar
    Public Property Data() As DataTable
    Public Property DataGrid() As JS_Grid
    ''' <summary>
    ''' Key column name, looked up both as a grid column and as a table column when Add locates the
    ''' source row and gives the copy a new key.
    ''' </summary>
    Public Property PKID() As String = "RowID"

    ''' <summary>
    ''' Each Enabled/Visible/Tooltip property reads and writes its button directly with no backing
    ''' field, so a getter always returns the button's live state.
    ''' </summary>
    Public Property AddEnabled() As Boolean
        Get
            Return Me.btnAdd.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.btnAdd.Enabled = value
        End Set
    End Property
    Public Property AddVisible() As Boolean
        Get
            Return Me.btnAdd.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.btnAdd.Visible = value
        End Set
    End Property
    Public Property AddTooltip() As String
        Get
            Return Me.btnAdd.Tooltip
        End Get
        Set(ByVal value As String)
            Me.btnAdd.Tooltip = value
        End Set
    End Property
    Public Property RemoveEnabled() As Boolean
        Get
            Return Me.btnRemove.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.btnRemove.Enabled = value
        End Set
    End Property
    Public Property RemoveVisible() As Boolean
        Get
            Return Me.btnRemove.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.btnRemove.Visible = value
        End Set
    End Property
    Public Property RemoveTooltip() As String
        Get
            Return Me.btnRemove.Tooltip
        End Get
        Set(ByVal value As String)
            Me.btnRemove.Tooltip = value
        End Set
    End Property
    Public Property Copy1Enabled() As Boolean
        Get
            Return Me.btnCopy1.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.btnCopy1.Enabled = value
        End Set
    End Property
    Public Property Copy1Visible() As Boolean
        Get
            Return Me.btnCopy1.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.btnCopy1.Visible = value
        End Set
    End Property
    Public Property Copy1Tooltip() As String
        Get
            Return Me.btnCopy1.Tooltip
        End Get
        Set(ByVal value As String)
            Me.btnCopy1.Tooltip = value
        End Set
    End Property
    Public Property Copy2Enabled() As Boolean
        Get
            Return Me.btnCopy2.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.btnCopy2.Enabled = value
        End Set
    End Property
    Public Property Copy2Visible() As Boolean
        Get
            Return Me.btnCopy2.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.btnCopy2.Visible = value
        End Set
    End Property
    Public Property Copy2Tooltip() As String
        Get
            Return Me.btnCopy2.Tooltip
        End Get
        Set(ByVal value As String)
            Me.btnCopy2.Tooltip = value
        End Set
    End Property
    Public Property UpEnabled() As Boolean
        Get
            Return Me.btnUp.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.btnUp.Enabled = value
        End Set
    End Property
    Public Property UpVisible() As Boolean
        Get
            Return Me.btnUp.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.btnUp.Visible = value
        End Set
    End Property
    Public Property UpTooltip() As String
        Get
            Return Me.btnUp.Tooltip
        End Get
        Set(ByVal value As String)
            Me.btnUp.Tooltip = value
        End Set
    End Property
    Public Property DownEnabled() As Boolean
        Get
            Return Me.btnDown.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.btnDown.Enabled = value
        End Set
    End Property
    Public Property DownVisible() As Boolean
        Get
            Return Me.btnDown.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.btnDown.Visible = value
        End Set
    End Property
    Public Property DownTooltip() As String
        Get
            Return Me.btnDown.Tooltip
        End Get
        Set(ByVal value As String)
            Me.btnDown.Tooltip = value
        End Set
    End Property

    ''' <summary>
    ''' Every delegate has the same sender/EventArgs shape; the events pass on the click's original
    ''' EventArgs with the clicked button as sender.
    ''' </summary>
    Public Delegate Sub OnAddButtonClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnAftAddClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnAftCopy1Click(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnAftCopy2Click(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnAftDownClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnAftRemoveClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnAftUpClick(ByVal Sender As Object, ByVal e As System.EventArgs)

    Public Event AftAddClick As OnAftAddClick
    Public Event AftRemoveClick As OnAftRemoveClick
    Public Event AftCopy1Click As OnAftCopy1Click
    Public Event AftCopy2Click As OnAftCopy2Click
    Public Event AftUpClick As OnAftUpClick
    Public Event AftDownClick As OnAftDownClick
    Public Event AddButtonClick As OnAddButtonClick


    Private Sub Me_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The width is forced back to 30 whenever the size changes, so only the height follows the
        ' layout.
        Me.Width = 30
        Me.Invalidate()
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Me.Data Is Nothing Then Exit Sub

        ' Pending edits are committed first so the source row's values are final before they are
        ' copied.
        Me.Data.AcceptChanges()
        If Me.DataGrid.Rows.Count <= 0 Then Exit Sub
        If Me.DataGrid.CurrentCell Is Nothing Then Exit Sub
        Dim _Col As Integer = Me.DataGrid.CurrentCell.ColumnIndex
        Dim _Row As Integer = Me.DataGrid.CurrentCell.RowIndex
        ' Stops when the grid shows more rows than Data holds, e.g. grid row 5 with only 5 table
        ' rows (indexes 0 to 4).
        If _Row > Me.Data.Rows.Count - 1 Then Exit Sub
        ' The source row is found by its key value, not by the grid index, because the two indexes
        ' can differ; a negative result means no match and nothing is added.
        Dim _Index As Integer = JS_fFindInTable(Me.Data, Me.PKID, Me.DataGrid.Item(Me.PKID, _Row).Value)
        If _Index < 0 Then Exit Sub
        Dim _Row1 As DataRow = Me.Data.NewRow
        ' Copies every column by position, key included; the key is replaced below only when it is
        ' a string.
        For i As Integer = 0 To Me.Data.Columns.Count - 1
            _Row1(i) = Me.Data.Rows(_Index).Item(i)
        Next
        ' The check looks at the grid's columns but writes to the table row, so the table must
        ' also have an iLock column whenever the grid shows one; the copy then starts with iLock
        ' 0.
        If Me.DataGrid.Columns.Contains("iLock") Then _Row1("iLock") = 0
        If Not Me.PKID.Equals("") Then
            ' Only a string key gets a fresh JS_NewID value; a numeric key, or a DBNull key whose
            ' type is not String, keeps the copied value.
            If _Row1(Me.PKID).GetType.ToString = "System.String" Then
                _Row1(Me.PKID) = JS_NewID()
            End If
        End If
        ' Puts the copy directly after its source, e.g. source at table index 3 gives the copy
        ' index 4.
        Me.Data.Rows.InsertAt(_Row1, _Index + 1)
        ' Committing again leaves the new row in the Unchanged state rather than Added.
        Me.Data.AcceptChanges()
        ' Selects the same column one grid row below, e.g. row 2 becomes row 3, where the copy
        ' appears when the grid lists rows in table order.
        Me.DataGrid.CurrentCell = Me.DataGrid(_Col, _Row + 1)
        RaiseEvent AftAddClick(btnAdd, e)
    End Sub
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If DataGrid.Rows.Count <= 0 Then Exit Sub
        If Me.Data Is Nothing Then Exit Sub
        If Not Me.DataGrid.AllowUserToDeleteRows Then Exit Sub
        If Me.DataGrid.CurrentCell Is Nothing Then Exit Sub
        ' A read-only row, or one whose Tag is "Locked", is refused with a stop-style message box
        ' and nothing is removed.
        If DataGrid.CurrentRow.ReadOnly OrElse JS_fIsNull(DataGrid.CurrentRow.Tag, "").Equals("Locked") Then
            JS_fMsgBox("Dòng này cấm sửa/xóa.", MsgBoxStyle.OkOnly, JS_Enum.JS_MsgImage.StopOrQuit, JS_Enum.JS_MsgButton.OKOnly)
            Exit Sub
        End If
        ' Calling the grid's RowDeleting with a cancel argument lets its handlers veto the
        ' removal; a cancelled removal raises no AftRemoveClick.
        Dim cea As New DataGridViewRowCancelEventArgs(Me.DataGrid.CurrentRow)
        Me.DataGrid.RowDeleting(cea)
        If cea.Cancel Then Exit Sub
        Me.DataGrid.RowRemove(DataGrid.CurrentRow.Index)
        ' The edit is ended only after the row is removed.
        Me.DataGrid.EndEdit()
        RaiseEvent AftRemoveClick(btnRemove, e)
    End Sub
    Private Sub btnCopy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy1.Click
        ' Neither copy button does any work of its own; the host's handler carries out the copy.
        RaiseEvent AftCopy1Click(btnCopy1, e)
    End Sub
    Private Sub btnCopy2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy2.Click
        RaiseEvent AftCopy2Click(btnCopy2, e)
    End Sub
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ' The grid does the move; the event fires afterwards so handlers see the new order.
        DataGrid.MoveDown()
        RaiseEvent AftDownClick(btnDown, e)
    End Sub
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        DataGrid.MoveUp()
        RaiseEvent AftUpClick(btnUp, e)
    End Sub

    ''' <summary>
    ''' Shared by every button from ButtonAdd; handlers tell them apart by the sender's Name or Tag.
    ''' </summary>
    Private Sub AddButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent AddButtonClick(sender, e)
    End Sub
    Public Sub ButtonAdd(ByVal btnName As String, ByVal btnText As String, Optional ByVal btnTag As String = "", Optional ByVal _ShortCut As DevComponents.DotNetBar.eShortcut = Nothing, Optional ByVal _Index As Integer = 0, Optional ByVal _Image As Bitmap = Nothing)
        Dim _Button As New JS_ButtonItem
        With _Button
            .Name = btnName
            .Text = btnText
            .Tag = btnTag
            .Tooltip = btnText
            ' When no shortcut is passed, the enum's default value is what gets added.
            .Shortcuts.Add(_ShortCut)
            .Image = _Image
            .ButtonStyle = DevComponents.DotNetBar.eButtonStyle.Default
        End With
        AddHandler _Button.Click, AddressOf AddButtonClicked
        ' An index past the end is clamped so the button is appended, e.g. 9 with 6 items becomes
        ' 6.
        If _Index > Me.barGrid.Items.Count Then
            _Index = Me.barGrid.Items.Count
        End If
        Me.barGrid.Items.Add(_Button, _Index)
    End Sub
End Class
