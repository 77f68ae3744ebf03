' Keeps a one-row summary grid lined up under a master JS_Grid and fills that row with totals.
' Setting MasterGrid copies the master's columns, with number columns keeping their decimal
' places, and builds a single read-only row. It also subscribes to the master's width, visibility,
' scroll, selection, row and data source events. Those handlers keep widths, visibility and the
' horizontal offset matched in both directions, and rerun Summary when rows or data change.
' Summary writes sums, averages or a row-count label and raises Summed; JS_SummaryType pairs a
' column name with the function Summary applies to it.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

''' <summary>
''' Grid không tạo được tiêu đề như sql
''' Ân đi thanh cuộn ngang, dọc khác
''' Đưa Thanh cuộn + Grid Xbottom
''' </summary>
<ToolboxItem(False)> _
Public Class JS_GridXBotttom
    Inherits JS_Grid

#Region " Khai bao bien "
    Private _iCol As Integer
    Private _iRow As Integer
    ''' <summary>
    ''' Gets one JS_SummaryType per master column, SUM for number columns and COUNT for the rest,
    ''' each time CreateGrid runs; Summary reads _SummaryType, not this list.
    ''' </summary>
    Private _SummaryColumn As New Collection(Of JS_SummaryType)
    ''' <summary>
    ''' Only consulted when _SummaryType is empty; False then leaves the summary row untouched.
    ''' </summary>
    Private _IsAutoSummary As Boolean = True
    ''' <summary>
    ''' Checked first by nearly every handler and by Summary, so False stops the syncing, resizing
    ''' and summing together.
    ''' </summary>
    Private _IsUseSummaryBar As Boolean = True
    Private _MasterGrid As JS_Grid
    ''' <summary>
    ''' When this collection is empty, Summary falls back to automatic totals; when filled, only the
    ''' listed columns are written.
    ''' </summary>
    Private _SummaryType As New Collection(Of JS_SummaryType)

#End Region

#Region "Property"
    Public Property IsAutoSummary() As Boolean
        Get
            Return _IsAutoSummary
        End Get
        Set(value As Boolean)
            _IsAutoSummary = value
        End Set
    End Property

    Public Property IsUseSummaryBar() As Boolean
        Get
            Return _IsUseSummaryBar
        End Get
        Set(value As Boolean)
            _IsUseSummaryBar = value
        End Set
    End Property

    <Browsable(False)> _
    Public Property MasterGrid() As JS_Grid
        Get
            Return _MasterGrid
        End Get
        Set(value As JS_Grid)
            ' The old master's handlers are removed before the switch, so a replaced grid no
            ' longer drives this bar.
            If _MasterGrid IsNot Nothing Then DetachMaster(_MasterGrid)
            _MasterGrid = value
            Call CreateGrid()
        End Set
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SummaryType() As Collection(Of JS_SummaryType)
        Get
            Return _SummaryType
        End Get
        Set(value As Collection(Of JS_SummaryType))
            _SummaryType = value
        End Set
    End Property

#End Region

