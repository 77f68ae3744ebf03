Imports System.Collections.ObjectModel
Imports System.ComponentModel

''' <summary>
''' One-row grid laid over the columns of MasterGrid. A value typed under a column becomes a search
''' condition on that column's field (its Tag, GridColSearch, else its DataPropertyName). Enter runs
''' BefFindClick, Find and FindClick: Find builds SQLWhere (" WHERE ..." or "") and SQLResult from
''' SQLSelect and SQLOrder. SQLException always applies; SQLNoRow applies when nothing is typed.
''' </summary>
<ToolboxItem(False)> _
Public Class JS_SearchBar
    Inherits JS_Grid

    Public Delegate Sub OnBarClick(ByVal sender As Object, ByVal e As EventArgs)
    Public Event BefFindClick As OnBarClick
    Public Event FindClick As OnBarClick
    Public Event SelectClick As OnBarClick
    Public Event AdvMenuClick As OnBarClick

    Private _MasterGrid As JS_Grid
    ''' <summary>
    ''' IsUseAdvMenu adds this item to a context menu, and its Click raises AdvMenuClick.
    ''' </summary>
    Private WithEvents mnuAdv As New ToolStripMenuItem("Tìm kiếm nâng cao...")

    Public Property SQLSelect As String = ""
    Public Property SQLOrder As String = ""
    ''' <summary>
    ''' SQLNoRow is added only when no value is typed, while SQLException is added on every Find.
    ''' </summary>
    Public Property SQLNoRow As String = ""
    Public Property SQLException As String = ""
    Public Property SQLResult As String = ""
    ''' <summary>
    ''' SQLWhere and SQLResult are outputs of Find; Clear resets SQLWhere but leaves SQLResult as
    ''' the last Find built it.
    ''' </summary>
    Public Property SQLWhere As String = ""
    Public Property IsUseSearchBar As Boolean = True
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Value As New Collection(Of JS_SearchBarValue)

    ''' <summary>
    ''' The getter reports True for any context menu, not only for one made here; each time True is
    ''' set, a new menu strip is built around the same mnuAdv.
    ''' </summary>
    Public Property IsUseAdvMenu As Boolean
        Get
            Return ContextMenuStrip IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            If value Then
                ContextMenuStrip = New ContextMenuStrip
                ContextMenuStrip.Items.Add(mnuAdv)
            Else
                ContextMenuStrip = Nothing
            End If
        End Set
    End Property

    Public Sub New()
        IsMenu = False
        AllowUserToAddRows = False
        AllowUserToDeleteRows = False
        RowHeadersVisible = True
        ' In the Selected mode the grid raises EnterPress, which Me_EnterPress turns into a
        ' search.
        EnterMode = EnterModeValue.Selected
    End Sub

    <Browsable(False)> _
    Public Property MasterGrid As JS_Grid
        Get
            Return _MasterGrid
        End Get
        Set(ByVal value As JS_Grid)
            ' The old master's handlers are removed before the new ones are added, so switching
            ' masters neither keeps following the old grid nor doubles the handlers.
            If _MasterGrid IsNot Nothing Then
                RemoveHandler _MasterGrid.ColumnAdded, AddressOf MasterColumnsChanged
                RemoveHandler _MasterGrid.ColumnRemoved, AddressOf MasterColumnsChanged
                RemoveHandler _MasterGrid.ColumnWidthChanged, AddressOf MasterColumnsChanged
                RemoveHandler _MasterGrid.Scroll, AddressOf MasterScroll
            End If
            _MasterGrid = value
            ' BarCreate exits at once for Nothing, so clearing MasterGrid leaves the existing bar
            ' columns in place.
            BarCreate()
            If value Is Nothing Then Exit Property
            AddHandler value.ColumnAdded, AddressOf MasterColumnsChanged
            AddHandler value.ColumnRemoved, AddressOf MasterColumnsChanged
            AddHandler value.ColumnWidthChanged, AddressOf MasterColumnsChanged
            AddHandler value.Scroll, AddressOf MasterScroll
        End Set
    End Property

    ''' <summary>
    ''' One text column per master column, same name, width and visibility; typed values are kept.
    ''' </summary>
    Private Sub BarCreate()
        If _MasterGrid Is Nothing Then Exit Sub
        ' Typed values are saved by column name before the columns are rebuilt, and are put back
        ' into columns whose names still exist.
        Dim _Typed As New Dictionary(Of String, Object)
        For Each _Col As DataGridViewColumn In Columns
            If RowCount > 0 Then _Typed(_Col.Name) = Me(_Col.Index, 0).Value
        Next
        Columns.Clear()
        For Each _Col As DataGridViewColumn In _MasterGrid.Columns
            Dim _Bar As New DataGridViewTextBoxColumn
            With _Bar
                .Name = _Col.Name
                ' The bar is bound to nothing; its field name keeps the column's name when the grid names
                ' its columns after their fields (AutoColumnsName), as the designers set it.
                .DataPropertyName = _Col.Name
                .Width = _Col.Width
                .Visible = _Col.Visible
                .Frozen = _Col.Frozen
                .SortMode = DataGridViewColumnSortMode.NotSortable
                ' Image and button columns get read-only bar cells, since there is nothing to type
                ' under them.
                .ReadOnly = TypeOf _Col Is DataGridViewImageColumn OrElse TypeOf _Col Is DataGridViewButtonColumn
            End With
            Columns.Add(_Bar)
        Next
        If ColumnCount <= 0 Then Exit Sub
        ' The bar always has exactly one row once it has any columns.
        RowCount = 1
        RowHeadersWidth = _MasterGrid.RowHeadersWidth
        For Each _Pair In _Typed
            If Columns.Contains(_Pair.Key) Then Me(_Pair.Key, 0).Value = _Pair.Value
        Next
    End Sub
    Private Sub MasterColumnsChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
        ' A width or visibility change keeps the column count the same and only updates that
        ' column; an added or removed column changes the count and rebuilds the whole bar.
        If Columns.Contains(e.Column.Name) AndAlso ColumnCount = _MasterGrid.ColumnCount Then
            Columns(e.Column.Name).Width = e.Column.Width
            Columns(e.Column.Name).Visible = e.Column.Visible
        Else
            BarCreate()
        End If
    End Sub
    Private Sub MasterScroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
        ' Only horizontal scrolling is followed, so the bar's columns stay above the master's.
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then HorizontalScrollingOffset = _MasterGrid.HorizontalScrollingOffset
    End Sub

    ''' <summary>
    ''' The field a master column searches on: GridColSearch (Tag), else its data field.
    ''' </summary>
    Protected Function FieldOf(ByVal _ColName As String) As String
        ' A name that is not a master column is used as the field name itself.
        If _MasterGrid Is Nothing OrElse Not _MasterGrid.Columns.Contains(_ColName) Then Return _ColName
        Dim _Col As DataGridViewColumn = _MasterGrid.Columns(_ColName)
        Dim _Field As String = Funs.JS_fIsNull(_Col.Tag, "").ToString
        ' With no Tag, the DataPropertyName is used, falling back through JS_fIsNull to the
        ' column's Name.
        If _Field = "" Then _Field = Funs.JS_fIsNull(_Col.DataPropertyName, _Col.Name).ToString
        Return _Field
    End Function

    ''' <summary>
    ''' Collects the typed values into Value: numbers and check boxes compare with "=", text with LIKE.
    ''' </summary>
    Protected Sub ValueGet()
        ' EndEdit comes first, so a value still open in the editor is counted.
        EndEdit()
        Value.Clear()
        If RowCount <= 0 OrElse _MasterGrid Is Nothing Then Exit Sub
        For Each _Col As DataGridViewColumn In Columns
            ' Values are trimmed, and blank cells add no condition.
            Dim _Text As String = Funs.JS_fIsNull(Me(_Col.Index, 0).Value, "").ToString.Trim
            If _Text = "" OrElse Not _MasterGrid.Columns.Contains(_Col.Name) Then Continue For
            Dim _Master As DataGridViewColumn = _MasterGrid.Columns(_Col.Name)
            If TypeOf _Master Is JS_GridColNumber OrElse TypeOf _Master Is DataGridViewCheckBoxColumn Then
                ' The two-argument form leaves ColumnFunc to JS_SearchBarValue; Condition then
                ' puts it directly between the field and the quoted value.
                Value.Add(New JS_SearchBarValue(_Col.Name, _Text))
            Else
                Value.Add(New JS_SearchBarValue(_Col.Name, _Text, "LIKE"))
            End If
        Next
    End Sub

    Private Function Condition(ByVal _Value As JS_SearchBarValue) As String
        ' Single quotes are doubled, so typing O'Neil into a text column gives LIKE N'%O''Neil%'.
        Dim _Text As String = Funs.JS_fIsNull(_Value.ColumnValue, "").ToString.Replace("'", "''")
        ' For example, a column whose Tag is "c.Name" with "An" typed gives (c.Name LIKE N'%An%').
        If _Value.ColumnFunc = "LIKE" Then Return "(" & FieldOf(_Value.ColumnName) & " LIKE N'%" & _Text & "%')"
        Return "(" & FieldOf(_Value.ColumnName) & _Value.ColumnFunc & "N'" & _Text & "')"
    End Function

    Public Overridable Sub Find()
        ValueGet()
        Dim _Where As New List(Of String)
        For Each _Value As JS_SearchBarValue In Value
            _Where.Add(Condition(_Value))
        Next
        If _Where.Count = 0 AndAlso SQLNoRow <> "" Then _Where.Add(SQLNoRow)
        If SQLException <> "" Then _Where.Add(SQLException)
        ' For example, SQLSelect "SELECT * FROM T", nothing typed, SQLNoRow "1=0", SQLException
        ' "Del=0" and SQLOrder "ID" give "SELECT * FROM T WHERE 1=0 AND Del=0 ORDER BY ID".
        SQLWhere = If(_Where.Count = 0, "", " WHERE " & String.Join(" AND ", _Where))
        SQLResult = SQLSelect & SQLWhere & If(SQLOrder = "", "", " ORDER BY " & SQLOrder)
    End Sub
    Public Sub Find(ByVal _Value As JS_SearchBarValue)
        ' Clear runs first, so the search uses only the one value given.
        Clear()
        If Columns.Contains(_Value.ColumnName) AndAlso RowCount > 0 Then Me(_Value.ColumnName, 0).Value = _Value.ColumnValue
        Find()
    End Sub
    Public Sub Clear()
        If RowCount > 0 Then
            For Each _Col As DataGridViewColumn In Columns
                Me(_Col.Index, 0).Value = Nothing
            Next
        End If
        Value.Clear()
        SQLWhere = ""
    End Sub

    Private Sub Me_EnterPress(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Me.EnterPress
        ' With IsUseSearchBar off, Enter raises none of the events and runs no search.
        If Not IsUseSearchBar Then Exit Sub
        ' BefFindClick handlers run before SQLResult is built, so changes they make to SQLSelect,
        ' SQLNoRow or SQLException take effect in this search.
        RaiseEvent BefFindClick(Me, New EventArgs)
        Find()
        RaiseEvent FindClick(Me, New EventArgs)
    End Sub
    Private Sub mnuAdv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAdv.Click
        RaiseEvent AdvMenuClick(Me, e)
    End Sub
End Class
