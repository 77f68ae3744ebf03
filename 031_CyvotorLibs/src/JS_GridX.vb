' Wraps a data grid in a panel that holds a search-bar grid above it and a summary grid below it,
' and relays those two grids' events and settings through the main grid. CreatePanel builds the
' layout once the grid has a parent, then wires the child grids' events to the On… handlers, which
' raise the matching public events. A find from either path first moves the BindingSource position
' to the top, then runs the search, raises FindClick and recomputes totals. Data source changes,
' edits, row removals and resizes keep the summary values, scrollbars and bottom-panel height in
' step.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

<Drawing.ToolboxBitmap(GetType(JS_GridX), "Resources.Filter.png")> _
Public Class JS_GridX
    Inherits JS_Grid

    ''' <summary>
    ''' Search-bar grid shown in pnlTop; the SQL, Value and IsUse… properties below read and write
    ''' their state here.
    ''' </summary>
    Private dgvTop As JS_GridXTop
    ''' <summary>
    ''' Summary grid shown in pnlBottom; it computes the totals and raises Summed.
    ''' </summary>
    Private dgvBottom As JS_GridXBotttom
    Public Event Summed As oOnSummed
    Public Event AdvMenuClick As OAdvMenuClick
    Public Event FindClick As oFindClick
    Public Event SelectClick As oSelectClick
    Public Event BefFindClick As oBefFindClick

    Public Delegate Sub oOnSummed(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub oFindClick(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub oBefFindClick(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub oSelectClick(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub OAdvMenuClick(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' The child grids exist from construction, so the forwarding properties work before
    ''' CreatePanel runs; both scrollbars stay on until CreatePanel and SummaryVisibleChanged settle
    ''' which grid shows the horizontal one.
    ''' </summary>
    Public Sub New()
        dgvTop = New JS_GridXTop
        dgvBottom = New JS_GridXBotttom
        Me.ScrollBars = ScrollBars.Both
    End Sub

