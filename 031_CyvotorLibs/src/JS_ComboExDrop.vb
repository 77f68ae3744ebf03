''' <summary>
''' A drop-down list panel that shows a read-only grid bound to a BindingSource, with a filter
''' control wired to the same grid and source. Setting BindSource binds both and sizes the panel
''' through AutoReSize. Changing GridID runs Grid, which sets up the grid's columns and options.
''' Enter or a double-click copies the SQLValueMember cell of the current row into TextSelected and
''' raises RowSelected, and Escape raises Cancel. Focused tracks whether the grid itself holds
''' focus.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
Public Class JS_ComboExDrop
    Inherits JS_UserControl
    Dim bds As BindingSource
    ''' <summary>
    ''' Starts empty, so the first non-empty GridID counts as a change and triggers Grid.
    ''' </summary>
    Private _GridID As String = ""
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Delegate Sub OnCancel(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub OnRowSelected(ByVal sender As Object, ByVal e As EventArgs)
    Public Event RowSelected As OnRowSelected
    Public Event Cancel As OnCancel
    ''' <summary>
    ''' Number of leading columns AutoReSize leaves visible; every later column is hidden.
    ''' </summary>
    Public Property ColumnShow As Byte = 2
    Property GridID As String
        Get
            Return _GridID
        End Get
        Set(ByVal value As String)
            ' Grid runs only when the id actually changes, so assigning the same id again does
            ' nothing.
            If String.Compare(_GridID, value) <> 0 Then
                _GridID = value
                Grid()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Must name a grid column, since the Enter, double-click and EnterText lookups index cells by
    ''' this name.
    ''' </summary>
    Property SQLValueMember As String = ""
    Property TextSelected As String = ""
    Property Focused As Boolean
    ''' <summary>
    ''' The setter also sets row headers, so it overrides an earlier RowHeadersVisible, while the
    ''' getter reports only column headers.
    ''' </summary>
    Property ColumnHeadersVisible As Boolean
        Set(ByVal value As Boolean)
            dgvList.ColumnHeadersVisible = value
            dgvList.RowHeadersVisible = value
        End Set
        Get
            Return dgvList.ColumnHeadersVisible
        End Get
    End Property
    Property RowHeadersVisible As Boolean
        Set(ByVal value As Boolean)
            dgvList.RowHeadersVisible = value
        End Set
        Get
            Return dgvList.RowHeadersVisible
        End Get
    End Property
    Property FillterVisible As Boolean
        Set(ByVal value As Boolean)
            JS_Fillter1.Visible = value
        End Set
        Get
            Return JS_Fillter1.Visible
        End Get
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public Property ItemCount As Integer = 10
    Public Property BindSource As BindingSource
        Set(ByVal value As BindingSource)
            bds = value
            dgvList.DataSource = bds
            dgvList.ReadOnly = True
            JS_Fillter1.DataGrid = dgvList
            JS_Fillter1.BindSource = bds
            ' Runs after binding because it hides and measures the columns the grid has once the
            ' source is attached.
            AutoReSize()
        End Set
        Get
            Return bds
        End Get
    End Property
    Private Sub dgvList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.GotFocus
        _Focused = True
    End Sub
    Private Sub dgvList_EnterPress(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.EnterPress
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        TextSelected = dgvList(SQLValueMember, dgvList.CurrentCell.RowIndex).Value.ToString
        ' The binding source is passed as sender rather than this control.
        RaiseEvent RowSelected(bds, New EventArgs)
    End Sub
    Private Sub dgvList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellDoubleClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        TextSelected = dgvList(SQLValueMember, dgvList.CurrentCell.RowIndex).Value.ToString
        RaiseEvent RowSelected(bds, New EventArgs)
    End Sub
    Private Sub dgvList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.LostFocus
        _Focused = False
    End Sub
    Private Sub Me_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        dgvList.Focus()
    End Sub
    Private Sub Grid()
        Dim cc As New JS_GridCol(GridID, dgvList)
        With dgvList
            ' Columns are generated from the data only when the grid has none after JS_GridCol is
            ' built, so existing columns are kept.
            .AutoGenerateColumns = IIf(dgvList.ColumnCount > 0, False, True)
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .ReadOnly = True
        End With
    End Sub
    Public Sub AutoReSize()
        ' The grid stays docked while this control changes size, so it fills the new size: under Mono, undocked, it took
        ' back its designed size, and docking it again left it there while this control's size did not change.
        ' Columns from index ColumnShow onward are hidden, so the default of 2 leaves only the
        ' first two.
        If dgvList.Columns.Count > ColumnShow Then
            For i = ColumnShow To dgvList.ColumnCount - 1
                dgvList.Columns(i).Visible = False
            Next
        End If
        ' Width is 25, plus 45 with row headers, plus each visible column's width; two columns of
        ' 100 and 80 with row headers give 25+45+180=250.
        Dim size As Integer = 25 + IIf(RowHeadersVisible, 45, 0)
        For i = 0 To dgvList.ColumnCount - 1
            If dgvList.Columns(i).Visible = False Then Continue For
            size += dgvList.Columns(i).Width
        Next
        Me.Width = size
        ' Rows shown are ItemCount capped at 10, plus one for headers; with 5 items, headers, a
        ' 22-pixel row template and the filter: (5+1)*22+30+10=172.
        If ItemCount >= 10 Then
            Me.Height = (10 + IIf(ColumnHeadersVisible, 1, 0)) * dgvList.RowTemplate.Height + IIf(FillterVisible, 30, 0) + 10
        Else
            Me.Height = (ItemCount + IIf(ColumnHeadersVisible, 1, 0)) * dgvList.RowTemplate.Height + IIf(FillterVisible, 30, 0) + 10
        End If
        dgvList.Dock = DockStyle.Fill

    End Sub
    Private Sub dgvList_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles dgvList.PreviewKeyDown
        ' KeyData includes modifiers, so only Escape pressed alone raises Cancel.
        Select Case e.KeyData
            Case Keys.Escape
                RaiseEvent Cancel(Me, New EventArgs)
        End Select
    End Sub
    Public Function EnterText() As String
        If Not dgvList.RowCount > 0 Then
            Return ""
        End If
        ' Reads the first row, not the current one, locating the column by SQLValueMember.
        Return dgvList(dgvList.Columns(SQLValueMember).Index, 0).Value
    End Function
End Class
