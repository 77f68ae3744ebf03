' Picks required items in two stages before returning to the caller. btnList loads candidate rows
' for the request, branch, object and creator. btnItem saves the ticked list rows under the RowID
' session and reloads the detail grid from that session. btnOK writes the ticked detail rows as
' items under the same session and closes with OK only when the save succeeds. btnSumF shows a
' summary of the loaded detail rows.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Public Class IV_frmIERequiredPMSF
    Inherits JS_Form
#Region "Variables"
    ''' <summary>
    ''' bdsList backs dgvList and the list filter, and bdsDetail backs dgvDetail and the detail
    ''' filter, so filtering acts on the bound tables.
    ''' </summary>
    Private bdsList As New BindingSource
    Private bdsDetail As New BindingSource
    Private _dtList As New DataTable
    ''' <summary>
    ''' Starts as an empty table, so btnSumF does nothing until btnItem has loaded detail rows.
    ''' </summary>
    Private _dtF As New DataTable

    Public Property IVTransID As String
    Public Property RQTransID As String
    Public Property RQTransName As String
    Public Property BranchID As String
    Public Property ObjectID As String
#End Region
#Region "Form Events"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtTransName.Text = RQTransName
        txtBranchID.Text = BranchID
        txtObjectID.Text = ObjectID
        GridList()
        GridDetail()
    End Sub
    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill
        Dim cIRPM As New Libs.JS_GridCol("IRPM", dgvList)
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
        Dim cIRPMF As New Libs.JS_GridCol("IRPMSF", dgvDetail)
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
    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        ' Keys and values pair by position. RQTransID comes from the property, while branch,
        ' object and creator are read from the text boxes, so edits made there apply.
        Dim Key() As String = {"@RQTranID", "@BranchID", "@ObjectID", "@CreatorID"}
        Dim Value() As Object = {RQTransID, txtBranchID.Text, txtObjectID.Text, txtCreatorID.Text}
        _dtList = JS_fReturnDataTable("IV_spIERequiredDetail_PML", Key, Value, True)
        bdsList.DataSource = _dtList
        dgvList.DataSource = bdsList
        btnList.Checked = True
        btnItem.Checked = False
    End Sub
    Private Sub btnItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItem.Click
        ' Committing the grid edit first makes a checkbox the user just clicked count in the loop
        ' below.
        dgvList.EndEdit()
        _dtList.AcceptChanges()
        Dim oAP_DocumentList As New AP_DocumentList
        With oAP_DocumentList
            ' The same RowID keys this save, the detail query below and the item save in btnOK,
            ' linking the three steps.
            .SessionID = RowID
            For r As Integer = 0 To dgvList.RowCount - 1
                If CBool(dgvList("Selected", r).Value) = True Then
                    .RowAdd(CStr(dgvList("MRowID", r).Value))
                End If
            Next
            .Save()
        End With

        Dim Key() As String = {"@SessionID"}
        Dim Value() As Object = {RowID}
        _dtF = JS_fReturnDataTable("IV_spIERequiredDetail_PMSF", Key, Value, True)
        bdsDetail.DataSource = _dtF
        dgvDetail.DataSource = bdsDetail
        ' Both buttons end up checked, marking that both stages have been loaded.
        btnList.Checked = True
        btnItem.Checked = True
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim oAP_ItemList As New AP_ItemList

        With oAP_ItemList
            .SessionID = RowID
            ' The fixed fields are set once before the loop. Only ItemID and InvQty change per
            ' row, so every added row shares these blank and zero values.
            .InvAcctID = ""
            .StoreID = ""
            .LocationID = ""
            .ColorID = ""
            .ItemSize = 0
            .VolQty = 0
            For r As Integer = 0 To dgvDetail.RowCount - 1
                Dim check As Boolean = CBool(dgvDetail("Selected", r).Value)
                If check = True Then
                    .ItemID = CStr(dgvDetail("PMFRowID", r).Value)
                    .InvQty = CDec(dgvDetail("InvQty", r).Value)
                    .RowAdd()
                End If
            Next

            ' If Save returns False, the dialog result is left unset and the form stays open.
            If .Save Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End With
    End Sub
    Private Sub btnSumF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSumF.Click
        ' Exits when no detail has been loaded, for example before btnItem has run, so the summary
        ' never opens empty.
        If _dtF Is Nothing Then
            Exit Sub
        ElseIf _dtF.Rows.Count <= 0 Then
            Exit Sub
        End If
        ' Accepts pending grid edits on _dtF, then passes that table object itself to the summary
        ' form as its data.
        _dtF.AcceptChanges()
        Using frmSum As New IV_frmIERequiredPMRFS
            With frmSum
                .MenuAllow = MenuAllow
                .Data = _dtF
                .ShowDialog(Me)
            End With
        End Using
    End Sub
#End Region
End Class
