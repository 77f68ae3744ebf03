' Lets the user pick source documents and then the detail lines to bring into an IV transaction,
' in three ordered steps. btnList fills the upper grid from IV_spIERequiredDetail_SOL. btnItem
' stores the checked MRowID values in AP_DocumentList under the RowID session, then loads the
' lower grid from IV_spIERequiredDetail_SOG for that same session. btnOK saves the checked detail
' rows into AP_ItemList under RowID and closes with OK only if that save succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.ALL

Public Class IV_frmIERequiredSOS
    Private bdsList As New BindingSource
    Private bdsDetail As New BindingSource

#Region "Properties"
    Public Property IVTransID As String
    Public Property RQTransID As String
    Public Property RQTransName As String
    Public Property BranchID As String
    Public Property ObjectID As String
#End Region

    ''' <summary>
    ''' The text boxes are filled from the caller's properties first, because btnList reads branch
    ''' and object from the text boxes, so user edits there change the query.
    ''' </summary>
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtTransName.Text = RQTransName
        txtBranchID.Text = BranchID
        txtObjectID.Text = ObjectID

        GridList()
        GridDetail()
    End Sub
    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill
        Dim dgv As New JS_GridCol("IRSO", dgvList)

        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = False
            ' The "Selected" check column created here is the one btnItem reads to choose
            ' documents.
            .CreateCheck("Selected")
        End With

        JS_FillterList.BindSource = bdsList
        JS_FillterList.DataGrid = dgvList
    End Sub
    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        Dim dgv As New JS_GridCol("IRSOS", dgvDetail)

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
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnList_Click(sender As Object, e As EventArgs) Handles btnList.Click
        Dim dt As New DataTable
        Dim colName() As String = {"@BranchID", "@TransID", "@ObjectID", "@CreatorID"}
        ' Values are matched to colName by position, so both arrays must keep the same order.
        Dim values() As Object = {txtBranchID.Text, IVTransID, txtObjectID.Text, txtCreatorID.Text}

        dt = Cyvotor.Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_SOL", colName, values, True)

        bdsList.DataSource = dt
        dgvList.DataSource = bdsList
        btnList.Checked = True
        btnItem.Checked = False
    End Sub
    Private Sub btnItem_Click(sender As Object, e As EventArgs) Handles btnItem.Click
        Dim objAP As New AP_DocumentList
        With objAP
            ' RowID is the session key. The SOG query below and btnOK's save pass the same value,
            ' so only documents saved here shape the detail list.
            .SessionID = RowID
            ' With AllowUserToAddRows off, RowCount has no blank new row, so every index is a data
            ' row.
            For i As Integer = 0 To dgvList.RowCount - 1
                If CBool(dgvList.Item("Selected", i).Value) Then
                    .RowAdd(CStr(dgvList.Item("MRowID", i).Value))
                End If
            Next
            .Save()
        End With

        Dim dt As New DataTable
        Dim colName() As String = {"@TransID", "@SessionID"}
        Dim values() As Object = {IVTransID, RowID}

        dt = Cyvotor.Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_SOG", colName, values, True)

        bdsDetail.DataSource = dt
        dgvDetail.DataSource = bdsDetail
        btnList.Checked = True
        btnItem.Checked = True
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim objAP As New AP_ItemList
        With objAP
            ' These blank or zero defaults are set once before the loop. Only ItemID and InvQty
            ' are assigned per checked row.
            .SessionID = RowID
            .InvAcctID = ""
            .StoreID = ""
            .LocationID = ""
            .ColorID = ""
            .ItemSize = 0
            .VolQty = 0

            For i As Integer = 0 To dgvDetail.RowCount - 1
                Dim bChoose As Boolean = CBool(dgvDetail.Item("Selected", i).Value)
                If bChoose Then
                    ' The detail row's SODRowID is passed as ItemID.
                    .ItemID = CStr(dgvDetail.Item("SODRowID", i).Value)
                    .InvQty = CDec(dgvDetail.Item("InvQty", i).Value)

                    .RowAdd()
                End If
            Next

            Dim strTmp As Boolean = .Save
            ' If Save returns False, DialogResult stays unset and the form remains open.
            If strTmp Then DialogResult = Windows.Forms.DialogResult.OK
        End With
    End Sub
End Class
