' Lets the user pick request lines, expand them into detail rows, and save the checked detail rows
' with their quantities. Load copies the incoming properties into text boxes and sets up both
' grids. btnList fills the upper grid from IV_spIERequiredDetail_PML. btnItem saves the checked
' MRowID values under the session key RowID and loads detail rows for that same key. btnOK writes
' the checked detail rows under RowID and closes with OK only when the save succeeds, so btnItem
' must run before OK or the summary button has data.
#Region "Imports"
Imports Cyvotor.Libs
Imports Cyvotor.ALL
#End Region

Public Class IV_frmIERequiredPMRF

#Region "Form level variables"
    ''' <summary>
    ''' bdsList and _dtList feed dgvList, while bdsDetail and _dtF feed dgvDetail.
    ''' </summary>
    Dim bdsList As New BindingSource
    Dim bdsDetail As New BindingSource
    Dim _dtList As New DataTable
    Dim _dtF As New DataTable

    Public Property IVTransID() As String
    Public Property RQTransID() As String
    Public Property RQTransName() As String
    Public Property BranchID() As String
    Public Property ObjectID() As String
#End Region

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtTransName.Text = RQTransName
        txtBranchID.Text = BranchID
        txtObjectID.Text = ObjectID

        GridList()
        GridDetail()
    End Sub

    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill
        Dim C As JS_GridCol
        ' The column layout built here must include Selected and MRowID, because btnItem reads
        ' both by name.
        C = New JS_GridCol("IRPM", dgvList)

        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = False
            .CreateCheck("Selected")
        End With

        JS_FillterList.BindSource = bdsList
        JS_FillterList.DataGrid = dgvList
    End Sub

    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        Dim C As JS_GridCol
        ' The detail layout must include Selected, PMFRowID and InvQty, which btnOK reads by name.
        C = New JS_GridCol("IRPMRF", dgvDetail)

        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
            .CreateCheck("Selected")
        End With
        JS_FillterDetail.BindSource = bdsDetail
        JS_FillterDetail.DataGrid = dgvDetail
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnList.Click
        ' Names and values are parallel arrays matched by index, and the bound of 3 gives four
        ' elements each.
        Dim ArrFields(3) As String
        ArrFields(0) = "@RQTranID"
        ArrFields(1) = "@BranchID"
        ArrFields(2) = "@ObjectID"
        ArrFields(3) = "@CreatorID"
        Dim ArrValues(3) As Object
        ArrValues(0) = RQTransID
        ArrValues(1) = txtBranchID.Text
        ArrValues(2) = txtObjectID.Text
        ArrValues(3) = txtCreatorID.Text

        ' Rebinding replaces the earlier list, so any earlier check marks are lost.
        _dtList = JS_fReturnDataTable("IV_spIERequiredDetail_PML", ArrFields, ArrValues, True)
        bdsList.DataSource = _dtList
        dgvList.DataSource = bdsList

        btnList.Checked = True
        btnItem.Checked = False
    End Sub

    Private Sub btnItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnItem.Click
        ' EndEdit commits a checkbox still being edited, so the last box clicked is counted in the
        ' loop.
        dgvList.EndEdit()
        _dtList.AcceptChanges()
        Dim DS As New AP_DocumentList
        With DS
            ' RowID ties this saved selection to the detail query below and to the save in btnOK.
            .SessionID = RowID
            For i As Integer = 0 To dgvList.RowCount - 1
                If CBool(dgvList.Item("Selected", i).Value) Then
                    .RowAdd(CStr(dgvList.Item("MRowID", i).Value))
                End If
            Next
            .Save()
        End With

        Dim ArrFields(0) As String
        ArrFields(0) = "@SessionID"
        Dim ArrValues(0) As Object
        ArrValues(0) = RowID

        _dtF = JS_fReturnDataTable("IV_spIERequiredDetail_PMRF", ArrFields, ArrValues, True)
        bdsDetail.DataSource = _dtF
        dgvDetail.DataSource = bdsDetail

        btnList.Checked = True
        btnItem.Checked = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim DS As New AP_ItemList
        With DS
            .SessionID = RowID
            ' These fields are set once before the loop and never changed, so every added row
            ' shares them; only ItemID and InvQty vary.
            .InvAcctID = ""
            .StoreID = ""
            .LocationID = ""
            .ColorID = ""
            .ItemSize = 0
            .VolQty = 0
            Dim Selected As Boolean
            For i As Integer = 0 To dgvDetail.RowCount - 1
                Selected = CBool(dgvDetail.Item("Selected", i).Value)
                If Selected Then
                    .ItemID = CStr(dgvDetail.Item("PMFRowID", i).Value)
                    ' CDec throws if the cell holds DBNull or text that is not a number.
                    .InvQty = CDec(dgvDetail.Item("InvQty", i).Value)
                    .RowAdd()
                End If

            Next
            ' Selected is reused to hold the save result. Save still runs when no rows are
            ' checked, and the dialog stays open if it returns False.
            Selected = .Save
            If Selected Then Me.DialogResult = Windows.Forms.DialogResult.OK
        End With

    End Sub

    Private Sub btnSumF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSumF.Click
        If _dtF Is Nothing Then Exit Sub
        ' _dtF starts as an empty table, so this check also covers the case where btnItem was
        ' never clicked.
        If _dtF.Rows.Count <= 0 Then Exit Sub
        _dtF.AcceptChanges()

        Dim FRM As New IV_frmIERequiredPMRFS
        With FRM
            .MenuAllow = MenuAllow
            .Data = _dtF
            .ShowDialog(Me)
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            .Dispose()
        End With
    End Sub

End Class
