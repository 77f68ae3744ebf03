' A Windows Forms screen that lists offer records, binds the current record's fields to editing
' controls, and shows that record's detail rows in a second grid. Find loads the master rows
' through _List and hands its BindSource to the list grid and to the action bar. Changes to the
' bound MRowID label reload the detail rows whenever the detail tab is open. Add sets the action
' bar status to 2 and Edit sets it to 3; while Status is above 1, the view stays on the detail
' tab. Save runs BefSave, then DetailCheck, then the detail save and then the master save, so a
' failed check stops before anything is written.
Imports DevComponents.DotNetBar
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs

Public Class RM_frmOffer
    Private _AP As New JS_APSetup
    Private _List As New RM_clsOffer
    Private _Detail As New RM_clsOfferDetail

    ''' <summary>
    ''' Activated fires every time the form regains focus, so this flag makes the tab setup there
    ''' run only once.
    ''' </summary>
    Private _ControlCreated As Boolean

    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill

        Dim _cGrid As New Libs.JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            ' The list grid is read-only and has a search bar; Find passes that grid's SQLWhere to
            ' the data load.
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLNoRow = ""
        End With
    End Sub

    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill

        Dim _cGrid As New Libs.JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            ' The detail grid stays editable so InvQty can be typed into it and then checked by
            ' DetailCheck.
            .ReadOnly = False
            .CreatePanel()
        End With
    End Sub

    Private Sub Bind()
        ' Every binding targets _List.BindSource, so the controls follow its Position as the user
        ' moves through the list.
        lblMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "MRowID", True))
        lblGiftID.DataBindings.Add(New Binding("Text", _List.BindSource, "GiftID", True))

        cldOfferDate.DataBindings.Add(New Binding("Value", _List.BindSource, "OfferDate", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", _List.BindSource, "BranchID", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoEG", True))
    End Sub

    Private Sub LockEdit()
        ' An empty list gives status 0, and any loaded row gives status 1.
        If _List.BindSource.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    Private Sub Find()
        _List.SessionID = RowID
        _List.DataLoad(dgvList.SQLWhere)
        _List.BindSource.DataSource = _List.DataList
        JS_ActionBar1.BindingBar = _List.BindSource

        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub

    Private Sub DetailLoad()
        ' The detail rows are keyed on the label's text, so they always belong to whichever master
        ' row is currently bound.
        _Detail.MRowID = lblMRowID.Text
        _Detail.DataLoad()
        dgvDetail.DataSource = _Detail.DataList
    End Sub
#Region "Process"

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated = False Then
            ' Showing tab 1 before going back to tab 0 means each page is displayed once during
            ' the first activation.
            sptList.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        JS_sAPBranchList(cmbBranchID, "", False, True)

        GridList()
        GridDetail()

        dgvList.Find()
        ' Bind adds its bindings only once, here; adding a second binding to the same control
        ' property would throw.
        Bind()
    End Sub

    Private Function BefSave() As Boolean
        Common.AP_Err.Clear()


        With _List
            ' A fresh SessionID is made for each save, and the detail object is given the same
            ' value below.
            .SessionID = JS_NewID()
            .MRowID = lblMRowID.Text
            .GiftID = lblGiftID.Text
            .OfferDate = cldOfferDate.Value
            .BranchID = cmbBranchID.Text
            .MemoVN = CType(txtMemoVN.Text, String)
            .MemoEG = CType(txtMemoEG.Text, String)
            .iSave = Status
        End With

        With _Detail
            .SessionID = _List.SessionID
            .MRowID = _List.MRowID
        End With
        ' Nếu có lỗi thì dừng và Focus
        Dim bBranchID, bMemoVN As Boolean
        ' Each check returns True when its field is in error; both run before the test, so each
        ' field is evaluated.
        bBranchID = JS_fErrorPro(cmbBranchID, Status, "")
        bMemoVN = JS_fErrorPro(txtMemoVN, Status, "")

        If bBranchID Or bMemoVN Then Return False
        Return True
    End Function


#End Region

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

    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' While adding or editing, any attempt to go back to the list tab is sent straight back to
        ' tab 1.
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1

        If sptList.SelectedTabIndex = 1 Then
            ' In Add or Edit mode the detail is not reloaded, because reloading would replace the
            ' rows being edited.
            If Status > 1 Then Exit Sub
            sptMaster.SelectedTabIndex = 0
            DetailLoad()
        End If
    End Sub
