' Runs a master-plan screen with a searchable list of plan headers, header fields bound to that
' list, an editable plan grid and three sub-grids split from one sub-record table. Load sets up
' the grids and combos, runs the first search and binds the header controls to _List.BindSource.
' Showing the header tab or changing SOMRowID in view mode reloads _Detail and _Sub for the
' current header. On save, BefSave validates and gives _List, _Detail and _Sub one new session ID,
' then detail, sub and header are saved in that order. The action-bar Status decides which tab is
' shown and which controls are enabled.
Imports Cyvotor.Libs

Partial Public Class SI_frmMasterPlan
    Inherits Libs.JS_Form
    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill
        Dim objGridCol As New Libs.JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()

            ' SQLNoRow is set to a filter that matches only an empty SOMRowID.
            .SQLNoRow = "(P.SOMRowID='')"
        End With
    End Sub

    ''' <summary>
    ''' The plan grid is editable and shows a summary bar. Its layout key is MenuID &amp; "D", so
    ''' its column set is separate from the list grid's.
    ''' </summary>
    Private Sub GridDetail()
        dgvPlan.Dock = DockStyle.Fill
        Dim objGridCol As New Libs.JS_GridCol(MenuID & "D", dgvPlan)
        With dgvPlan
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
        End With

        ' These lookups need JS_GridCol to have created columns named ItemID and ColorID. A
        ' missing name returns Nothing, and the fill call then fails.
        Dim cItem As Libs.JS_GridColComboEx = dgvPlan.Columns("ItemID")
        DataLoad.JS_sItemList(cItem, 0)

        Dim cColor As Libs.JS_GridColComboEx = dgvPlan.Columns("ColorID")
        ComboCF.JS_sCFColorList(cColor, "", True)

        ' Only the grid and key column are set here. The bar gets its data in DetailLoad.
        JS_GridBarPlan.DataGrid = dgvPlan
        JS_GridBarPlan.PKID = "RowID"
    End Sub

    Private Sub Combo()
        ComboAP.JS_sAPBranchList(cmbBranchID, "", False, True)
    End Sub
    ''' <summary>
    ''' All header controls share one BindSource, so moving Position in the list grid refreshes
    ''' every field. Binding lblSOMRowID also fires its TextChanged handler, which may reload detail
    ''' and sub data.
    ''' </summary>
    Private Sub Bind()
        lblSOMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "SOMRowID", True))

        txtSOID.DataBindings.Add(New Binding("Text", _List.BindSource, "SOID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", _List.BindSource, "DocumentDate", True))

        txtObjectID.DataBindings.Add(New Binding("Text", _List.BindSource, "ObjectID", True))
        txtObjectName.DataBindings.Add(New Binding("Text", _List.BindSource, "ObjectName", True))

        cmbBranchID.DataBindings.Add(New Binding("Text", _List.BindSource, "BranchID", True))

        txtMemoVN.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoEG", True))
    End Sub

    ''' <summary>
    ''' An empty source leaves the bar in DataFind, with nothing to view. Any rows put it in
    ''' DataView.
    ''' </summary>
    Private Sub LockEdit()
        If _List.BindSource.Count > 0 Then
            JS_ActionBar1.Status = JS_Enum.JS_System.DataView
        Else
            JS_ActionBar1.Status = JS_Enum.JS_System.DataFind
        End If
    End Sub

    ''' <summary>
    ''' The list grid's current SQLWhere filters the load. The action bar and the grid then share
    ''' the same BindSource, so navigating in one moves the other.
    ''' </summary>
    Private Sub Find()
        _List.SessionID = RowID
        _List.DataLoad(dgvList.SQLWhere)
        _List.BindSource.DataSource = _List.DataList
        JS_ActionBar1.BindingBar = _List.BindSource
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub

    ''' <summary>
    ''' Loading resets _IsPlanChanged to False, so BefSave's changed-plan check passes until
    ''' something sets that flag again.
    ''' </summary>
    Private Sub DetailLoad()
        _Detail.SOMRowID = lblSOMRowID.Text
        _Detail.DataLoad()

        dgvPlan.DataSource = _Detail.DataList
        JS_GridBarPlan.Data = _Detail.DataList

        _IsCalculating = False
        _IsPlanChanged = False
        _IsPlanAdjusted = True
    End Sub

    Private Sub SubLoad()
        _Sub.SOMRowID = lblSOMRowID.Text
        _Sub.DataLoad()

        SubSplit()
    End Sub

    ''' <summary>
    ''' All three grid bars hold the whole sub table, but each grid views only one RecType: 0, 1 or
    ''' 2. For example, rows with RecType 0, 0, 2 give dgvPR two rows, dgvMR none and dgvOR one. A
    ''' row with any other RecType appears in no grid.
    ''' </summary>
    Private Sub SubSplit()
        JS_GridBarPR.Data = _Sub.DataList
        JS_GridBarMR.Data = _Sub.DataList
        JS_GridBarOR.Data = _Sub.DataList

        Dim PR = (From myRow As DataRow In _Sub.DataList
                Where myRow.Item("RecType") = 0).Select(Function(myRow) myRow)
        dgvPR.DataSource = PR.AsDataView

        Dim MR = (From myRow As DataRow In _Sub.DataList
                Where myRow.Item("RecType") = 1).Select(Function(myRow) myRow)
        dgvMR.DataSource = MR.AsDataView

        Dim [OR] = (From myRow As DataRow In _Sub.DataList
                Where myRow.Item("RecType") = 2).Select(Function(myRow) myRow)
        dgvOR.DataSource = [OR].AsDataView
    End Sub

    ''' <summary>
    ''' Runs only on the first activation. It selects each tab once, detail tabs from 3 down to 0,
    ''' and ends on list tab 0. Selecting sptList tab 1 also runs sptList_SelectedTabChanged.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated = False Then
            sptList.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 3
            sptDetail.SelectedTabIndex = 2
            sptDetail.SelectedTabIndex = 1
            sptDetail.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0

            _ControlCreated = True
        End If
    End Sub

    ''' <summary>
    ''' The grids and combos are set up before the first search and before binding, so the bound
    ''' controls and grid columns already exist when data arrives.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GridList()
        GridDetail()
        GridPR()
        GridMR()
        GridOR()
        Combo()
        dgvList.Find()
        Me.Bind()
        MenuAdd()
    End Sub

    ''' <summary>
    ''' Copies the header fields into _List and gives it a new session ID, which _Detail and _Sub
    ''' share. PeriodID comes from the document date. The function returns False at the first failed
    ''' check: plan already exists for a new record, branch error, master plan changed, then
    ''' CheckPlan, CheckPR, CheckMR, CheckOR and BalancePR.
    ''' </summary>
    Private Function BefSave() As Boolean
        With _List
            .SessionID = JS_NewID()
            .SOMRowID = Me.lblSOMRowID.Text
            .DocumentDate = cldDocumentDate.Value
            .PeriodID = JS_fPeriodID(.DocumentDate)
            .BranchID = cmbBranchID.Text
            .MemoVN = txtMemoVN.Text
            .MemoEG = txtMemoEG.Text
            .Remarks = ""
            .iApp = 2
            .iSave = Status
        End With

        With _Detail
            .SessionID = _List.SessionID
            .SOMRowID = _List.SOMRowID
        End With
        With _Sub
            .SessionID = _List.SessionID
            .SOMRowID = _List.SOMRowID
        End With

        If Status = JS_Enum.JS_System.DataNew Then
            If _List.DataExists = True Then
                JS_fMsgBox("Đơn hàng này đã lập Kế hoạch triển khai", MsgBoxStyle.Information, JS_Enum.JS_MsgImage.Information, JS_Enum.JS_MsgButton.OKOnly)
                Return False
            End If
        End If
        If JS_fErrorPro(cmbBranchID, Status, "") Then
            Return False
        End If

        ' While _IsPlanChanged is True, save is refused until the detail plans are adjusted to
        ' match the master plan.
        If _IsPlanChanged = True Then
            JS_fMsgBox( _
                "Phần Kế hoạch triển khai Tổng đã thay đổi." & vbCrLf & _
                "Anh chị phải " & _
                    "điều chỉnh lại kế hoạch chi tiết (Mua/SX/GC) cho đúng với kế hoạch tổng.", _
                    MsgBoxStyle.Information, JS_Enum.JS_MsgImage.Information, JS_Enum.JS_MsgButton.OKOnly)
            Return False
        End If
        If Not CheckPlan() Then Return False
        If Not CheckPR() Then Return False
        If Not CheckMR() Then Return False
        If Not CheckOR() Then Return False


        '===CÂN ĐỐI GIỮA PR VÀ MR
        If Not BalancePR() Then Return False
        Return True
    End Function
