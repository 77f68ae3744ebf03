' Drives a three-step selection dialog. The list grid is loaded from the request and header
' fields, and rows ticked there are saved under the session key RowID, which produces the F grid.
' Rows ticked in F are saved again under the same key to produce the M grid, and rows ticked in M
' are saved one last time before the dialog closes with OK. Each step reads the "Selected" column
' of the grid before it, so the buttons only make sense in order. _dtF and _dtM keep the latest F
' and M data for the two summary buttons.
Imports Cyvotor.Libs
Public Class IV_frmIERequiredPMSM

    Private bdsList As New BindingSource
    Private bdsF As New BindingSource
    Private bdsM As New BindingSource

    ''' <summary>
    ''' These start as empty tables, not Nothing, so the summary buttons find zero rows until
    ''' btnItemF or btnItemM has loaded data.
    ''' </summary>
    Private _dtF As New DataTable
    Private _dtM As New DataTable

    ''' <summary>
    ''' Set by the caller before the form loads. RQTransID is used only by the list query, while
    ''' BranchID also goes unchanged into the M query, even if the text box is edited.
    ''' </summary>
    Public Property RQTransID As String
    Public Property RQTransName As String
    Public Property BranchID As String
    Public Property ObjectID As String

    ''' <summary>
    ''' Only configures the grids; no data is fetched until btnList is clicked.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtTransName.Text = RQTransName
        txtBranchID.Text = BranchID
        txtObjectID.Text = ObjectID

        GridList()
        GridF()
        GridM()

    End Sub
    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill
        Dim v As New JS_GridCol("IRPM", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = False
            ' The "Selected" check column is what btnItemF reads, and ReadOnly False lets the user
            ' tick it.
            .CreateCheck("Selected")
        End With


        ' Binds the list filter bar to the same source that btnList later fills.
        JS_FillterList.BindSource = bdsList
        JS_FillterList.DataGrid = dgvList

    End Sub

    Private Sub GridF()
        dgvF.Dock = DockStyle.Fill
        Dim v As New JS_GridCol("IRPMSMF", dgvF)
        With dgvF
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
            .CreateCheck("Selected")
        End With

        JS_FillterDetail.BindSource = bdsF
        JS_FillterDetail.DataGrid = dgvF

    End Sub
    ''' <summary>
    ''' Configured like GridF, but no filter bar is bound to dgvM or bdsM.
    ''' </summary>
    Private Sub GridM()

        dgvM.Dock = DockStyle.Fill
        Dim vM As New JS_GridCol("IRPMSMM", dgvM)

        With dgvM

            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
            .CreateCheck("Selected")
        End With

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim dtList As New DataTable
        ' An upper bound of 3 gives four slots, and each name is paired with the value at the same
        ' index.
        Dim _key(3) As String, _value(3) As Object
        _key(0) = "@RQTranID" : _value(0) = RQTransID
        _key(1) = "@BranchID" : _value(1) = txtBranchID.Text
        _key(2) = "@ObjectID" : _value(2) = txtObjectID.Text
        _key(3) = "@CreatorID" : _value(3) = txtCreatorID.Text

        dtList = Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_PML", _key, _value, True)
        bdsList.DataSource = dtList
        dgvList.DataSource = bdsList
        ' The Checked flags show progress; reloading the list marks the F and M steps as not done.
        btnList.Checked = True
        btnItemF.Checked = False
        btnItemM.Checked = False
    End Sub

    Private Sub btnItemF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnItemF.Click
        ' Commits a checkbox edit still in progress, so the last tick is counted.
        dgvList.EndEdit()

        Dim stt As New ALL.AP_DocumentList
        With stt
            ' The same RowID is used as the session key by every step and by btnOK, which links
            ' the saved rows to the next query.
            .SessionID = RowID

            For i As Integer = 0 To dgvList.RowCount - 1
                ' An unset cell (Nothing) converts to False, so such rows are skipped.
                If CBool(dgvList.Item("Selected", i).Value) Then
                    .RowAdd(CStr(dgvList.Item("MRowID", i).Value))
                End If
            Next
            ' The F grid is reloaded only when Save succeeds; otherwise it keeps its earlier rows.
            If .Save Then
                Dim _keyF(0) As String, _valueF(0) As Object
                _keyF(0) = "@SessionID" : _valueF(0) = RowID
                _dtF = Cyvotor.Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_PMSMF", _keyF, _valueF, True)
                bdsF.DataSource = _dtF
                dgvF.DataSource = bdsF
                btnList.Checked = True
                btnItemF.Checked = True
                btnItemM.Checked = False
            End If
        End With


    End Sub
    Private Sub btnItemM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnItemM.Click
        dgvF.EndEdit()
        Dim stt As New ALL.AP_ItemList
        With stt
            .SessionID = RowID
            ' These defaults are set once before the loop, and only ItemID and InvQty change per
            ' row.
            .InvAcctID = ""
            .StoreID = ""
            .LocationID = ""
            .ColorID = ""
            .ItemSize = 0
            .VolQty = 0
            For i As Integer = 0 To dgvF.RowCount - 1
                If CBool(dgvF.Item("Selected", i).Value) Then
                    .ItemID = CStr(dgvF.Item("PMFRowID", i).Value)
                    ' CDec throws if the quantity cell is empty or not numeric.
                    .InvQty = CDec(dgvF.Item("InvQty", i).Value)
                    .RowAdd()
                End If
            Next

            If .Save Then
                Dim _keyM(1) As String, _valueM(1) As Object
                _keyM(0) = "@BranchID" : _valueM(0) = BranchID
                _keyM(1) = "@SessionID" : _valueM(1) = RowID
                ' M rows are looked up by the BranchID property together with the session written
                ' just above.
                _dtM = Cyvotor.Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_PMSMM", _keyM, _valueM, True)
                bdsM.DataSource = _dtM
                dgvM.DataSource = bdsM
                btnList.Checked = True
                btnItemF.Checked = True
                btnItemM.Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each selected row sets every field except StoreID and LocationID, so no value carries over
    ''' from one row to the next. The dialog closes only if Save succeeds; otherwise it stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim stt As New ALL.AP_ItemList
        With stt
            .SessionID = RowID
            .InvAcctID = ""
            .StoreID = ""
            .LocationID = ""
            .ColorID = ""
            .ItemSize = 0
            .VolQty = 0
            For i As Integer = 0 To dgvM.RowCount - 1
                If CBool(dgvM.Item("Selected", i).Value) Then
                    ' The F row id goes into InvAcctID here, not into ItemID as it did in
                    ' btnItemM.
                    .InvAcctID = CStr(dgvM.Item("PMFRowID", i).Value)
                    .ItemID = CStr(dgvM.Item("MItemID", i).Value)
                    .ColorID = CStr(dgvM.Item("MColorID", i).Value)
                    .ItemSize = CInt(dgvM.Item("MItemSize", i).Value)
                    .InvQty = CDec(dgvM.Item("InvQty", i).Value)
                    .VolQty = CDec(dgvM.Item("PMFQty", i).Value)
                    .RowAdd()
                End If
            Next
            If .Save Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End With
    End Sub

    Private Sub btnSumF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSumF.Click
        ' Skips the summary when the table is missing or empty, for example before btnItemF has
        ' run.
        If _dtF Is Nothing Then Exit Sub
        If _dtF.Rows.Count <= 0 Then Exit Sub
        ' Commits pending edits, such as ticked checkboxes, so every row reaches the summary form
        ' as Unchanged.
        _dtF.AcceptChanges()
        Using frmF As New IV_frmIERequiredPMSMFS()
            With frmF
                .MenuAllow = MenuAllow
                .Data = _dtF
                .ShowDialog(Me)
            End With
        End Using
    End Sub

    Private Sub btnSumM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSumM.Click
        ' Same guards and hand-off as btnSumF, applied to the M data.
        If _dtM Is Nothing Then Exit Sub
        If _dtM.Rows.Count <= 0 Then Exit Sub
        _dtM.AcceptChanges()
        Using frmM As New IV_frmIERequiredPMSMMS()
            With frmM
                .MenuAllow = MenuAllow
                .Data = _dtM
                .ShowDialog(Me)
            End With
        End Using
    End Sub
End Class
