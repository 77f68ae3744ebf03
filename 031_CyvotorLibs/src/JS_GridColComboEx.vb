''' <summary>
''' Grid column whose cells are picked from a list, edited with a JS_ComboEx (JS_GridColComboExEdit).
''' The column keeps the list and its settings in a JS_ComboEx of its own; SelectedIndex and ColValue
''' read the list row that holds the value of this column in the grid's current row.
''' </summary>
Public Class JS_GridColComboEx
    Inherits DataGridViewColumn

    Private ReadOnly _List As New JS_ComboEx

    Public Sub New()
        MyBase.New(New JS_GridColComboExCell)
    End Sub

    ''' <summary>
    ''' ColumnShow, ColumnHeadersVisible, RowHeadersVisible and FillterVisible are stored on the
    ''' column's own list, and EditInit copies each of them to the editor every time a cell starts
    ''' editing, so a change made here shows on the next edit.
    ''' </summary>
    Public Property ColumnShow As Byte
        Get
            Return _List.ColumnShow
        End Get
        Set(ByVal value As Byte)
            _List.ColumnShow = value
        End Set
    End Property
    Public Property ColumnHeadersVisible As Boolean
        Get
            Return _List.ColumnHeadersVisible
        End Get
        Set(ByVal value As Boolean)
            _List.ColumnHeadersVisible = value
        End Set
    End Property
    Public Property RowHeadersVisible As Boolean
        Get
            Return _List.RowHeadersVisible
        End Get
        Set(ByVal value As Boolean)
            _List.RowHeadersVisible = value
        End Set
    End Property
    Public Property FillterVisible As Boolean
        Get
            Return _List.FillterVisible
        End Get
        Set(ByVal value As Boolean)
            _List.FillterVisible = value
        End Set
    End Property
    ''' <summary>
    ''' SQLValueMember names the list column that SelectedIndex compares with the grid cell's value;
    ''' EditInit gives the editor the same name.
    ''' </summary>
    Public Property SQLValueMember As String
        Get
            Return _List.SQLValueMember
        End Get
        Set(ByVal value As String)
            _List.SQLValueMember = value
        End Set
    End Property
    Public Property SQLSearchID As String
        Get
            Return _List.SQLSearchID
        End Get
        Set(ByVal value As String)
            _List.SQLSearchID = value
        End Set
    End Property
    Public Property SQLTableName As String
        Get
            Return _List.SQLTableName
        End Get
        Set(ByVal value As String)
            _List.SQLTableName = value
        End Set
    End Property
    Public Property SQLSource As String
        Get
            Return _List.SQLSource
        End Get
        Set(ByVal value As String)
            _List.SQLSource = value
        End Set
    End Property
    Public Property SQLException As String
        Get
            Return _List.SQLException
        End Get
        Set(ByVal value As String)
            _List.SQLException = value
        End Set
    End Property
    ''' <summary>
    ''' IsUseSP, ParaName, ParaValue, CacheID, iAllow, iOption and Cached stay on the column's list,
    ''' and EditInit does not copy them to the editor; the editor is given only the table that this
    ''' list already holds.
    ''' </summary>
    Public Property IsUseSP As Boolean
        Get
            Return _List.IsUseSP
        End Get
        Set(ByVal value As Boolean)
            _List.IsUseSP = value
        End Set
    End Property
    Public Property ParaName As String()
        Get
            Return _List.ParaName
        End Get
        Set(ByVal value As String())
            _List.ParaName = value
        End Set
    End Property
    Public Property ParaValue As Object()
        Get
            Return _List.ParaValue
        End Get
        Set(ByVal value As Object())
            _List.ParaValue = value
        End Set
    End Property
    Public Property CacheID As String
        Get
            Return _List.CacheID
        End Get
        Set(ByVal value As String)
            _List.CacheID = value
        End Set
    End Property
    Public Property iAllow As Byte
        Get
            Return _List.iAllow
        End Get
        Set(ByVal value As Byte)
            _List.iAllow = value
        End Set
    End Property
    Public Property iOption As Byte
        Get
            Return _List.iOption
        End Get
        Set(ByVal value As Byte)
            _List.iOption = value
        End Set
    End Property
    Public Property Cached As JS_Cache
        Get
            Return _List.Cached
        End Get
        Set(ByVal value As JS_Cache)
            _List.Cached = value
        End Set
    End Property
    ''' <summary>
    ''' This is the same table that EditInit passes to the editor and that SelectedIndex searches,
    ''' so whatever DataLoad, DataCache or ReLoad put into the column's list is what the editor
    ''' shows.
    ''' </summary>
    Public ReadOnly Property DataSource As DataTable
        Get
            Return _List.DataSource
        End Get
    End Property

    Public Sub DataLoad()
        _List.DataLoad()
    End Sub
    Public Sub DataCache()
        _List.DataCache()
    End Sub
    Public Sub ReLoad()
        _List.ReLoad()
    End Sub

    ''' <summary>
    ''' Row of the list that holds this column's value in the current grid row, or -1.
    ''' </summary>
    Public ReadOnly Property SelectedIndex As Integer
        Get
            ' With no grid or no current row the result is -1, and both ColValue overloads then
            ' return Nothing.
            If DataGridView Is Nothing OrElse DataGridView.CurrentRow Is Nothing Then Return -1
            ' The value in this column's cell of the current row is looked up in the
            ' SQLValueMember column of DataSource; for example, a cell holding 7 with
            ' SQLValueMember "ID" gives the index of the list row whose ID is 7, or -1 when no row
            ' matches.
            Return JS_fFindInTable(DataSource, SQLValueMember, DataGridView.CurrentRow.Cells(Index).Value)
        End Get
    End Property
    Default Public ReadOnly Property ColValue(ByVal _ColIndex As Integer) As Object
        Get
            If SelectedIndex < 0 Then Return Nothing
            ' The cell value is written into the list's Text before ColValue is read, so the
            ' lookup follows the current grid row and not whatever the list held after an earlier
            ' call.
            _List.Text = DataGridView.CurrentRow.Cells(Index).Value.ToString
            Return _List.ColValue(_ColIndex)
        End Get
    End Property
    ''' <summary>
    ''' This overload does the same as the one above, but picks the list column by name instead of
    ''' by index.
    ''' </summary>
    Default Public ReadOnly Property ColValue(ByVal _ColName As String) As Object
        Get
            If SelectedIndex < 0 Then Return Nothing
            _List.Text = DataGridView.CurrentRow.Cells(Index).Value.ToString
            Return _List.ColValue(_ColName)
        End Get
    End Property

    ''' <summary>
    ''' Hands the list and its settings to the grid's editing control.
    ''' </summary>
    Friend Sub EditInit(ByVal _Edit As JS_ComboEx)
        ' The settings are copied before DataLoad, so SQLValueMember and ColumnShow are already
        ' set on the editor when it receives the table.
        With _Edit
            .ColumnShow = ColumnShow
            .ColumnHeadersVisible = ColumnHeadersVisible
            .RowHeadersVisible = RowHeadersVisible
            .FillterVisible = FillterVisible
            .SQLValueMember = SQLValueMember
            .SQLSearchID = SQLSearchID
            .SQLTableName = SQLTableName
            .SQLException = SQLException
            .DataLoad(DataSource)
        End With
    End Sub
End Class

Public Class JS_GridColComboExCell
    Inherits DataGridViewTextBoxCell

    ''' <summary>
    ''' Runs each time a cell of this column starts editing; EditInit runs before Text is set, so
    ''' the editor already holds the list when the value is assigned.
    ''' </summary>
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        ' Mono's text cell would put its own text box in the grid in place of this editor, so its setup is left out. Mono's grid
        ' leaves it to the cell to hand itself to the editor.
        Dim _Edit As JS_GridColComboExEdit = CType(DataGridView.EditingControl, JS_GridColComboExEdit)
        _Edit.EditingControlDataGridView = DataGridView
        ' The cast requires this cell to belong to a JS_GridColComboEx column.
        CType(OwningColumn, JS_GridColComboEx).EditInit(_Edit)
        ' A cell with no value gives the editor an empty text.
        _Edit.Text = Funs.JS_fIsNull(Value, "").ToString
    End Sub
    ''' <summary>
    ''' The grid supplies an editor of this type, which InitializeEditingControl then casts
    ''' DataGridView.EditingControl to.
    ''' </summary>
    Public Overrides ReadOnly Property EditType() As Type
        Get
            Return GetType(JS_GridColComboExEdit)
        End Get
    End Property
End Class
