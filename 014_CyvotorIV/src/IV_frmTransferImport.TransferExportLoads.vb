' Handles the transfer-import form's combo selections and two ways of filling the detail table
' _dtD. A picker dialog's session rows can be merged in, or a scanned export document's rows can
' replace the table while its header fills the branch and delivery fields. After either load,
' every grid row gets the profile's store IDs (where set) and is passed through QtyCalc and
' LockCell. The branch, transporter and profile handlers always refresh their name boxes but
' change other fields only when Status is above 1. IsOverTE checks a session against the stored
' procedure's over-quantity rows, btnIVB saves and prints an item list built from the grid, and
' btnConfirm opens another menu entry for this record.
#Region " Imports "

Imports System.Data
Imports System.Data.SqlClient

Imports Cyvotor.Libs
Imports System.Drawing

Imports Cyvotor.ALL

#End Region

Partial Public Class IV_frmTransferImport
    Inherits JS_Form

#Region " Define: form "

#End Region

#Region " Controls "

#End Region

#Region " Combo: Branch, Branch Detail "

    ''' <summary>
    ''' The name box always follows the selection. Detail rows are cleared only when Status is above
    ''' 1, so changing the branch then discards lines already entered.
    ''' </summary>
    Private Sub cmbITBranchID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbITBranchID.SelectedIndexChanged
        txtBranchName.Text = cmbITBranchID.ColValue(1)
        If Status <= 1 Then Exit Sub
        _dtD.Rows.Clear()
    End Sub

#End Region

#Region " Combo: Transporter "

    ''' <summary>
    ''' Driver and truck are copied from the transporter only when Status exceeds 1; otherwise the
    ''' existing text is left as is.
    ''' </summary>
    Private Sub cmbTransporterID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTransporterID.SelectedIndexChanged
        txtTransporterName.Text = cmbTransporterID.ColValue("TransporterName")
        If Status <= 1 Then Exit Sub

        txtDevDriver.Text = cmbTransporterID.ColValue("Driver")
        txtDevTruck.Text = cmbTransporterID.ColValue("RegisterNo")
    End Sub

#End Region

