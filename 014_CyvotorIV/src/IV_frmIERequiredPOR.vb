''' <summary>
''' A two-step picking dialog. The caller sets the public properties, and Load shows three of them
''' in text boxes. btnList_Click fills the upper grid from IV_spIERequiredDetail_POL. btnItem_Click
''' saves the MRowID of each checked row under the RowID session key, then loads the lower grid from
''' IV_spIERequiredDetail_POG using that same key. btnOK_Click saves the checked detail lines under
''' RowID and closes with OK. The detail grid depends on List running before Item.
''' </summary>
Public Class IV_frmIERequiredPOR
    Private bdsList As New BindingSource
    Private bdsDetail As New BindingSource
    Public Property RQTransID As String
    Public Property IVTransID As String
    Public Property RQTransName As String
    Public Property BranchID As String
    Public Property ObjectID As String
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list query later reads branch and object from these text boxes, not from the
        ' properties, so any edit the user makes here changes what is fetched.
        txtTransName.Text = RQTransName : txtBranchID.Text = BranchID : txtObjectID.Text = ObjectID
        GridList() : GridDetail()
    End Sub
    Private Sub GridList()
        dgvList.Dock = Windows.Forms.DockStyle.Fill
        Dim grdCol As Libs.JS_GridCol = New Libs.JS_GridCol("IRPO", dgvList)
        With dgvList : .AutoGenerateColumns = False : .AllowUserToAddRows = False : .AllowUserToDeleteRows = False
            .IsUseSearchBar = False : .IsUseSummaryBar = False
            ' The grid stays editable so the user can tick the "Selected" check column.
            .ReadOnly = False
            .CreateCheck("Selected")
        End With
        ' The filter control works on bdsList, which stays empty until btnList_Click gives it a
        ' table.
        JS_FillterList.BindSource = bdsList : JS_FillterList.DataGrid = dgvList
    End Sub
    Private Sub GridDetail()
        dgvDetail.Dock = Windows.Forms.DockStyle.Fill
        Dim grdCol As Libs.JS_GridCol = New Libs.JS_GridCol("IRPOR", dgvDetail)
        With dgvDetail : .AutoGenerateColumns = False : .AllowUserToAddRows = False : .AllowUserToDeleteRows = False
            .IsUseSearchBar = False : .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
            .CreateCheck("Selected")
        End With
        JS_FillterDetail.BindSource = bdsDetail : JS_FillterDetail.DataGrid = dgvDetail
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim dtbList As New DataTable
        Dim pName() As String = {"@BranchID", "@TransID", "@ObjectID", "@CreatorID"}
        ' The transaction key always comes from the IVTransID property, while branch, object and
        ' creator come from whatever the text boxes hold.
        Dim pValue() As Object = {txtBranchID.Text, IVTransID, txtObjectID.Text, txtCreatorID.Text}
        dtbList = Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_POL", pName, pValue, True)
        bdsList.DataSource = dtbList
        dgvList.DataSource = bdsList
        btnList.Checked = True : btnItem.Checked = False
    End Sub

    Private Sub btnItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItem.Click
        Dim objAP As New ALL.AP_DocumentList
        With objAP
            .SessionID = RowID
            ' Only rows whose Selected cell is ticked are added. If three of five rows are ticked,
            ' three MRowID values are saved under the session.
            For iRow As Integer = 0 To dgvList.RowCount - 1
                If dgvList("Selected", iRow).Value Then
                    .RowAdd(dgvList("MRowID", iRow).Value)
                End If
            Next
            .Save()
        End With

        Dim dtbDetail As New DataTable
        Dim pName() As String = {"@TransID", "@SessionID"}
        Dim pValue() As Object = {IVTransID, RowID}
        dtbDetail = Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_POG", pName, pValue, True)
        bdsDetail.DataSource = dtbDetail
        dgvDetail.DataSource = bdsDetail
        btnList.Checked = True : btnItem.Checked = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim objItem As New ALL.AP_ItemList
        With objItem
            ' The fields not taken from the grid are set once before the loop, so every added row
            ' shares these empty or zero values. Only ItemID and InvQty change per row.
            .SessionID = RowID : .InvAcctID = "" : .StoreID = "" : .LocationID = "" : .ColorID = "" : .ItemSize = 0 : .VolQty = 0
            For iRow As Integer = 0 To dgvDetail.RowCount - 1
                If dgvDetail("Selected", iRow).Value Then
                    .ItemID = dgvDetail("PODRowID", iRow).Value
                    .InvQty = dgvDetail("InvQty", iRow).Value
                    .RowAdd()
                End If
            Next
            ' The dialog closes as OK only when Save returns True. Otherwise the form stays open
            ' with its selections intact.
            If .Save Then Me.DialogResult = Windows.Forms.DialogResult.OK
        End With
    End Sub
End Class
