' Partial form code for production orders: it fills the order header from a production requirement
' record and imports finished-product rows from sales orders or selected items into the detail
' tables _dtF, _dtM and the grids dgvF, dgvS and dgvM. LoadSO and CFILoad share one path: merge
' stored-procedure rows into _dtF, rebuild the F and S grids through LoadDetailF and LoadDetailS,
' then prune by FItemID and re-lock cells. IsWrapNoneWrap checks that each packed finished product
' is mirrored by one material row with the same quantity. Other handlers open helper dialogs,
' print item lists, or re-lock grid cells after rows are added or removed.
Imports Cyvotor.Libs
Imports Cyvotor.ALL

Partial Public Class PM_frmProductionOrder : Inherits JS_Form

    ''' <summary>
    ''' Reads the 'MQ' requirement document by ID and copies object, executor, factory and memo into
    ''' the header; only the first row is used, and if none is found the controls keep their current
    ''' values.
    ''' </summary>
    Private Sub MQInfo(ByVal _MQID As String)
        Dim m As String, dt As DataTable, dr As DataRow
        m = "SELECT * FROM PM_tblProductionRequired WHERE (DocumentID=@MQID) AND (TransID='MQ')"
        dt = New DataTable
        dt = JS_fReturnDataTable(m, New String() {"@MQID"}, New Object() {_MQID}, False)

        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            cmbObjectID.Text = JS_fIsNull(dr.Item("ObjectID"), "")
            cmbExecutorID.Text = JS_fIsNull(dr.Item("ExecutorID"), "")
            cmbFactoryID.Text = JS_fIsNull(dr.Item("FactoryID"), "")
            txtMemoVN.Text = dr.Item("MemoVN")
        End If
    End Sub

    ''' <summary>
    ''' Builds an item list from whichever detail tab is selected and prints it under this order's
    ''' RowID; Wait(True) is always paired with Wait(False) because every early exit jumps to
    ''' FINISH.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        JS_ActionBar1.Wait(True)
        Dim iRow As Integer
        Dim [oF] As New AP_ItemList
        ' Tab index 1 is the material grid; any other index, including 0, reads the
        ' finished-product grid.
        Select Case sptDetail.SelectedTabIndex
            Case 1 'Tab Material
                With dgvM
                    ' An empty grid skips the Del, Save and Print steps entirely, but a grid whose
                    ' rows all have blank item IDs still reaches them with nothing added.
                    If .RowCount <= 0 Then GoTo FINISH
                    For iRow = 0 To .RowCount - 1
                        If JS_fIsNull(.Item("MItemID", iRow).Value, "").Equals("") Then
                            Continue For
                        End If

                        ' Store, location and quantities are blanked on each row, so the list
                        ' carries only item, color and size.
                        [oF].InvAcctID = ""
                        [oF].StoreID = ""
                        [oF].LocationID = ""
                        [oF].ItemID = .Item("MItemID", iRow).Value
                        [oF].ColorID = .Item("MColorID", iRow).Value
                        [oF].ItemSize = .Item("MItemSize", iRow).Value
                        [oF].InvQty = 0
                        [oF].VolQty = 0
                        [oF].RowAdd()
                    Next
                End With
            Case Else 'Tab Finish product
                With dgvF
                    If .RowCount <= 0 Then GoTo FINISH
                    For iRow = 0 To .RowCount - 1
                        If JS_fIsNull(.Item("FItemID", iRow).Value, "").Equals("") Then
                            Continue For
                        End If

                        [oF].InvAcctID = ""
                        [oF].StoreID = ""
                        [oF].LocationID = ""
                        [oF].ItemID = .Item("FItemID", iRow).Value
                        [oF].ColorID = .Item("FColorID", iRow).Value
                        [oF].ItemSize = .Item("FItemSize", iRow).Value
                        [oF].InvQty = 0
                        [oF].VolQty = 0
                        [oF].RowAdd()
                    Next
                End With
        End Select

        ' Del runs before Save so that rows left under the same SessionID by an earlier print are
        ' replaced rather than added to.
        With [oF]
            .SessionID = Me.RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
FINISH:
        JS_ActionBar1.Wait(False)
    End Sub

    Private Sub mnuDelZero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelZero.Click
        ' Passes InvQty as the column JS_sDelZero tests on the finished-product table.
        JS_sDelZero(_dtF, "InvQty")
    End Sub

    Private Sub btnBOM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBOM.Click
        mnu_Click("PNE")
    End Sub

    Private Sub btnScrap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScrap.Click
        mnu_Click("PMS")
    End Sub

    Private Sub btnText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnText.Click
        ' Document text can be edited only while the form's Status is 1.
        If Me.Status <> 1 Then Exit Sub

        Dim f As New AL_frmDocumentText
        With f
            .MenuAllow = Me.MenuAllow
            .TransID = Me.TransID
            .RowID = lblMRowID.Text
            .ShowDialog(Me)
        End With
    End Sub

    Private Sub btnSOID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        JS_ActionBar1.Wait(True)
        Dim f As New OM.OM_frmProcessingOrderSO
        With f
            .MenuAllow = MenuAllow

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                LoadSO(.RowID)
                lblSOID.Text = .RowID
            End If
        End With
        JS_ActionBar1.Wait(False)
    End Sub

    ''' <summary>
    ''' Loads finished products for the sales-order session chosen in btnSOID or btnSMP.
    ''' </summary>
    Private Sub LoadSO(_SessionID As String)
        ' Accepting changes first marks existing rows unchanged, so after the merge only the
        ' imported rows carry a pending state.
        _dtF.AcceptChanges()

        Dim dtTemp As New DataTable, spName As String, d As Integer, n As Integer
        spName = "PM_spProductionOrderF_SO"
        dtTemp = JS_fReturnDataTable(spName, _
                                        New String() {"@SessionID"}, _
                                        New Object() {_SessionID}, True)

        ' preserveChanges True keeps local values on rows that match, and
        ' MissingSchemaAction.Ignore drops any result column that _dtF does not have.
        _dtF.Merge(dtTemp, True, MissingSchemaAction.Ignore) 'Nạp sp xuất kho
        LoadDetailF()
        LoadDetailS()

        For d = 0 To dgvF.RowCount - 1
            QtyCalcF("InvQty", d)
            ' The profile's StoreID1 wins when it has a value; otherwise the row's existing store
            ' is kept.
            dgvF.Item("StoreID", d).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvF.Item("StoreID", d).Value)
        Next

        For n = 0 To dgvS.RowCount - 1
            QtyCalcS("InvQty", n)
            dgvS.Item("StoreID", n).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvS.Item("StoreID", n).Value)
        Next

        ' Pruning and locking run after the quantity recalculation, so each grid row is still
        ' aligned with its index during the loops above.
        JS_sDelNone(_dtF, "FItemID")
        LockCell()
        sptDetail.SelectedTabIndex = 0
    End Sub
    Private Sub btnSMP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSMP.Click
        Dim f As New OM.OM_frmProcessingOrderSMP
        With f
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                LoadSO(.RowID)
                lblSOID.Text = .RowID
            End If
        End With
    End Sub

    Private Sub btnCFI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        JS_ActionBar1.Wait(True)
        ' Item selection is offered only when the module allows orders without a production plan
        ' and the order is not yet linked to a sales order or a plan.
        If _PM.IsPMNonePP = False Then GoTo FINISH
        If lblSOID.Text.Equals("") = False Then GoTo FINISH
        If lblPPID.Text.Equals("") = False Then GoTo FINISH

        Dim f As New AL_frmItemSelected
        With f
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                CFILoad(.RowID)
            End If
        End With