#Region "List"

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find()
    End Sub

    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

#End Region

#Region "Master"
    ''' <summary>
    ''' In edit or new mode, tab 0 cannot be selected. Setting index 1 fires this handler again,
    ''' which then exits early, so unsaved grid edits are not reloaded over.
    ''' </summary>
    Private Sub sptList_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) _
        Handles sptList.SelectedTabChanged
        If Status > JS_Enum.JS_System.DataView AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex = 1 Then
            If Status > JS_Enum.JS_System.DataView Then Exit Sub
            sptMaster.SelectedTabIndex = 0
            DetailLoad()
            SubLoad()
        End If
    End Sub

    ''' <summary>
    ''' _List.SOMRowID always follows the label. Reloads happen only in view mode with the detail
    ''' tab shown. During Add, Status is already DataNew when the label is cleared, so this handler
    ''' returns early.
    ''' </summary>
    Private Sub lblSOMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSOMRowID.TextChanged
        _List.SOMRowID = lblSOMRowID.Text
        If Status > JS_Enum.JS_System.DataView Then Return
        If sptList.SelectedTabIndex = 0 Then Exit Sub
        DetailLoad()
        SubLoad()
    End Sub


#End Region

#Region "Action"
    ''' <summary>
    ''' A blank row is appended and selected through its index in the view, which may be sorted or
    ''' filtered. DetailLoad and SubLoad then load with an empty SOMRowID.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        JS_ActionBar1.Status = JS_Enum.JS_System.DataNew

        lblSOMRowID.Text = ""
        cmbBranchID.Text = JS_BranchID

        DetailLoad()
        SubLoad()
    End Sub

    ''' <summary>
    ''' The position is saved before removal. After deleting the last of 5 rows (i=4), the count is
    ''' 4 and Position moves to 3. Deleting the only row gives i=0 equal to count 0, so Position
    ''' becomes -1.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim i As Integer = _List.BindSource.Position
        _List.SOMRowID = lblSOMRowID.Text
        If _List.DataDel() = False Then Exit Sub
        JS_sAuditLog(MenuID, "Delete", txtSOID.Text, 0)
        _List.BindSource.RemoveAt(i)
        LockEdit()
        If i = _List.BindSource.Count Then
            _List.BindSource.Position = i - 1
        ElseIf i > 0 Then
            _List.BindSource.Position = i
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = JS_Enum.JS_System.DataEdit
        txtMemoVN.Focus()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _List.MenuAllow = MenuAllow
        _List.SOMRowID = lblSOMRowID.Text
        _List.DataPrint()
    End Sub

    ''' <summary>
    ''' Detail and sub are saved before the header, and the header is saved only if both succeed.
    ''' Status is still the pre-save value here, so the audit entry reads Add or Edit. LockEdit then
    ''' moves the bar back to DataView.
    ''' </summary>
    Private Sub JS_ActionBarList_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Return

        If _Detail.DataSave = False Then Return
        If _Sub.DataSave = False Then Return

        If _List.DataSave = True Then
            _List.BindSource.EndEdit()
            JS_sAuditLog(MenuID, IIf(Status = JS_Enum.JS_System.DataNew, "Add", "Edit"), txtSOID.Text, 0)
            LockEdit()
        End If
    End Sub

    ''' <summary>
    ''' Editing forces the header tab. CloseButton enables the list grid and disables the lookup
    ''' buttons, and the reverse. The grid bars are enabled only above DataView.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > JS_Enum.JS_System.DataView Then
            sptList.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 0
        End If
        dgvList.Enabled = CloseButton

        btnSOID.Enabled = Not CloseButton
        btnPlan.Enabled = Not CloseButton
        btnRSV.Enabled = Not CloseButton
        btnIAV.Enabled = Not CloseButton
        JS_GridBarPlan.Enabled = IIf(Status > JS_Enum.JS_System.DataView, True, False)
        JS_GridBarPR.Enabled = IIf(Status > JS_Enum.JS_System.DataView, True, False)
        JS_GridBarMR.Enabled = IIf(Status > JS_Enum.JS_System.DataView, True, False)
        JS_GridBarOR.Enabled = IIf(Status > JS_Enum.JS_System.DataView, True, False)


        If Status = JS_Enum.JS_System.DataEdit Then txtMemoVN.Enabled = True
    End Sub

    ''' <summary>
    ''' Undo reloads the list, detail and sub data from storage, which drops unsaved edits. Find's
    ''' LockEdit sets the status again.
    ''' </summary>
    Private Sub JS_ActionBarList_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        Find()
        DetailLoad()
        SubLoad()
    End Sub
#End Region

End Class
