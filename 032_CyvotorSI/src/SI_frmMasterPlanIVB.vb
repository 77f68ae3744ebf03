' Shows three read-only grids of master-plan rows for one branch, each filled by the stored
' procedure SI_spMasterPlan_IVB with a different @iTab value. Load only sets up the grids and
' their filter controls, and the Add click on the action bar fetches the data for the selected
' tab. Each fetch creates a new BindingSource and gives it to both the grid and its filter.
' BranchID must be set before Add is clicked, because every fetch passes it.
Imports Cyvotor.Libs
Public Class SI_frmMasterPlanIVB
    Inherits Libs.JS_Form

    Public Property BranchID As String

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        GridBal()
        GridVirtual()
        GridReady()
        Me.CanAdd = True
        Me.Status = 1
    End Sub
  
#Region "Ban Đầu"
    Private Sub JS_ActionBar1_AddClick(sender As Object, e As EventArgs) Handles JS_ActionBar1.AddClick
        Dim iTab As Integer = Me.SuperTabControl1.SelectedTabIndex
        ' The tab index is shifted by one. Index 1 gives case 0 and reloads the temporary grid,
        ' and index 2 gives case 1 and reloads the ready grid. Index 0, or any index above 2, goes
        ' to Case Else and reloads the initial grid.
        Select Case iTab - 1
            Case 0
                LoadVirtual()
            Case 1
                LoadReady()
            Case Else
                LoadBA()
        End Select
    End Sub
    Private Sub GridBal()
        Me.dgvBal.Dock = DockStyle.Fill
        Dim objCol As New Libs.JS_GridCol("SMPB1", Me.dgvBal)
        With Me.dgvBal
            ' Automatic column generation is off, so only columns already defined on the grid show
            ' the returned fields.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
        End With
        Me.JS_FillterBal.DataGrid = Me.dgvBal
    End Sub
    Private Sub LoadBA()
        Dim _BindingSource As New BindingSource
        Dim _DataTable As New DataTable
        Dim strFieldName() As String = New String() {"@BranchID", "@SOMRowID", "@iTab", "@SessionID"}
        ' The integer 1 becomes the string "1" in this String array. @SOMRowID is always empty,
        ' and @SessionID takes RowID from the base form.
        Dim strFieldValue() As String = New String() {Me.BranchID, "", 1, Me.RowID}
        _DataTable = Libs.Data.JS_fReturnDataTable("SI_spMasterPlan_IVB", strFieldName, strFieldValue, True)
        _BindingSource.DataSource = _DataTable
        Me.dgvBal.DataSource = _BindingSource
        ' The filter gets the same BindingSource as the grid, so both refer to one view of the new
        ' table.
        Me.JS_FillterBal.BindSource = _BindingSource
    End Sub
#End Region
#Region "Tạm tính"
    Private Sub GridVirtual()
        Me.dgvVirtual.Dock = DockStyle.Fill
        Dim objCol As New Libs.JS_GridCol("SMPB2", Me.dgvVirtual)
        With Me.dgvVirtual
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
        End With
        Me.JS_FillterVirtual.DataGrid = Me.dgvVirtual
    End Sub
    Private Sub LoadVirtual()
        Dim _BindingSource As New BindingSource
        Dim _DataTable As New DataTable
        Dim strFieldName() As String = New String() {"@BranchID", "@SOMRowID", "@iTab", "@SessionID"}
        ' @iTab 2 selects the temporary rows. The rest matches LoadBA.
        Dim strFieldValue() As String = New String() {Me.BranchID, "", 2, Me.RowID}
        _DataTable = Libs.Data.JS_fReturnDataTable("SI_spMasterPlan_IVB", strFieldName, strFieldValue, True)
        _BindingSource.DataSource = _DataTable
        Me.dgvVirtual.DataSource = _BindingSource
        Me.JS_FillterVirtual.BindSource = _BindingSource
    End Sub
#End Region
#Region "Sẵn Sàng"
    Private Sub GridReady()
        Me.dgvReady.Dock = DockStyle.Fill
        Dim objCol As New Libs.JS_GridCol("SMPB3", Me.dgvReady)
        With Me.dgvReady
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
        End With
        Me.JS_FillterReady.DataGrid = Me.dgvReady
    End Sub
    Private Sub LoadReady()
        Dim _BindingSource As New BindingSource
        Dim _DataTable As New DataTable
        Dim strFieldName() As String = New String() {"@BranchID", "@SOMRowID", "@iTab", "@SessionID"}
        ' @iTab 3 selects the ready rows.
        Dim strFieldValue() As String = New String() {Me.BranchID, "", 3, Me.RowID}
        _DataTable = Libs.Data.JS_fReturnDataTable("SI_spMasterPlan_IVB", strFieldName, strFieldValue, True)
        _BindingSource.DataSource = _DataTable
        Me.dgvReady.DataSource = _BindingSource
        Me.JS_FillterReady.BindSource = _BindingSource
    End Sub
#End Region
End Class
