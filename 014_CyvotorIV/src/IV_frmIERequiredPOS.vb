' A two-step selection dialog. The caller sets the properties, and the first button loads header
' rows for the branch, transaction, object and creator. The second button saves the checked header
' rows under the session RowID and loads their detail rows. OK saves the checked detail rows under
' that same RowID. Both grids rely on a "Selected" check column, and OK sets DialogResult.OK only
' when the save reports success.
Imports Cyvotor.ALL

Public Class IV_frmIERequiredPOS

    Private bdsList As New BindingSource
    Private bdsDetail As New BindingSource
    Public Property RQTransID As String
    Public Property IVTransID As String
    Public Property RQTransName As String
    Public Property BranchID As String
    Public Property ObjectID As String
    ''' <summary>
    ''' The properties are copied into the text boxes, and the list query later reads txtBranchID
    ''' and txtObjectID, not the properties. Both grids are configured here but stay empty until
    ''' btnList is clicked.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtTransName.Text = RQTransName
        txtBranchID.Text = BranchID
        txtObjectID.Text = ObjectID

        GridList()
        GridDetail()
    End Sub
    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill
        Dim col As New Libs.JS_GridCol("IRPO", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = False
            ' CreateCheck adds the "Selected" column that btnItem_Click reads. ReadOnly is False
            ' so the box can be ticked.
            .CreateCheck("Selected")

        End With

        JS_FillterList.BindSource = bdsList
        JS_FillterList.DataGrid = dgvList
    End Sub
    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        Dim col As New Libs.JS_GridCol("IRPOS", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
            ' Adds the "Selected" column that btnOK_Click reads.
            .CreateCheck("Selected")

        End With

        JS_FillterDetail.BindSource = bdsDetail
        JS_FillterDetail.DataGrid = dgvDetail
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim dt As New DataTable

        Dim paraname As String() = {"@BranchID", "@TransID", "@ObjectID", "@CreatorID"}
        ' The creator filter comes only from txtCreatorID, which Load does not fill.
        Dim value() As Object = {txtBranchID.Text, IVTransID, txtObjectID.Text, txtCreatorID.Text}
        dt = Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_POL", paraname, value, True)
        bdsList.DataSource = dt
        dgvList.DataSource = bdsList
        btnList.Checked = True
        ' Step two is marked pending and the detail grid is cleared of its earlier rows.
        btnItem.Checked = False
        bdsDetail.DataSource = Nothing

    End Sub
    Private Sub btnItem_Click(sender As System.Object, e As System.EventArgs) Handles btnItem.Click
        ' The checked header rows are saved by MRowID under RowID first, because the detail query
        ' finds them through @SessionID and does not receive them directly.
        Dim SH As New AP_DocumentList
        With SH
            .SessionID = RowID
            For i As Integer = 0 To dgvList.RowCount - 1
                If CBool(dgvList.Item("Selected", i).Value) Then
                    .RowAdd(CStr(dgvList.Item("MRowID", i).Value))

                End If
            Next
            .Save()

        End With

        Dim dt As New DataTable

        Dim paraname As String() = {"@TransID", "@SessionID"}

        Dim value() As Object = {IVTransID, RowID}
        dt = Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_POG", paraname, value, True)
        bdsDetail.DataSource = dt
        dgvDetail.DataSource = bdsDetail
        btnList.Checked = True
        btnItem.Checked = True

    End Sub
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim SH As New AP_ItemList
        Dim selected As Boolean

        With SH

            .SessionID = RowID
            ' These blank values are set once, before the loop, and every added row keeps them.
            ' Only ItemID and InvQty change per row.
            .InvAcctID = ""
            .StoreID = ""
            .LocationID = ""
            .ColorID = ""
            .ItemSize = 0
            .VolQty = 0
            For i As Integer = 0 To dgvDetail.RowCount - 1
                selected = CBool(dgvDetail.Item("Selected", i).Value)
                If selected Then
                    .ItemID = CStr(dgvDetail.Item("PODRowID", i).Value)
                    ' CDec throws if a checked row's InvQty cell is empty or not numeric.
                    .InvQty = CDec(dgvDetail.Item("InvQty", i).Value)
                    .RowAdd()
                End If


            Next
            ' The save result is stored in selected. If it is False, the dialog stays open with no
            ' result set.
            selected = .Save
            If selected Then Me.DialogResult = Windows.Forms.DialogResult.OK

        End With
    End Sub

End Class