#Region " Combo: Profile "

    ''' <summary>
    ''' Column 1 of the profile row gives the name. When Status exceeds 1, the profile's stored
    ''' iData, job, cost and ACode1 to ACode5 codes are pushed into the matching controls as
    ''' defaults.
    ''' </summary>
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub

        nudiData.Value = cmbProfileID.ColValue("iData")
        cmbJobID.Text = cmbProfileID.ColValue("JobID")
        cmbCostID.Text = cmbProfileID.ColValue("CostID")
        cmbACode1ID.Text = cmbProfileID.ColValue("ACode1ID")
        cmbACode2ID.Text = cmbProfileID.ColValue("ACode2ID")
        cmbACode3ID.Text = cmbProfileID.ColValue("ACode3ID")
        cmbACode4ID.Text = cmbProfileID.ColValue("ACode4ID")
        cmbACode5ID.Text = cmbProfileID.ColValue("ACode5ID")
    End Sub

#End Region

#Region " Detail Import Delivery TE "

    ''' <summary>
    ''' Runs only when BefDetail returns True. The branch values are passed crossed: this form's
    ''' cmbITBranchID becomes the dialog's BranchID and cmbBranchID becomes its ITBranchID. On OK,
    ''' the dialog's RowID is used as the session ID for LoadTE.
    ''' </summary>
    Private Sub btnTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTE.Click
        If BefDetail() = False Then Exit Sub

        With New IV_frmTransferImportTE
            .MenuAllow = MenuAllow
            .BranchID = cmbITBranchID.Text
            .BranchName = cmbITBranchID.ColValue(1)
            .ITBranchID = cmbBranchID.Text

            If (.ShowDialog = Windows.Forms.DialogResult.OK) Then
                LoadTE(.RowID)
            End If

        End With

    End Sub

    Private Sub LoadTE(ByVal _SessionID As String)
        Dim _dtTmp As New DataTable

        _dtTmp = Data.JS_fReturnDataTable("IV_spTransferItemDetail_TE", _
                                              New String() {"@SessionID"}, _
                                              New Object() {_SessionID}, True)

        ' Merge appends the session rows to the existing detail, matching by primary key if _dtD
        ' has one, and drops columns _dtD lacks. Repeated picks therefore accumulate.
        _dtD.Merge(_dtTmp, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD

        ' The loop covers every grid row, not only the merged ones, so earlier rows also get the
        ' profile's store IDs reapplied and their quantities recalculated from InvQty. A blank or
        ' null StoreID1 or StoreID2 in the profile leaves the row's value untouched.
        For i As Integer = 0 To dgvDetail.RowCount - 1
            If Not JS_fIsNull(cmbProfileID.ColValue("StoreID1"), "").Equals("") Then
                dgvDetail.Item("StoreID1", i).Value = cmbProfileID.ColValue("StoreID1")
            End If
            If Not JS_fIsNull(cmbProfileID.ColValue("StoreID2"), "").Equals("") Then
                dgvDetail.Item("StoreID2", i).Value = cmbProfileID.ColValue("StoreID2")
            End If

            ' _IsCalculating is True only while this row's QtyCalc and LockCell run.
            _IsCalculating = True
            QtyCalc("InvQty", i)
            LockCell(i)
            _IsCalculating = False

        Next

    End Sub

    ''' <summary>
    ''' Stops if JS_fErrorPro flags the profile combo. The wait message stays in the action bar
    ''' while the barcode dialog is open and is cleared whether or not a document was read.
    ''' </summary>
    Private Sub btnTEID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTEID.Click
        If JS_fErrorPro(cmbProfileID, Status, "") Then Exit Sub

        JS_ActionBar1.Msg("Đang xử lý, Vui lòng đợi...!")
        With New JS_frmBarcodeRead
            .TransID = "TE"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' TEInfo runs before LoadTEID. If setting the branch combo changes its selection,
                ' that handler clears _dtD rows when Status exceeds 1, and loading afterwards
                ' keeps the new rows from being wiped.
                TEInfo(.EntryID)
                LoadTEID(.EntryID)
            End If
        End With
        JS_ActionBar1.Msg("")

    End Sub

    Private Sub LoadTEID(ByVal _TEID As String)
        ' Unlike LoadTE, the procedure's result replaces _dtD outright, so any rows already
        ' entered are discarded.
        _dtD = Data.JS_fReturnDataTable("IV_spTransferItemDetail_TEID", _
                                      New String() {"@TEID"}, _
                                      New Object() {_TEID}, True)

        dgvDetail.DataSource = _dtD

        For i As Integer = 0 To dgvDetail.RowCount - 1
            If Not JS_fIsNull(cmbProfileID.ColValue("StoreID1"), "").Equals("") Then
                dgvDetail.Item("StoreID1", i).Value = cmbProfileID.ColValue("StoreID1")
            End If
            If Not JS_fIsNull(cmbProfileID.ColValue("StoreID2"), "").Equals("") Then
                dgvDetail.Item("StoreID2", i).Value = cmbProfileID.ColValue("StoreID2")
            End If

            _IsCalculating = True
            QtyCalc("InvQty", i)
            LockCell(i)
            _IsCalculating = False
        Next

    End Sub

    ''' <summary>
    ''' Reads the journal entry whose DocumentID matches, joined to its transfer row by MRowID. Only
    ''' the first row is used, and when none match the form is left unchanged. The export's
    ''' ITBranchID goes into cmbBranchID and its BranchID into cmbITBranchID, and null delivery
    ''' fields become empty text.
    ''' </summary>
    Private Sub TEInfo(ByVal _TEID As String)
        Dim cnTmp As String = "SELECT G.*, V.ITBranchID, V.JobID, V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, " & _
                                    "V.ACode4ID, V.ACode5ID, V.InvForm, V.InvSeri, V.InvNo, V.InvValue, " & _
                                    "V.DevName, V.DevAddress, V.DevShipper, V.DevReceiver, V.DevDriver, V.DevTruck " & _
                                "FROM GJ_tblJournalEntry G " & _
                                    "INNER JOIN IV_tblTransferItem V ON V.MRowID = G.MRowID " & _
                                "WHERE (G.DocumentID=@TEID)"

        Dim _dtTmp As New DataTable
        _dtTmp = Data.JS_fReturnDataTable(cnTmp, New String() {"@TEID"}, New Object() {_TEID}, False)
        If _dtTmp.Rows.Count > 0 Then
            With _dtTmp.Rows(0)
                cmbBranchID.Text = .Item("ITBranchID")
                cmbITBranchID.Text = .Item("BranchID")
                txtDevShipper.Text = JS_fIsNull(.Item("DevShipper"), "")
                txtDevReceiver.Text = JS_fIsNull(.Item("DevReceiver"), "")
                txtDevDriver.Text = JS_fIsNull(.Item("DevDriver"), "")
                txtDevTruck.Text = JS_fIsNull(.Item("DevTruck"), "")

            End With
        End If

    End Sub

#End Region

#Region " QC - No Over Qty TE "

    ''' <summary>
    ''' Returns True whenever the procedure returns any row for this record's MRowID and the given
    ''' session. For example, two over-quantity items give a two-row error list. In that case the
    ''' first tab is selected before the list is shown.
    ''' </summary>
    Private Function IsOverTE(ByVal _SessionID As String) As Boolean
        Dim _IsOverTE As Boolean = False
        Dim _dt As New DataTable

        _dt = Data.JS_fReturnDataTable("IV_spTransferItemDetail_OverTE", _
                                       New String() {"@MRowID", "@SessionID"}, _
                                       New Object() {lblMRowID.Text, _SessionID}, True)

        If _dt.Rows.Count > 0 Then
            _IsOverTE = True
            SuperTabControl3.SelectedTabIndex = 0

            Dim _Msg As String = "Anh/Chị không được lập Phiếu nhập chuyển có số lượng vượt quá số lượng Phiếu xuất chuyển." & vbCrLf & _
                                 "Xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng phiếu xuất chuyển"
            JS_sErrorList(_dt, _Msg)

        End If

        Return _IsOverTE

    End Function

#End Region

#Region " Detail Import Delivery - IVB "

    ''' <summary>
    ''' Does nothing on an empty grid. Rows with a blank ItemID are skipped. Each other row adds its
    ''' item, color and size with zero quantities and a blank account, store and location.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub

        Dim _AR As New AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then Continue For

                ' One AP_ItemList instance is reused for all rows, so every field is reset before
                ' each RowAdd.
                _AR.InvAcctID = ""
                _AR.StoreID = ""
                _AR.LocationID = ""
                _AR.ItemID = .Item("ItemID", i).Value
                _AR.ColorID = .Item("ColorID", i).Value
                _AR.ItemSize = .Item("ItemSize", i).Value
                _AR.InvQty = 0
                _AR.VolQty = 0
                _AR.RowAdd()
            Next
        End With

        With _AR
            ' The list is keyed by this form's RowID with iData 1, and Del, Save and Print are
            ' called in that order.
            .SessionID = RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With

    End Sub


#End Region

    Private Sub btnDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelZero.Click
        JS_sDelZero(_dtD, "InvQty")
    End Sub

    ''' <summary>
    ''' Opens menu IMI of module IV as a drill-down, passing lblMRowID.Text as both the entry ID and
    ''' the row ID.
    ''' </summary>
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Dim _MenuRun As New JS_MenuRun
        With _MenuRun
            .IsThrilldown = True
            .ModuleID = "IV"
            .MenuID = "IMI"
            .EntryID = lblMRowID.Text
            .RowID = lblMRowID.Text
        End With
        MenuAll.JS_TransOpen(_MenuRun)
    End Sub
End Class
