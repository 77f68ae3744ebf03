' Shows the allowance list from HR_tblAllowanceList in a grid, with detail controls bound to
' whichever row the shared binding source bds has as current. On load the combos are filled, then
' Grid sets up the query, dgvList.Find runs a search, and Bind attaches the controls. The
' FindClick handler loads the search result into _dt, points bds, the action bar and the grid at
' it, and sets the action-bar status from the row count. LockEntry uses the current AllowanceID to
' set the edit, delete, approve and release buttons.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Partial Public Class HR_frmAllowanceList
    Inherits Libs.JS_Form

#Region "Private Sub"
    ''' <summary>
    ''' Sets up a read-only, single-select grid with a search bar and no summary bar. It only stores
    ''' the query text and sort column; the query is run later through Find.
    ''' </summary>
    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill

        Dim tbl As JS_GridCol

        tbl = New Libs.JS_GridCol(MenuID, dgvList)

        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .MultiSelect = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True

            .CreatePanel()

            .SQLSelect = "SELECT * FROM HR_tblAllowanceList"

            .SQLOrder = "AllowanceID"
        End With
    End Sub
    ''' <summary>
    ''' Binds every control to bds using the column's own name, with formatting on. Check boxes bind
    ''' Checked, numeric boxes bind Value and combos bind Text. Calling this twice would bind the
    ''' same property twice, which WinForms rejects.
    ''' </summary>
    Private Sub Bind()
        Me.txtAllowanceID.DataBindings.Add(New Binding("Text", Me.bds, "AllowanceID", True))
        Me.txtAllowanceName.DataBindings.Add(New Binding("Text", Me.bds, "AllowanceName", True))
        Me.cmbBranchID.DataBindings.Add(New Binding("Text", Me.bds, "BranchID", True))
        Me.cmbAllowanceTypeID.DataBindings.Add(New Binding("Text", Me.bds, "AllowanceTypeID", True))
        Me.cmbApplyID.DataBindings.Add(New Binding("Text", Me.bds, "ApplyID", True))
        Me.cmbPrintID.DataBindings.Add(New Binding("Text", Me.bds, "PrintID", True))
        Me.cmbAllowanceValueID.DataBindings.Add(New Binding("Text", Me.bds, "AllowanceValueID", True))
        Me.cmbAllowanceShift.DataBindings.Add(New Binding("Text", Me.bds, "AllowanceShift", True))
        Me.chkIsSI.DataBindings.Add(New Binding("Checked", Me.bds, "IsSI", True))
        Me.chkIsHI.DataBindings.Add(New Binding("Checked", Me.bds, "IsHI", True))
        Me.chkIsJL.DataBindings.Add(New Binding("Checked", Me.bds, "IsJL", True))
        Me.chkIsPIT.DataBindings.Add(New Binding("Checked", Me.bds, "IsPIT", True))
        Me.chkIsSalaryAVG.DataBindings.Add(New Binding("Checked", Me.bds, "IsSalaryAVG", True))
        Me.chkIsDate1.DataBindings.Add(New Binding("Checked", Me.bds, "IsDate1", True))
        Me.chkIsDate2.DataBindings.Add(New Binding("Checked", Me.bds, "IsDate2", True))
        Me.chkIsNoPrint.DataBindings.Add(New Binding("Checked", Me.bds, "IsNoPrint", True))
        Me.chkIsLocked.DataBindings.Add(New Binding("Checked", Me.bds, "IsLocked", True))
        ' The approval flag iApp is also what colours grid rows in RowPostPaint.
        Me.nudiApp.DataBindings.Add(New Binding("Value", Me.bds, "iApp", True))
        Me.nudiDec.DataBindings.Add(New Binding("Value", Me.bds, "iDec", True))
        Me.cmbSalaryAcctID.DataBindings.Add(New Binding("Text", Me.bds, "SalaryAcctID", True))
        Me.cmbCostAcctID.DataBindings.Add(New Binding("Text", Me.bds, "CostAcctID", True))
        Me.cmbJobID.DataBindings.Add(New Binding("Text", Me.bds, "JobID", True))
        Me.cmbCostID.DataBindings.Add(New Binding("Text", Me.bds, "CostID", True))
        Me.cmbACode1ID.DataBindings.Add(New Binding("Text", Me.bds, "ACode1ID", True))
        Me.cmbACode2ID.DataBindings.Add(New Binding("Text", Me.bds, "ACode2ID", True))
        Me.cmbACode3ID.DataBindings.Add(New Binding("Text", Me.bds, "ACode3ID", True))
        Me.cmbACode4ID.DataBindings.Add(New Binding("Text", Me.bds, "ACode4ID", True))
        Me.cmbACode5ID.DataBindings.Add(New Binding("Text", Me.bds, "ACode5ID", True))
    End Sub
    ''' <summary>
    ''' Status 1 means at least one row is loaded and 0 means the list is empty. For example, a
    ''' search that returns no rows sets Status to 0.
    ''' </summary>
    Private Sub LockEdit()
        If Me.bds.Count > 0 Then
            Me.JS_ActionBar1.Status = 1
        Else : Me.JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' Builds a JS_Entry for this menu and loads it by the current key, then copies its CanDel and
    ''' CanEdit results to the action bar.
    ''' </summary>
    Private Sub LockEntry()
        Dim entry As Libs.JS_Entry
        Dim sKey As String
        entry = New Libs.JS_Entry(MenuID)
        With entry
            .TransID = MenuID
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            'Lấy giá trị khóa để tìm Entry
            sKey = Me.txtAllowanceID.Text
            .EntryLoad(sKey)
            Me.JS_ActionBar1.DelEnable = .CanDel
            Me.JS_ActionBar1.EditEnable = .CanEdit
        End With
        ' Approve and release exclude each other through chkIsApp: approve needs the entry
        ' unchecked and release needs it checked. Both also need Status 1 and the matching
        ' permission.
        Me.btnAP.Enabled = (Me.Status = 1 AndAlso Me.CanAP AndAlso Me.chkIsApp.Checked = False)
        Me.btnRL.Enabled = (Me.Status = 1 AndAlso Me.CanRL AndAlso Me.chkIsApp.Checked = True)
    End Sub

#End Region

#Region "Event"
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On each activation the form moves to tab 1 and then back to tab 0, so the first tab is
        ' shown.
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.SelectedTabIndex = 0
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' _Trans is created for this menu before any combo or grid setup.
        _Trans = New JS_Trans(MenuID)

        'load combo static
        Call Libs.ComboHR.JS_sHCAllowanceTypeList(cmbAllowanceTypeID, "", True)
        Call Libs.ComboAP.JS_sAPSystemList(cmbApplyID, "ApplyID", "")
        Call Libs.ComboAP.JS_sAPBranchList(cmbBranchID, "", False, True)
        Call Libs.ComboAP.JS_sAPSystemList(cmbAllowanceValueID, "AllowanceValueID", "")
        Call Libs.ComboAP.JS_sAPSystemList(cmbPrintID, "PrintID", "")
        Call Libs.ComboAP.JS_sAPSystemList(cmbAllowanceShift, "AllowanceShift", "")
        ' The salary account combo lists only accounts whose ID starts with 334.
        Call Libs.ComboCF.JS_sCFAccountList(cmbSalaryAcctID, "(AccountID LIKE '334%')", True, True)
        Call Libs.ComboCF.JS_sCFAccountList(cmbCostAcctID, "", True, True)
        Call Libs.ComboCF.JS_sCFJobList(cmbJobID, "", True, True)
        Call Libs.ComboCF.JS_sCFCostList(cmbCostID, "", True, True)
        Call Libs.ComboCF.JS_sCFACode1List(cmbACode1ID, "", True, True)
        Call Libs.ComboCF.JS_sCFACode2List(cmbACode2ID, "", True, True)
        Call Libs.ComboCF.JS_sCFACode3List(cmbACode3ID, "", True, True)
        Call Libs.ComboCF.JS_sCFACode4List(cmbACode4ID, "", True, True)
        Call Libs.ComboCF.JS_sCFACode5List(cmbACode5ID, "", True, True)
        ' The order matters: combos are filled first, then the grid query is set, then a search
        ' runs, and only then are the controls bound.
        Grid()
        dgvList.Find()
        Bind()

        'Khai báo toobar dropdown
        Me.JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)

        ' Limits the decimals setting to the range 0 to 3.
        Me.nudiDec.Minimum = 0 : Me.nudiDec.Maximum = 3
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Each search builds a new DataTable from SQLResult and points bds, the action bar and the
        ' grid at it. LockEdit runs last so Status reflects the new row count.
        Me._dt = Libs.Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        Me.bds.DataSource = Me._dt
        Me.JS_ActionBar1.BindingBar = Me.bds
        'datagridview...
        Me.dgvList.DataSource = Me.bds
        LockEdit()
    End Sub
    Private Sub dgvList_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        With Me.dgvList
            If .RowCount <= 0 Then Exit Sub
            ' A null iApp counts as 0, so only rows with iApp equal to 1 turn green. Every other
            ' row is set back to white explicitly, so a row that was once green does not stay
            ' green.
            If JS_fIsNull(.Item("iApp", e.RowIndex).Value, 0) = 1 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
            Else : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End With
    End Sub
#End Region
End Class