#End Region

#Region "Object"
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        _List.MRowID = lblMRowID.Text

        ' When Status is above 1 the detail is deliberately left alone; otherwise it reloads only
        ' if the detail tab is showing.
        If Status > 1 Then
        Else
            If sptList.SelectedTabIndex = 0 Then Exit Sub
            DetailLoad()
        End If
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        ' The new row's index in the bound view can differ from its index in the table, so the
        ' position is looked up through the view.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))

        JS_ActionBar1.Status = 2
        ' Setting a new ID raises lblMRowID_TextChanged, which copies the ID into _List.MRowID.
        lblMRowID.Text = JS_NewID()
        lblGiftID.Text = ""

        cldOfferDate.Value = Today

        DetailLoad()

        cldOfferDate.Focus()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The position is captured before RemoveAt so the cursor can be placed again afterwards.
        Dim iPos As Integer = _List.BindSource.Position

        _List.MRowID = lblMRowID.Text

        If _List.DataDel() Then
            _List.BindSource.RemoveAt(iPos)
            LockEdit()

            ' With 3 rows, deleting at position 2 leaves Count equal to 2, so the cursor moves to
            ' 1. Deleting at position 1 keeps it at 1, which is now the following row.
            If iPos = _List.BindSource.Count Then
                _List.BindSource.Position = iPos - 1
            ElseIf iPos > 0 Then
                _List.BindSource.Position = iPos
            End If
            ' _List.MRowID still holds the deleted row's ID, so the audit entry names that row.
            Subs.JS_sAuditLog(MenuID, "Delete", _List.MRowID, 0)
        End If
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        DetailLoad()

        ' Status 3 causes StatusChanged to disable the ID label.
        JS_ActionBar1.Status = 3

        txtMemoVN.Focus()
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _List.MenuAllow = MenuAllow
        _List.MRowID = lblMRowID.Text

        _List.DataPrint()

    End Sub

    Private Sub JS_ActionBarList_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        'Master
        If Not DetailCheck() Then Exit Sub
        ' The detail is saved before the master, and a failure at any step ends the save.
        If Not _Detail.DataSave() Then Exit Sub
        'KT
        With _List
            If .DataSave Then
                _List.BindSource.EndEdit()
                ' Status 2 is logged as Add; any other status is logged as Edit.
                Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), lblMRowID.Text, 0)
                LockEdit()
                DetailLoad()
            End If
        End With

    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then
            sptList.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 0
        End If
        ' The list grid and the VIP button are enabled in opposite states, both following
        ' CloseButton.
        dgvList.Enabled = Me.CloseButton
        btnVIP.Enabled = Not Me.CloseButton
        If Status = 3 Then lblMRowID.Enabled = False

    End Sub

    Private Sub JS_ActionBarList_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo reloads both the list and the detail from the data source, which drops any unsaved
        ' edits in the bound controls.
        Find()
        DetailLoad()
    End Sub
#End Region

#Region "Detail"
    Private Function DetailCheck() As Boolean
        Dim iCheck As Boolean = True
        'Kiểm tra nhập thiều trên lưới
        With dgvDetail
            .ErrorClear()
            Dim i As Integer
            For i = 0 To .RowCount - 1
                ' A row whose InvQty is 0 or below gets an error text, and the column is made
                ' visible so the error can be seen.
                If .Item("InvQty", i).Value <= 0 Then
                    'Giá trị ngầm định + Bắt buộc nhập
                    .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập."

                    .Columns("InvQty").Visible = True

                    iCheck = False
                End If
            Next
        End With

        'Trả kết quả 
        If Not iCheck Then
            ' On failure, tab 1 of the detail area is selected so the flagged cells are in view.
            sptDetail.SelectedTabIndex = 1
        End If
        Return iCheck
    End Function

#End Region

    Private Sub btnVIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVIP.Click
        Using A As New RM_frmOfferGift
        With A
            ' The dialog gets the detail table and the offer date. On OK, its label value becomes
            ' the GiftID, and the detail grid is bound again to _Detail.DataList.
            .DataDetail = _Detail.DataList
            .OfferDate = cldOfferDate.Value

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                lblGiftID.Text = .lblMRowID.Text

                dgvDetail.DataSource = _Detail.DataList
            End If
        End With
        End Using
    End Sub
End Class
