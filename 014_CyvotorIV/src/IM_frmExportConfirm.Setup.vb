Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Partial Public Class IM_frmExportConfirm
    Inherits JS_Form

    ''' <summary>
    ''' The list grid is read-only with a search bar and no summary bar. The SQLNoRow condition
    ''' follows _AP.OpenListID: "01" uses today's date, "02" uses the current period, and any other
    ''' value matches an empty DocumentID.
    ''' </summary>
    Private Sub Grid()
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            Select Case _AP.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                ' Single quotes in PeriodID are doubled so the value stays inside the SQL literal;
                ' for example, P'1 becomes P''1.
                Case "02" : .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select
        End With
    End Sub

    Private Sub GridDetail()
        ' The detail grid's column setup uses MenuID with "D" appended, which keeps it apart from
        ' the list grid's setup under MenuID.
        Dim _Col As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub

    Private Sub Bind()
        ' Every header control follows the current row of bds, so moving bds.Position in Find,
        ' AddClick or Del refills them. The lblMRowID binding also drives the detail reload in
        ' lblMRowID_TextChanged.
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        cldConfirmDate.DataBindings.Add(New Binding("Value", bds, "ConfirmDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbTransID.DataBindings.Add(New Binding("Text", bds, "TransID", True))
        ' iData and iStatus are bound through the Text property of the numeric controls, not
        ' through Value.
        nudiData.DataBindings.Add(New Binding("Text", bds, "iData", True))
        nudiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        txtDevNumber.DataBindings.Add(New Binding("Text", bds, "DevNumber", True))
        txtDevName.DataBindings.Add(New Binding("Text", bds, "DevName", True))
        txtDevAddress.DataBindings.Add(New Binding("Text", bds, "DevAddress", True))
        txtDevShipper.DataBindings.Add(New Binding("Text", bds, "DevShipper", True))
        txtDevReceiver.DataBindings.Add(New Binding("Text", bds, "DevReceiver", True))
        txtDevDriver.DataBindings.Add(New Binding("Text", bds, "DevDriver", True))
        txtDevTruck.DataBindings.Add(New Binding("Text", bds, "DevTruck", True))
        txtDevMobile.DataBindings.Add(New Binding("Text", bds, "DevMobile", True))
        txtDevLicense.DataBindings.Add(New Binding("Text", bds, "DevLicense", True))
        chkIsFixedCost.DataBindings.Add(New Binding("Checked", bds, "IsFixedCost", True))
    End Sub

    Private Sub LockEdit()
        ' An empty list sets status 0, which disables btnAllo in StatusChanged; otherwise status 1
        ' leaves the form browsing. Find, Del, Save and Undo call this to leave edit mode.
        If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' On the first activation each tab control is switched to tab 1 and back to 0. The flag
        ' stops this from running on later activations.
        If Not _ControlCreated Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        ' A document opened from its stock voucher (Confirm button) is found by its MRowID.
        If Status > 1 OrElse MenuRun Is Nothing OrElse Not MenuRun.IsThrilldown Then Exit Sub
        ' The flag is reset first so later activations do not repeat the lookup. The search
        ' filters are then cleared, and quotes in the MRowID are doubled before it enters the
        ' WHERE text.
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Find(" WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')")
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPTransList(cmbTransID)
        DataLoad.JS_sObjectList(cmbObjectID, 2, 0)
        Grid()
        GridDetail()
        ' The grids must be configured before the first search runs. The fields are bound after
        ' that search.
        dgvList.Find()
        Bind()
        nudiData.Minimum = 0
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While adding or editing, a switch to the list tab is sent back to the detail tab.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        ' Detail rows reload on a row change only while browsing on the detail tab. Add and edit
        ' load their own detail.
        If Status > 1 OrElse SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
End Class
