' A dialog that picks required items in two stages. Clicking List runs IV_spIERequiredDetail_PML
' for RQTransID, branch, object and creator, and fills the upper grid. Clicking Item saves the
' ticked MRowID values under the session key RowID, then reloads the detail grid from
' IV_spIERequiredDetail_PMRM for that same key. OK saves the ticked detail rows as an item list
' under RowID. The steps therefore depend on being done in order: List, then Item, then OK.
Imports System.Data.SqlClient

Imports Cyvotor.Libs
Imports DevComponents.DotNetBar
Imports DevComponents.Schedule.Model


Public Class IV_frmIERequiredPMRM
    Inherits Libs.JS_Form

    ''' <summary>
    ''' Feeds _dtList to dgvList and also serves as the filter source for JS_FillterList.
    ''' </summary>
    Dim bdsList As New BindingSource
    Dim bdsDetail As New BindingSource
    Dim _dtList As DataTable = New DataTable

    ''' <summary>
    ''' Holds the detail rows from btnItem_Click; btnSumM_Click and dgvDetail both read it.
    ''' </summary>
    Dim _dtF As DataTable = New DataTable


    Public Property IVTransID As String
    Public Property RQTransID As String
    Public Property RQTransName As String
    Public Property BranchID As String
    Public Property ObjectID As String


    ''' <summary>
    ''' BranchID and ObjectID are later read back from these text boxes, so any edits the user makes
    ''' there change the List query.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtTransName.Text = RQTransName
        txtBranchID.Text = BranchID
        txtObjectID.Text = ObjectID

        GridList()
        GridDetail()


    End Sub
    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill

        Dim _GC As New Libs.JS_GridCol("IRPM", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = False

            ' ReadOnly is False so this check column can be ticked; btnItem_Click reads it row by
            ' row.
            .CreateCheck("Selected")

        End With
        JS_FillterList.BindSource = bdsList
        JS_FillterList.DataGrid = dgvList

    End Sub
    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill

        Dim _GC As New Libs.JS_GridCol("IRPMRM", dgvDetail)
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

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes a form that was opened with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim _key() = {"@RQTranID", "@BranchID", "@ObjectID", "@CreatorID"}
        Dim _value() As Object = {RQTransID, txtBranchID.Text, _
                        txtObjectID.Text, txtCreatorID.Text}
        _dtList = Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_PML", _key, _value, True)

        bdsList.DataSource = _dtList

        dgvList.DataSource = bdsList
        ' The two Checked flags show progress: the list is loaded, but items are not yet.
        btnList.Checked = True
        btnItem.Checked = False

    End Sub

    Private Sub btnItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnItem.Click

        ' EndEdit commits a checkbox that is still being edited, so the loop below sees the latest
        ' tick.
        dgvList.EndEdit()
        _dtList.AcceptChanges()

        ' For example, ticking two rows saves two MRowID values under RowID; the PMRM procedure
        ' then returns the detail rows for that same session.
        With New ALL.AP_DocumentList
            .SessionID = RowID
            For i As Integer = 0 To dgvList.RowCount - 1
                If dgvList.Item("Selected", i).Value Then
                    .RowAdd(dgvList.Item("MRowID", i).Value)
                End If
            Next
            .Save()
        End With

        Dim _key() = {"@SessionID"}
        Dim _value() As Object = {RowID}

        _dtF = Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_PMRM", _key, _value, True)

        bdsDetail.DataSource = _dtF

        dgvDetail.DataSource = bdsDetail

        btnList.Checked = True
        btnItem.Checked = True


    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The store, location and volume values are fixed for every row, while the other fields
        ' are overwritten for each ticked row before RowAdd.
        With New ALL.AP_ItemList
            .SessionID = RowID
            .StoreID = ""
            .LocationID = ""
            .VolQty = 0
            For i As Integer = 0 To dgvDetail.RowCount - 1
                If dgvDetail.Item("Selected", i).Value Then
                    .InvAcctID = dgvDetail.Item("PMFRowID", i).Value
                    .ItemID = dgvDetail.Item("MItemID", i).Value
                    .ColorID = dgvDetail.Item("MColorID", i).Value
                    .ItemSize = dgvDetail.Item("MItemSize", i).Value

                    .InvQty = dgvDetail.Item("InvQty", i).Value

                    .RowAdd()
                End If
            Next
            ' The dialog closes with OK only when Save returns True; otherwise it stays open.
            If .Save Then
                Me.DialogResult = Windows.Forms.DialogResult.OK

            End If
        End With

    End Sub

    Private Sub btnSumM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSumM.Click

        ' Before Item has loaded any details, or when none were returned, the summary window does
        ' not open.
        If _dtF Is Nothing Then Exit Sub
        If _dtF.Rows.Count <= 0 Then Exit Sub

        _dtF.AcceptChanges()

        ' Using disposes the summary form once its modal ShowDialog returns.
        Using _frmS As New IV_frmIERequiredPMRMS
            With _frmS
                .MenuAllow = MenuAllow
                .Data = _dtF
                .ShowDialog(Me)
            End With
        End Using

    End Sub
End Class
