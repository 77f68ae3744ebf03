' Handles the list tab and the entry actions of a production-order form. Find loads the list
' through a stored procedure into _dtList and binds it to the grid through bds. Edit, add and
' status actions then work on the row whose MRowID is in lblMRowID. LockEntry reloads _Entry for
' that ID and copies its status and its delete and edit permissions to the action bar, so every
' status action and the edit and delete paths call it before they rely on those flags. LoadDetail
' fills the F, S and M detail grids and then sets which of their cells are read-only.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Sys
Imports Cyvotor.Libs.Menu
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data

Imports Cyvotor.ALL
Imports Cyvotor.ALL.MenuAll
Imports Cyvotor.ALL.Funs
Imports Cyvotor.CZ.Info

Partial Public Class OM_frmProcessingOrder
    Inherits JS_Form

    ''' <summary>
    ''' Builds the status button strip and adds it to the list tabs. Both ItemClick and ExpandChange
    ''' go to one handler, which dispatches on the sender's Tag.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()

        sptList.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub


    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ButtonStatus(sender.Tag)
    End Sub


    ''' <summary>
    ''' Runs the action named by the button tag, then always calls LockEntry so the form matches the
    ''' stored entry again, even after the attachment or message dialogs. For CL, OP, LK and UL, the
    ''' first argument of _Entry.Update picks the field that is written: 2 pairs with IsClosed and 3
    ''' with IsLocked. The list cell of the current row changes only when Update succeeds.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP"
                MultiApproval(2)
            Case "RL"
                MultiApproval(1)
            Case "CL"
                If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP"
                If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK"
                If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL"
                If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT"
                sptList.SelectedTabIndex = 1
                With New JS_frmFileEmbedList
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text : .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                sptList.SelectedTabIndex = 1
                With New UT_frmMessage
                    .MenuID = Me.MenuID : .MenuAllow = MenuAllow : .MenuName = Me.Text
                    .EntryID = lblMRowID.Text : .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        LockEntry()
    End Sub


    ''' <summary>
    ''' When _Trans.iAppS is above zero, approval goes through the log dialog. The dialog starts
    ''' from the current nudiApp value, and nudiApp takes back whatever iAppStatus holds when it
    ''' closes. Otherwise field 1 is written straight to _iApp, and nudiApp changes only if that
    ''' write succeeds.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            With New AP_frmApprovedLog
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text : .DocumentID = txtDocumentID.Text
                .iAppStatus = nudiApp.Value : .Amount = 0
                .ShowDialog()
                nudiApp.Value = .iAppStatus
                .Dispose()
            End With
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub


    ''' <summary>
    ''' Reloads the entry with the current form status and permissions. The action bar's delete and
    ''' edit flags come from CanDel and CanEdit, and EditClick checks EditEnable right after this
    ''' call.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            cmbiStatus.SelectedValue = .iStatus
            nudiApp.Value = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub


    ''' <summary>
    ''' Returns True and disables delete when the first column of the first row of the procedure
    ''' result is above zero. An empty result returns False and leaves the delete flag as LockEntry
    ''' set it.
    ''' </summary>
    Private Function LockStatus() As Boolean
        Dim _dt As New DataTable
        _dt = JS_fReturnDataTable("PM_spProductionOrder_Locked", New String() {"@MRowID"}, New Object() {lblMRowID.Text}, True)

        If _dt.Rows.Count <= 0 Then Return False

        If _dt.Rows(0).Item(0) > 0 Then
            JS_sShowAlert("Lệnh gia công này đã có Phiếu xuất NVL/Phiếu nhập kho thành phẩm." & vbNewLine & vbNewLine & _
                "Anh/Chị KHÔNG THỂ XÓA được, SỬA thì bị HẠN CHẾ 1 số phần chi tiết", "Thông báo")
            JS_ActionBar1.DelEnable = False
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' The advanced-find dialog's SQLWhere is passed as the second filter, next to the grid's own
    ''' filter. A cancelled dialog leaves the list as it was.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        With New JS_frmAdvFind
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
            .Dispose()
        End With
    End Sub


    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub


    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub


    ''' <summary>
    ''' Acts only on a right-click over a real cell in the DocumentID or ObjectID column. Any other
    ''' column falls through the outer Select and does nothing.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick

        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub

        Dim _name As String = dgvList.Columns(e.ColumnIndex).Name

        Select Case _name
            Case "DocumentID", "ObjectID"
                Dim aMenuRun As New JS_MenuRun
                With aMenuRun
                    .RowID = lblMRowID.Text
                    ' The clicked cell's value becomes the entry to open, and both date bounds are
                    ' set to the form's document date.
                    .EntryID = dgvList.Item(_name, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = Me.CanPrt
                    .Position = System.Windows.Forms.Control.MousePosition
                End With

                ' The column decides the target: DocumentID opens module "PM" menu "PM", and
                ' ObjectID opens module "DM" menu "OBJ".
                Select Case _name
                    Case "DocumentID"
                        With aMenuRun
                            .ModuleID = "PM"
                            .MenuID = "PM"
                        End With
                    Case "ObjectID"
                        With aMenuRun
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                MenuAll.JS_MenuFR(aMenuRun)
        End Select
    End Sub


    ''' <summary>
    ''' Row coloring is used only when _OM.IsColorOM is set. Each row is colored from its iPMDue
    ''' cell: for example, a value of 2 gives LightPink and 9 gives LightGray. A value of 3, or any
    ''' value not listed, such as 6, gives White.
    ''' </summary>
    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        If Not _OM.IsColorOM Then Exit Sub


        With dgvList
            If .RowCount <= 0 Then Exit Sub
            Dim _val As Object
            _val = .Item("iPMDue", e.RowIndex).Value

            If _val = 1 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
            ElseIf _val = 2 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf _val = 3 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            ElseIf _val = 4 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf _val = 5 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.OrangeRed
            ElseIf _val = 8 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.WhiteSmoke
            ElseIf _val = 9 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
            Else
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End With
    End Sub


    ''' <summary>
    ''' The selected ID is cleared first. If the session save fails, the method returns before the
    ''' query, so the grid keeps its old rows but no entry is selected.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""
        Dim aParas() As String
        Dim aObjs() As Object

        With New JS_Session
            ' Before the query runs, saves a session record under RowID with CFID "BranchID" and
            ' CodeID "%". The same RowID is then passed to the find procedure.
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With

        aParas = New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        aObjs = New Object() {RowID, _Where1, _Where2, JS_OutputName}
        _dtList = JS_fReturnDataTable("PM_spProductionOrder_Find", aParas, aObjs, True)

        'GridControl
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub


    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtF = JS_fReturnDataTable("PM_spProductionOrderF_Load", New String() {"@MRowID", "@TransID"}, New Object() {_MRowID, TransID}, True)
        LoadDetailF() : LoadDetailS()
        _dtM = JS_fReturnDataTable("PM_spProductionOrderM_Load", New String() {"@MRowID", "@IsBal"}, New Object() {_MRowID, 0}, True)

        dgvM.DataSource = _dtM

        JS_GridBarM.Data = _dtM
        LockCell()
        _IsFChange = False
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
    End Sub


    ''' <summary>
    ''' Shows only the rows of _dtF whose TransType is 0, through a DataView over the same table.
    ''' Edits made in dgvF therefore land in _dtF, which the grid bar also holds.
    ''' </summary>
    Private Sub LoadDetailF()
        JS_GridBarF.Data = _dtF
        Dim _Data = From _Dr In _dtF Where _Dr.Item("TransType") = 0 _
                    Select _Dr
        dgvF.DataSource = _Data.AsDataView
    End Sub


    ''' <summary>
    ''' Shows the TransType 1 rows of the same _dtF. A row with any other TransType appears in
    ''' neither dgvF nor dgvS.
    ''' </summary>
    Private Sub LoadDetailS()
        JS_GridBarS.Data = _dtF
        Dim _Data = From _Dr In _dtF Where _Dr.Item("TransType") = 1 _
                    Select _Dr
        dgvS.DataSource = _Data.AsDataView
    End Sub


    Private Sub LockCell()
        Dim _Row As Integer
        With dgvF
            For _Row = 0 To .RowCount - 1
                LockCellF(_Row)
            Next
        End With

        With dgvS
            For _Row = 0 To .RowCount - 1
                LockCellS(_Row)
            Next
        End With

        With dgvM
            For _Row = 0 To .RowCount - 1
                LockCellM(_Row)
            Next
        End With
    End Sub


    ''' <summary>
    ''' When iLock is 0, the item, color and size cells follow the row's own read-only state and the
    ''' row tag is cleared. Any other value forces those cells read-only and tags the row "Locked".
    ''' Factor is editable only when IsFixedFactor is false and the inventory and volume unit IDs
    ''' differ.
    ''' </summary>
    Private Sub LockCellF(ByVal _Row As Integer)
        With dgvF
            If .Item("iLock", _Row).Value = 0 Then
                .Item("FItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("FColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("FItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Rows(_Row).Tag = ""
            Else
                .Item("FItemID", _Row).ReadOnly = True
                .Item("FColorID", _Row).ReadOnly = True
                .Item("FItemSize", _Row).ReadOnly = True
                .Rows(_Row).Tag = "Locked"
            End If
            .Item("Factor", _Row).ReadOnly = If(.Item("IsFixedFactor", _Row).Value OrElse IsSameUMF(_Row), True, False)
        End With
    End Sub


    ''' <summary>
    ''' Applies the same locking rules as LockCellF, but to the rows of dgvS and its unit check.
    ''' </summary>
    Private Sub LockCellS(ByVal _Row As Integer)
        With dgvS
            If .Item("iLock", _Row).Value = 0 Then
                .Item("FItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("FColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("FItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Rows(_Row).Tag = ""
            Else
                .Item("FItemID", _Row).ReadOnly = True
                .Item("FColorID", _Row).ReadOnly = True
                .Item("FItemSize", _Row).ReadOnly = True
                .Rows(_Row).Tag = "Locked"
            End If

            .Item("Factor", _Row).ReadOnly = If(.Item("IsFixedFactor", _Row).Value OrElse IsSameUMS(_Row), True, False)
        End With

    End Sub


    Private Function IsSameUMF(ByVal _Row As Integer) As Boolean
        With dgvF
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function


    Private Function IsSameUMS(ByVal _Row As Integer) As Boolean
        With dgvS
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function


    ''' <summary>
    ''' M rows have no iLock column, so only the Factor rule is applied.
    ''' </summary>
    Private Sub LockCellM(ByVal _Row As Integer)
        With dgvM
            .Item("Factor", _Row).ReadOnly = If(.Item("IsFixedFactor", _Row).Value OrElse IsSameUMM(_Row), True, False)
        End With
    End Sub


    Private Function IsSameUMM(ByVal _Row As Integer) As Boolean
        With dgvM
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function


    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        With New JS_Signer
            ' A blank row is added and bds moves to it through a view-index lookup, not the raw
            ' table index. The code then fills the defaults: a new ID, today's date, the current
            ' branch and status 0. The approval value is 1 when _Trans.IsApp is set and 2
            ' otherwise.
            _dtList.Rows.Add()
            bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
            JS_ActionBar1.Status = JS_eStatus.AddNew
            lblMRowID.Text = JS_NewID()
            lblSOID.Text = ""
            cldDocumentDate.Value = Today
            cmbBranchID.Text = JS_BranchID
            cmbiStatus.SelectedValue = 0
            nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
            cmbProfileID.SelectedIndex = -1
            chkIsAllowLessZero.Checked = False
            ' The profile is picked automatically only when it is the sole choice.
            If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
            ' The colon ties SelectAll to the Else branch, so the date text is selected only when
            ' the document ID box is disabled.
            If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus() : cldDocumentDate.SelectAll()
            ' Binds the detail grids to what the load procedures return for the new ID.
            LoadDetail(lblMRowID.Text)
        End With
    End Sub


    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        ' Order matters: LockStatus runs after LockEntry, so its DelEnable = False overrides the
        ' CanDel value that LockEntry has just applied.
        LockEntry() : LockStatus()
    End Sub


    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document ID is read before the delete changes the current row, so the audit entry
        ' names the deleted document.
        Dim _DocumentID As String = txtDocumentID.Text
        If Del() Then JS_sAuditLog(MenuID, "Delete", _DocumentID, 0)
    End Sub


    ''' <summary>
    ''' After a delete, the current position is kept where a row still exists. For example, with 5
    ''' rows, deleting index 4 leaves 4 rows, so the position moves to 3. Deleting index 2 keeps
    ''' position 2, which now holds the next row. Deleting index 0 of several rows sets nothing.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False : Dim _deleteLocation As Integer = bds.Position
        If JS_fExecuteNonQuery("PM_spProductionOrder_Del", New String() {"@MRowID"}, New Object() {lblMRowID.Text}, True) Then
            Del = True
            bds.RemoveAt(_deleteLocation)
            _dtList.AcceptChanges()
            If _deleteLocation = bds.Count Then
                bds.Position = _deleteLocation - 1
            ElseIf _deleteLocation > 0 Then
                bds.Position = _deleteLocation
            End If
            LockEdit()
        End If
    End Function


    ''' <summary>
    ''' Editing continues only if the refreshed entry allows it. The detail is then reloaded and the
    ''' approval value is reset in the same way as for a new entry.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        LockEntry()

        If Not JS_ActionBar1.EditEnable Then Exit Sub

        JS_ActionBar1.Status = JS_eStatus.Edit
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        ' When AP_DateLocked.Check accepts the date, the date stays editable and gets focus.
        ' Otherwise the date is disabled and focus moves to the branch box.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then cldDocumentDate.Focus() Else cldDocumentDate.Enabled = False : cmbBranchID.Focus()
        LockStatus()
    End Sub

End Class