#Region "SearchBar"
    <Browsable(False)> _
    Public Property SQLSelect() As String
        Get
            Return dgvTop.SQLSelect
        End Get
        Set(ByVal value As String)
            dgvTop.SQLSelect = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property SQLOrder() As String
        Get
            Return dgvTop.SQLOrder
        End Get
        Set(ByVal value As String)
            dgvTop.SQLOrder = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property SQLNoRow() As String
        Get
            Return dgvTop.SQLNoRow
        End Get
        Set(ByVal value As String)
            dgvTop.SQLNoRow = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property SQLException() As String
        Get
            Return dgvTop.SQLException
        End Get
        Set(ByVal value As String)
            dgvTop.SQLException = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property SQLResult() As String
        Get
            Return dgvTop.SQLResult
        End Get
        Set(ByVal value As String)
            dgvTop.SQLResult = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property SQLWhere() As String
        Get
            Return dgvTop.SQLWhere
        End Get
        Set(ByVal value As String)
            dgvTop.SQLWhere = value
        End Set
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Value() As Collection(Of JS_SearchBarValue)
        Get
            Return dgvTop.Value
        End Get
        Set(ByVal value As Collection(Of JS_SearchBarValue))
            dgvTop.Value = value
        End Set
    End Property
    <Browsable(False)> _
    <Category("Welvotro")> _
    Public Property EnabledTop() As Boolean
        Get
            Return dgvTop.Enabled
        End Get
        Set(ByVal value As Boolean)
            dgvTop.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Overloads hides the base property, so setting Enabled through this class also enables or
    ''' disables the search bar. A call made through a base-class reference skips that step.
    ''' </summary>
    Public Overloads Property Enabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal value As Boolean)
            MyBase.Enabled = value
            dgvTop.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Does nothing at all when the search bar is off: no FindClick and no summary. The position is
    ''' reset before dgvTop.Find, because the handlers of FindClick may replace the list.
    ''' </summary>
    Public Sub Find()
        If IsUseSearchBar = False Then Exit Sub
        PositionTop()
        dgvTop.Find()
        RaiseEvent FindClick(dgvTop, New EventArgs)
        If IsUseSummaryBar = False Then Exit Sub
        dgvBottom.Summary()
    End Sub
    ''' <summary>
    ''' The screens then replace the list behind their BindingSource; Mono's grid moves to the old
    ''' position in the new list and fails when that row is gone (a row added and not saved, a find
    ''' typed in the search bar that lists fewer rows, or a drill-down narrowing the list to one
    ''' document), so the position goes back to the top first.
    ''' </summary>
    Private Sub PositionTop()
        ' Skipped when the data source is not a BindingSource or has no rows, so an empty or
        ' unbound grid is left as it is.
        If TypeOf DataSource Is BindingSource AndAlso CType(DataSource, BindingSource).Count > 0 Then CType(DataSource, BindingSource).Position = 0
    End Sub
    ''' <summary>
    ''' Unlike Find, this resets the position even when the search bar is off. Only the clearing
    ''' itself depends on IsUseSearchBar.
    ''' </summary>
    Public Sub FindClear()
        PositionTop()
        If IsUseSearchBar = False Then Exit Sub
        dgvTop.Clear()
    End Sub
    ''' <summary>
    ''' Same sequence as Find(), but it searches for the given value rather than what is typed in
    ''' the bar. FindClick is still raised with dgvTop as sender.
    ''' </summary>
    Public Sub Find(ByVal _Value As JS_SearchBarValue)
        If IsUseSearchBar = False Then Exit Sub
        PositionTop()
        dgvTop.Find(_Value)
        RaiseEvent FindClick(dgvTop, New EventArgs)
        If IsUseSummaryBar = False Then Exit Sub
        dgvBottom.Summary()
    End Sub
    Public Sub Summary()
        If IsUseSummaryBar = False Then Exit Sub
        dgvBottom.Summary()
    End Sub
    Public Function SummaryGet(ByVal _ColName As String) As Decimal
        ' A Decimal function that returns Nothing gives 0, so a missing summary grid reads as a
        ' zero total.
        If dgvBottom Is Nothing Then Return Nothing
        Return dgvBottom.SummaryGet(_ColName)
    End Function
    Public Function SummaryGet(ByVal _ColName As String, ByVal _ColNotNull As String) As Decimal
        If dgvBottom Is Nothing Then Return Nothing
        Return dgvBottom.SummaryGet(_ColName, _ColNotNull)
    End Function
    ''' <summary>
    ''' Handler for dgvTop.FindClick, wired in CreatePanel. It passes the child's own sender on, so
    ''' host handlers see dgvTop, as they do from Find.
    ''' </summary>
    Public Sub OnFindClick(ByVal sender As Object, ByVal e As EventArgs)
        If IsUseSearchBar = False Then Exit Sub
        PositionTop()
        RaiseEvent FindClick(sender, e)
        If IsUseSummaryBar = False Then Exit Sub
        dgvBottom.Summary()
    End Sub
    Public Sub OnAdvMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent AdvMenuClick(sender, e)
    End Sub
    Public Sub OnSelectClick(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent SelectClick(sender, e)
    End Sub
    Public Sub OnBefFindClick(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent BefFindClick(sender, e)
    End Sub
    Public Sub OnSummed(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Summed(sender, e)
    End Sub
    ''' <summary>
    ''' The setter also shows or hides pnlTop, so switching the search bar off frees its 22-pixel
    ''' strip for the main grid.
    ''' </summary>
    <Browsable(False)> _
    <Category("Welvotro")> _
    Public Property IsUseSearchBar() As Boolean
        Get
            Return dgvTop.IsUseSearchBar
        End Get
        Set(ByVal value As Boolean)
            dgvTop.IsUseSearchBar = value
            pnlTop.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the same dgvTop.Enabled as EnabledTop and as the Enabled setter, so the
    ''' last of the three to be set wins.
    ''' </summary>
    <Browsable(False)> _
    <Category("Welvotro")> _
    Public Property IsSearchBarEnable() As Boolean
        Get
            Return dgvTop.Enabled
        End Get
        Set(ByVal value As Boolean)
            dgvTop.Enabled = value
        End Set
    End Property
    <Browsable(False)> _
    <Category("Welvotro")> _
    Public Property IsUseAdvMenu() As Boolean
        Get
            Return dgvTop.IsUseAdvMenu
        End Get
        Set(ByVal value As Boolean)
            dgvTop.IsUseAdvMenu = value
        End Set
    End Property
#End Region

#Region "SummaryBar"
    <Browsable(False)> _
    <Category("Welvotro")> _
    Public Property IsUseSummaryBar() As Boolean
        Get
            Return dgvBottom.IsUseSummaryBar
        End Get
        Set(ByVal value As Boolean)
            dgvBottom.IsUseSummaryBar = value
            SummaryVisibleChanged()
            If value = True Then dgvBottom.Summary()
        End Set
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SummaryType() As Collection(Of JS_SummaryType)
        Get
            Return dgvBottom.SummaryType
        End Get
        Set(ByVal value As Collection(Of JS_SummaryType))
            dgvBottom.SummaryType = value
        End Set
    End Property
    <Browsable(False)> _
    Public ReadOnly Property GridBottom() As JS_GridXBotttom
        Get
            Return dgvBottom
        End Get
    End Property
    ''' <summary>
    ''' The summary strip is 40 pixels tall when the summary grid shows a horizontal scrollbar and
    ''' 22 pixels when it does not, leaving room for the bar under one row of totals.
    ''' </summary>
    Public Sub HScrollBarVisibleChanged()
        If dgvBottom.HorizontalBarVisible Then
            pnlBottom.Height = 40
        Else
            pnlBottom.Height = 22
        End If
    End Sub
    ''' <summary>
    ''' With no summary columns, the bottom panel is hidden and the main grid keeps both scrollbars.
    ''' When the summary bar is used, the main grid keeps only its vertical bar and the summary grid
    ''' carries the horizontal one. IIf returns Object, hence the CType back to ScrollBars.
    ''' </summary>
    Private Sub SummaryVisibleChanged()
        If dgvBottom.ColumnCount <= 0 Then
            pnlBottom.Visible = False
            MyBase.ScrollBars = ScrollBars.Both
        Else
            pnlBottom.Visible = IsUseSummaryBar
            MyBase.ScrollBars = CType(IIf(IsUseSummaryBar, ScrollBars.Vertical, ScrollBars.Both), ScrollBars)
            dgvBottom.ScrollBars = ScrollBars.Both
        End If
        dgvBottom.Dock = DockStyle.Fill
        HScrollBarVisibleChanged()
    End Sub
    ''' <summary>
    ''' Clicks, resizes, column-width changes and scrolling can each make the summary grid's
    ''' horizontal bar appear or vanish, so each one re-checks the strip height.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        HScrollBarVisibleChanged()
    End Sub
    ''' <summary>
    ''' A new data source can bring a different column set, so the layout is redone before the
    ''' totals are recomputed.
    ''' </summary>
    Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
        MyBase.OnDataSourceChanged(e)
        SummaryVisibleChanged()
        If IsUseSummaryBar = False Then Exit Sub
        dgvBottom.Summary()
    End Sub
    ''' <summary>
    ''' Keeps totals matched to the rows left after a user delete or any other row removal.
    ''' </summary>
    Protected Overrides Sub OnUserDeletedRow(ByVal e As System.Windows.Forms.DataGridViewRowEventArgs)
        MyBase.OnUserDeletedRow(e)
        dgvBottom.Summary()
    End Sub
    Protected Overrides Sub OnRowsRemoved(ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs)
        MyBase.OnRowsRemoved(e)
        dgvBottom.Summary()
    End Sub
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        HScrollBarVisibleChanged()
    End Sub
    Protected Overrides Sub OnColumnWidthChanged(ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
        MyBase.OnColumnWidthChanged(e)
        HScrollBarVisibleChanged()
    End Sub
    ''' <summary>
    ''' Recomputes after an edit is committed, so a changed cell value shows up in the totals.
    ''' </summary>
    Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnCellEndEdit(e)
        If IsUseSummaryBar = False Then Exit Sub
        dgvBottom.Summary()
    End Sub
    Protected Overrides Sub OnScroll(ByVal e As System.Windows.Forms.ScrollEventArgs)
        MyBase.OnScroll(e)
        HScrollBarVisibleChanged()
    End Sub
#End Region

#Region "Panel"
    ''' <summary>
    ''' Layout containers: pnlTop holds the search grid, pnlBottom holds the summary grid, and pnl
    ''' takes the grid's place in the form and holds all three.
    ''' </summary>
    Private pnlTop As New Panel
    Private pnlBottom As New Panel
    Private pnl As New Panel
    ''' <summary>
    ''' Call this once the grid sits in its parent, because it reads Me.Parent and moves the grid
    ''' into the new panel. The tab indexes 0, 1 and 2 order focus as search bar, grid, then summary
    ''' bar.
    ''' </summary>
    Public Sub CreatePanel()
        pnlTop.TabIndex = 0
        pnlTop.AutoSize = False
        pnlTop.Height = 22
        pnlTop.BorderStyle = BorderStyle.FixedSingle
        pnlTop.Dock = DockStyle.Top
        pnlTop.BackColor = Color.Transparent

        dgvTop.TabIndex = 0
        dgvTop.Dock = DockStyle.Top
        dgvTop.ColumnHeadersVisible = False
        dgvTop.AllowUserToResizeColumns = False
        dgvTop.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        dgvTop.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        dgvTop.ScrollBars = ScrollBars.Both
        dgvTop.BorderStyle = BorderStyle.None
        dgvTop.MasterGrid = Me

        pnlBottom.TabIndex = 2
        pnlBottom.AutoSize = False
        pnlBottom.Height = 40
        pnlBottom.BorderStyle = BorderStyle.FixedSingle
        pnlBottom.Dock = DockStyle.Bottom
        pnlBottom.BackColor = Color.Transparent
        pnlBottom.Visible = True

        dgvBottom.TabIndex = 0
        dgvBottom.Dock = DockStyle.Fill
        dgvBottom.ColumnHeadersVisible = False
        dgvBottom.AllowUserToResizeColumns = False
        dgvBottom.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        dgvBottom.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        dgvBottom.BorderStyle = BorderStyle.None
        dgvBottom.Enabled = True
        ' IsHideZero is copied here once, so a later change on this grid does not reach the
        ' summary grid unless it is copied again.
        dgvBottom.IsHideZero = IsHideZero
        dgvBottom.MasterGrid = Me

        ' pnl copies the grid's bounds, dock and anchor, so it occupies exactly the spot the
        ' designer gave the grid, and the grid then fills pnl from position 0,0.
        pnl.TabIndex = 0
        pnl.Bounds = Me.Bounds
        pnl.BackColor = Me.BackgroundColor
        pnl.Dock = Me.Dock
        pnl.Anchor = Me.Anchor
        pnl.Padding = New Padding(0)
        pnl.Margin = New Padding(0)
        pnl.Top = Me.Top
        pnl.Left = Me.Left
        pnl.BorderStyle = BorderStyle.FixedSingle
        pnl.BringToFront()

        Me.TabIndex = 1
        ' StandardTab makes Tab leave the grid rather than step through its cells, so focus can
        ' reach the search and summary bars.
        Me.StandardTab = True
        Me.Margin = New Padding(0)
        Me.Padding = New Padding(0)
        Me.Top = 0
        Me.Left = 0
        Me.Dock = DockStyle.Fill
        Me.BorderStyle = BorderStyle.None
        Me.ColumnHeadersVisible = True
        ' This is a first setting only; SummaryVisibleChanged at the end picks the final
        ' scrollbars from the summary state.
        Me.ScrollBars = ScrollBars.Vertical
        Me.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.EnableResizing

        Dim parent As Control = Me.Parent
        ' The panel takes the grid's place in its parent's order, so the parent docks it where the
        ' designer docked the grid, after the bars beside it rather than under them.
        Dim index As Integer = parent.Controls.GetChildIndex(Me)
        parent.Controls.Remove(Me)
        parent.Controls.Add(pnl)
        parent.Controls.SetChildIndex(pnl, index)
        ' The grid is added first, so it has the lowest index; WinForms docks controls from the
        ' highest index down, so the Top and Bottom bars are placed first and Fill takes the space
        ' between them.
        pnl.Controls.Add(Me)
        pnl.Controls.Add(pnlTop)
        pnl.Controls.Add(pnlBottom)

        pnlTop.Controls.Add(dgvTop)
        pnlBottom.Controls.Add(dgvBottom)

        ' These handlers re-raise the child grids' events as this grid's own; the bars raise
        ' nothing outward before this runs.
        AddHandler dgvTop.BefFindClick, AddressOf OnBefFindClick
        AddHandler dgvTop.FindClick, AddressOf OnFindClick
        AddHandler dgvTop.SelectClick, AddressOf OnSelectClick
        AddHandler dgvTop.AdvMenuClick, AddressOf OnAdvMenuClick
        AddHandler dgvBottom.Summed, AddressOf OnSummed
        SummaryVisibleChanged()
    End Sub
#End Region

End Class