#Region "Hàm tạo ra đối tượng"
    ''' <summary>
    ''' Hàm tạo ra lưới
    ''' </summary>
    Public Sub CreateGrid()
        ' Without a master nothing is built, so the grid keeps whatever columns it already had.
        If _MasterGrid Is Nothing Then Exit Sub
        StandardTab = True
        TabStop = False
        AllowUserToAddRows = False
        AllowUserToDeleteRows = False
        ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ReadOnly = True
        SelectionMode = DataGridViewSelectionMode.CellSelect
        MultiSelect = False
        IsMenu = False
        ' Columns are rebuilt from scratch so their indexes match the master's one for one, which
        ' MGColumnReSize relies on when it walks both grids by index.
        Columns.Clear()
        RowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        For _iCol As Integer = 0 To _MasterGrid.Columns.Count - 1
            Dim _ColumnSummaryType As New JS_SummaryType
            ' Declared as Object so the late-bound With block can set the same members on either
            ' column kind, including DecimalPlaces, which only JS_GridColNumber has.
            Dim _ColumnAdd As Object
            If TypeOf (_MasterGrid.Columns(_iCol)) Is JS_GridColNumber Then
                Dim _column As JS_GridColNumber = CType(_MasterGrid.Columns(_iCol), JS_GridColNumber)
                _ColumnAdd = New JS_GridColNumber
                _ColumnAdd.DecimalPlaces = _column.DecimalPlaces
                _ColumnSummaryType.SummaryFunc = JS_SummaryFunc.SUM
            Else
                _ColumnAdd = New DataGridViewTextBoxColumn
                _ColumnSummaryType.SummaryFunc = JS_SummaryFunc.COUNT
            End If
            With _ColumnAdd
                .Name = _MasterGrid.Columns(_iCol).Name
                .HeaderText = _MasterGrid.Columns(_iCol).HeaderText
                .DataPropertyName = _MasterGrid.Columns(_iCol).DataPropertyName
                .Width = _MasterGrid.Columns(_iCol).Width
                .Visible = _MasterGrid.Columns(_iCol).Visible
                .Frozen = _MasterGrid.Columns(_iCol).Frozen
                .DefaultCellStyle.Format = _MasterGrid.Columns(_iCol).DefaultCellStyle.Format
            End With
            Me.Columns.Add(DirectCast(_ColumnAdd, DataGridViewColumn))
            ' The bar always holds exactly one row, the summary row; if the master has no columns
            ' the loop never runs and no row is made.
            Me.RowCount = 1
            _ColumnSummaryType.ColumnName = CStr(_ColumnAdd.Name)
            _SummaryColumn.Add(_ColumnSummaryType)
        Next
        'Đồng bộ kích cỡ cột
        Me.RowHeadersWidth = _MasterGrid.RowHeadersWidth
        ' Removing first is harmless when nothing is attached, and it keeps a repeated CreateGrid
        ' on the same master from stacking duplicate handlers.
        DetachMaster(_MasterGrid)
        AddHandler _MasterGrid.ColumnWidthChanged, AddressOf MGColumnResized
        AddHandler _MasterGrid.ColumnVisibleChanged, AddressOf MGColumnVisibleChanged
        AddHandler _MasterGrid.RowHeadersWidthChanged, AddressOf MGRowHeadersResized
        AddHandler _MasterGrid.Scroll, AddressOf MGScrollChanged
        AddHandler _MasterGrid.SelectionChanged, AddressOf MGSelectionChanged
        AddHandler _MasterGrid.RowsAdded, AddressOf MGRowAdded
        AddHandler _MasterGrid.DataSourceChanged, AddressOf MGDataSourceChanged
        MGColumnReSize()
    End Sub

    Private Sub MGColumnReSize()
        If Not IsUseSummaryBar Then Exit Sub
        If _MasterGrid Is Nothing Then Exit Sub
        If _MasterGrid.Columns.Count <= 0 Then Exit Sub
        If Me.Columns.Count <= 0 Then Exit Sub
        ' The last visible master column is widened to cover the width the master's vertical
        ' scroll bar takes, so the right edges of both grids line up.
        Dim iLast As Integer = _MasterGrid.LastColVisible
        'Đồng bộ kích cỡ cột
        Me.RowHeadersWidth = _MasterGrid.RowHeadersWidth
        For _iCol As Integer = 0 To _MasterGrid.Columns.Count - 1
            If _iCol = iLast Then
                ' For example, a last column 100 wide becomes 116 while the master shows a
                ' vertical bar and this grid shows a horizontal one; otherwise it stays 100.
                Me.Columns(_iCol).Width = CInt(_MasterGrid.Columns(_iCol).Width + IIf(_MasterGrid.VerticalBarVisible And Me.HorizontalBarVisible, 16, 0))
            Else
                Me.Columns(_iCol).Width = _MasterGrid.Columns(_iCol).Width
            End If

            Me.Columns(_iCol).Visible = _MasterGrid.Columns(_iCol).Visible
        Next
    End Sub

    Private Sub DetachMaster(_Grid As JS_Grid)
        RemoveHandler _Grid.ColumnWidthChanged, AddressOf MGColumnResized
        RemoveHandler _Grid.ColumnVisibleChanged, AddressOf MGColumnVisibleChanged
        RemoveHandler _Grid.RowHeadersWidthChanged, AddressOf MGRowHeadersResized
        RemoveHandler _Grid.Scroll, AddressOf MGScrollChanged
        RemoveHandler _Grid.SelectionChanged, AddressOf MGSelectionChanged
        RemoveHandler _Grid.RowsAdded, AddressOf MGRowAdded
        RemoveHandler _Grid.DataSourceChanged, AddressOf MGDataSourceChanged
    End Sub

    Private Sub MGColumnResized(sender As Object, e As DataGridViewColumnEventArgs)
        MGColumnReSize()
    End Sub

    Private Sub MGRowHeadersResized(sender As Object, e As EventArgs)
        MGColumnReSize()
    End Sub

    Private Sub MGScrollChanged(sender As Object, e As ScrollEventArgs)
        If Not IsUseSummaryBar Then Exit Sub
        ' Height is row height plus the horizontal scroll bar when shown; with the 20-pixel row
        ' template that is 20, or 20 plus the bar's height.
        If Me.RowCount <= 0 Then
            If Me.HorizontalBarVisible = False Then
                Me.Height = 0
            Else
                Me.Height = Me.HorizontalScrollBar.Height
            End If
        Else
            If Me.HorizontalBarVisible = False Then
                Me.Height = Me.Rows(0).Height
            Else
                Me.Height = Me.Rows(0).Height + Me.HorizontalScrollBar.Height
            End If
        End If

        ' The equality check stops the scroll sync from bouncing back and forth: ScrollTo on
        ' either grid raises that grid's scroll, and the handler then sees equal offsets and
        ' exits.
        If _MasterGrid.HorizontalScrollingOffset = Me.HorizontalScrollingOffset Then Exit Sub
        ScrollTo(Me, _MasterGrid.HorizontalScrollingOffset)
    End Sub

    ''' <summary>
    ''' Scrolls _Grid's columns to _Offset. Mono's grid only keeps a HorizontalScrollingOffset set by the program and moves
    ''' its columns when its horizontal scroll bar reports a scroll, so the bar reports one.
    ''' </summary>
    Private Shared Sub ScrollTo(ByVal _Grid As DataGridView, ByVal _Offset As Integer)
        _Grid.HorizontalScrollingOffset = _Offset
        ' First() throws InvalidOperationException if the grid has no HScrollBar child control.
        Dim _Bar As HScrollBar = _Grid.Controls.OfType(Of HScrollBar)().First()
        ' ScrollBar.Value throws ArgumentOutOfRangeException outside Minimum..Maximum, so the
        ' offset is clamped to Maximum.
        _Bar.Value = Math.Min(_Offset, _Bar.Maximum)
        GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(
            _Bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, _Offset)})
        _Grid.Refresh()
    End Sub

    Private Sub MGSelectionChanged(sender As Object, e As EventArgs)
        If Not IsUseSummaryBar Then Exit Sub
        If _MasterGrid.HorizontalScrollingOffset = Me.HorizontalScrollingOffset Then Exit Sub
        ' Selecting a cell in the master can scroll it sideways without a Scroll event, so the
        ' offset is copied here as well.
        Me.HorizontalScrollingOffset = _MasterGrid.HorizontalScrollingOffset
    End Sub

    Private Sub MGColumnVisibleChanged(sender As Object, e As DataGridViewColumnEventArgs)
        MGColumnReSize()
    End Sub

    Private Sub MGDataSourceChanged(sender As Object, e As EventArgs)
        If Not IsUseSummaryBar Then Exit Sub
        MGColumnReSize()
        ' A new data source can change both the row count and column layout, so sizes are redone
        ' before totals.
        Call Summary()
    End Sub

    Private Sub MGRowAdded(sender As Object, e As DataGridViewRowsAddedEventArgs)
        If Not IsUseSummaryBar Then Exit Sub
        Call Summary()

    End Sub

#End Region

#Region "Hàm hệ thống"
    Protected Overrides Sub OnResize(e As EventArgs)
        ' With the bar turned off this returns before MyBase.OnResize, so base resize handling is
        ' skipped too.
        If Not IsUseSummaryBar Then Exit Sub
        MyBase.OnResize(e)
        ' Filling its panel (JS_GridX), the bar takes the panel's height (22, or 40 with its scroll bar): under Mono a
        ' height of its own set here was given back by the docking at once, and the two sizes took turns for ever.
        If Dock = DockStyle.Fill Then Exit Sub
        If Me.RowCount <= 0 Then
            If Me.HorizontalScrollBar.Visible = False Then
                Me.Height = 0
            Else
                Me.Height = Me.HorizontalScrollBar.Height
            End If
        Else
            If Me.HorizontalScrollBar.Visible = False Then
                Me.Height = Me.Rows(0).Height
            Else
                Me.Height = Me.Rows(0).Height + Me.HorizontalScrollBar.Height
            End If
        End If

    End Sub

    Protected Overrides Sub OnSelectionChanged(e As EventArgs)
        MyBase.OnSelectionChanged(e)
        If Not IsUseSummaryBar Then Exit Sub
        If Me.Columns.Count <= 0 Then Exit Sub
        ' Mirrors MGSelectionChanged in the other direction; the equality check keeps the two from
        ' feeding each other.
        If _MasterGrid.HorizontalScrollingOffset = Me.HorizontalScrollingOffset Then Exit Sub
        _MasterGrid.HorizontalScrollingOffset = Me.HorizontalScrollingOffset
    End Sub

    Protected Overrides Sub OnScroll(e As ScrollEventArgs)
        MyBase.OnScroll(e)
        If Not IsUseSummaryBar Then Exit Sub
        If Me.Columns.Count <= 0 Then Exit Sub
        If _MasterGrid.HorizontalScrollingOffset = Me.HorizontalScrollingOffset Then Exit Sub
        ' Scrolling the bar itself moves the master through ScrollTo, whose scroll event reaches
        ' MGScrollChanged, finds the offsets equal and stops.
        ScrollTo(_MasterGrid, Me.HorizontalScrollingOffset)
    End Sub

    Protected Overrides Sub OnColumnWidthChanged(e As System.Windows.Forms.DataGridViewColumnEventArgs)
        MyBase.OnColumnWidthChanged(e)
        If Not IsUseSummaryBar Then Exit Sub
        MGColumnReSize()
    End Sub

#End Region

#Region "Tổng các phần tử"
    Public Sub Summary()
        If Not IsUseSummaryBar Then Exit Sub
        If ColumnCount <= 0 Then Exit Sub
        If _SummaryType.Count <= 0 Then
            If Not IsAutoSummary Then Exit Sub
            ' Auto mode: number columns get their master total, and other columns may get the
            ' row-count label.
            For _iCol As Integer = 0 To ColumnCount - 1
                If TypeOf (Columns(_iCol)) Is JS_GridColNumber Then
                    'Tính tổng ở dạng số
                    Dim _TongCot As Decimal = Data.JS_fSumColums(_MasterGrid, Columns(_iCol).Name)
                    Me(_iCol, 0).Value = _TongCot
                Else
                    'Đếm số dòng ở cột
                    Dim _StaticFlag As Boolean
                    If _StaticFlag Then Continue For
                    ' Qualifies only a master text box column that is visible and wider than 80
                    ' pixels, so the label has room to show.
                    If TypeOf (_MasterGrid.Columns(Columns(_iCol).Name)) Is DataGridViewTextBoxColumn AndAlso _MasterGrid.Columns(Columns(_iCol).Name).Width > 80 AndAlso _MasterGrid.Columns(Columns(_iCol).Name).Visible Then
                        Me(_iCol, 0).Value = "Số dòng: " & _MasterGrid.RowCount.ToString
                        _StaticFlag = True
                    End If
                End If
            Next
        Else
            For _iCol As Integer = 0 To _SummaryType.Count - 1
                Dim _sCol As String = _SummaryType(_iCol).ColumnName
                ' Each ColumnName must match a column that CreateGrid created; a name it did not
                ' create leaves Columns(_sCol) as Nothing, and the cell write below then fails.
                If TypeOf (Columns(_sCol)) Is JS_GridColNumber Then
                    'Tính tổng ở dạng số
                    Dim _TongCot As Decimal = Data.JS_fSumColums(_MasterGrid, _sCol)
                    'Tính trung bình
                    If _SummaryType(_iCol).SummaryFunc = JS_SummaryFunc.AVRG Then
                        If _MasterGrid.RowCount > 0 Then
                            ' The average divides the total by the master's row count; for
                            ' example, a total of 300 over 4 rows gives 75, and zero rows gives 0
                            ' instead of a division by zero.
                            Me(_sCol, 0).Value = _TongCot / _MasterGrid.RowCount
                        Else
                            Me(_sCol, 0).Value = 0
                        End If
                    Else
                        Me(_sCol, 0).Value = _TongCot
                    End If
                Else
                    'Đếm số dòng ở cột
                    Me(_sCol, 0).Value = "Số dòng: " & _MasterGrid.RowCount.ToString
                End If
            Next
            Me.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End If
        ' Raised only when Summary gets past its early exits, so handlers can read fresh values
        ' through SummaryGet.
        RaiseEvent Summed(Me, New EventArgs)
    End Sub

    Public Delegate Sub OnSummed(ByVal sender As Object, ByVal e As EventArgs)

    Public Event Summed As OnSummed

#End Region

#Region "Các hàm trả về giá trị"
    ''' <summary>
    ''' Trả về tổng của cột
    ''' </summary>
    Public Function SummaryGet(_ColName As String) As Decimal
        If Not IsUseSummaryBar Then Return 0
        If RowCount <= 0 Then Return 0
        ' Returns whatever Summary wrote to the summary cell, so it suits number columns; a
        ' row-count label does not convert to Decimal.
        Return CDec(Me(_ColName, 0).Value)
    End Function

    ''' <summary>
    ''' Trả ra như hàm Funs.JS_fGridSum(_Sender As DataGridView, _ColumnName As String)
    ''' </summary>
    Public Function SummaryGet(_ColName As String, _ColNotNull As String) As Decimal
        If Not IsUseSummaryBar Then Return 0
        ' Guards on this grid's single summary row, then computes from the master's rows directly
        ' instead of reading the summary cell.
        If RowCount <= 0 Then Return 0
        Dim _Return As Decimal = 0
        For _Row As Integer = 0 To _MasterGrid.Rows.Count - 1
            ' For example, if the check gives an empty string only for the middle row, amounts 10,
            ' 5 and 7 add up to 17.
            If Funs.JS_fIsNull(_MasterGrid(_ColNotNull, _Row).Value, "").Equals("") Then Continue For
            _Return += _MasterGrid(_ColName, _Row).Value
        Next
        Return _Return
    End Function
#End Region

#Region "Constructor"
    Public Sub New()
        ' The summary row's height comes from this template, and the height code in
        ' MGScrollChanged and OnResize builds on it.
        RowTemplate.Height = 20
    End Sub

#End Region

End Class

''' <summary>
''' Holds one column name and the function Summary applies to that column; entries in SummaryType
''' with function AVRG are averaged, while other functions on number columns give the plain sum.
''' </summary>
Public Class JS_SummaryType
    Private _ColumnName As String
    Private _SummaryFunc As JS_SummaryFunc

    Public Sub New()
    End Sub
    Public Sub New(_ColName As String, _Func As JS_SummaryFunc)
        _ColumnName = _ColName
        _SummaryFunc = _Func
    End Sub

    Public Property ColumnName() As String
        Get
            Return _ColumnName
        End Get
        Set(value As String)
            _ColumnName = value
        End Set
    End Property

    Public Property SummaryFunc() As JS_SummaryFunc
        Get
            Return _SummaryFunc
        End Get
        Set(value As JS_SummaryFunc)
            _SummaryFunc = value
        End Set
    End Property
End Class