FINISH:
        JS_ActionBar1.Wait(False)
    End Sub

    Private Sub CFILoad(_SessionID As String)
        Dim dt As New DataTable

        dt = JS_fReturnDataTable("PM_spProductionOrderF_CFI", _
                                        New String() {"@SessionID"}, _
                                        New Object() {_SessionID}, True)

        If dt Is Nothing OrElse dt.Rows.Count <= 0 Then Exit Sub

        ' Unlike LoadSO, preserveChanges is False here, so incoming values overwrite matching
        ' rows; an empty or missing result returns before anything is merged.
        _dtF.Merge(dt, False, MissingSchemaAction.Ignore) 'Nạp sp xuất kho

        LoadDetailF()
        LoadDetailS()

        JS_sDelNone(_dtF, "FItemID")
        LockCell()
    End Sub

    ''' <summary>
    ''' Returns True after showing an alert at the first packed product that fails a check, and
    ''' False when all pass.
    ''' </summary>
    Private Function IsWrapNoneWrap() As Boolean
        Dim IsError As Boolean = False
        Dim row = _dtF.AsEnumerable().Where(Function(r) r.Field(Of Boolean)("IsWrap"))

        'Những sp sx theo đơn thì phải được thể hiện ở phần Nguyên vật liệu
        If row.Count > 0 Then
            Dim m As Integer, n As Decimal
            For m = 0 To row.Count - 1
                ' Example: a finished row with RowID "A", FItemID "X", InvQty 10 needs exactly one
                ' IsWrap material row with PMFRowID "A" and FItemID "X"; none or two such rows
                ' fail the first check.
                Dim _RowID As String = row(m)("RowID")
                Dim PMFRowID As String = row(m)("FItemID")
                n = row(m)("InvQty")

                Dim rowM = _dtM.AsEnumerable().Where(Function(r) r.Field(Of String)("PMFRowID").Equals(_RowID) AndAlso _
                                                                 r.Field(Of String)("FItemID").Equals(PMFRowID) AndAlso _
                                                                 r.Field(Of Boolean)("IsWrap")).Select(Function(r) r)

                If rowM.Count <> 1 Then
                    JS_sShowAlert("Sản phẩm " & PMFRowID & " được là sản phẩm đóng gói. Do đó, bên phần Nguyên liệu phải có sản phẩm này.", "Thông báo")
                    Return True
                End If

                ' Continuing the example, a matching material row with InvQty 8 fails because it
                ' differs from 10.
                If n <> rowM(0)("InvQty") Then
                    JS_sShowAlert("Sản phẩm xuất đóng gói thì số lượng xuất phải bằng số lượng nhập.", "Thông báo")
                    Return True
                End If
            Next
        End If
        Return IsError
    End Function

    Private Sub btnAlloF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlloF.Click
        sptDetail.SelectedTabIndex = 0
        ' The table is accepted before AP_frmItemSum edits it, so whatever that dialog changes
        ' shows up as pending changes afterward.
        _dtF.AcceptChanges()

        Dim frm As New AP_frmItemSum
        With frm
            .MenuAllow = MenuAllow
            .ItemID = "FItemID"
            .ItemName = "ItemName"
            .ColorID = "FColorID"
            .ItemSize = "FItemSize"
            .iStatus = Me.Status
            .Data = _dtF
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' _IsFChange records that the finished products were changed through this dialog
                ' before the grid totals are refreshed.
                _IsFChange = True

                dgvF.Summary()
            End If
        End With
    End Sub
    Private Sub btnAlloM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlloM.Click
        sptDetail.SelectedTabIndex = 1

        ' Same flow as btnAlloF but on the material table, and it sets _IsFChange to False on OK.
        _dtM.AcceptChanges()

        Dim frm As New AP_frmItemSum
        With frm
            .MenuAllow = MenuAllow
            .ItemID = "MItemID"
            .ItemName = "ItemName"
            .ColorID = "MColorID"
            .ItemSize = "MItemSize"
            .iStatus = Me.Status
            .Data = _dtM
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                dgvM.Summary()
                _IsFChange = False
            End If
        End With
    End Sub

    'Khóa cột: tồn kho, kế hoạch, thực tế.
    Private Sub JS_GridBarF_AftClick(ByVal Sender As System.Object, e As System.EventArgs) Handles JS_GridBarF.AftAddClick, JS_GridBarF.AftRemoveClick
        ' Re-locks every row because adding or removing a row can shift rows onto indexes whose
        ' lock state no longer fits.
        With dgvF
            For iRow As Integer = 0 To .RowCount - 1
                LockCellF(iRow)
            Next
        End With
    End Sub

    Private Sub JS_GridBarS_AftClick(ByVal Sender As System.Object, e As System.EventArgs) Handles JS_GridBarS.AftAddClick, JS_GridBarS.AftRemoveClick
        With dgvS
            ' Same re-lock pass for the dgvS grid.
            For iRow As Integer = 0 To .RowCount - 1
                LockCellS(iRow)
            Next
        End With
    End Sub

    Private Sub JS_GridBarM_AftClick(ByVal Sender As System.Object, e As System.EventArgs) Handles JS_GridBarM.AftRemoveClick, JS_GridBarM.AftAddClick
        With dgvM
            ' Same re-lock pass for the material grid.
            For iRow As Integer = 0 To .RowCount - 1
                LockCellM(iRow)
            Next
        End With
    End Sub
End Class
