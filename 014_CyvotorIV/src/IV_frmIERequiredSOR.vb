' Dialog that lets the user pick source rows for a transaction in two steps and then hands the
' chosen detail lines back to its caller. The List button loads candidate rows from
' IV_spIERequiredDetail_SOL. The Item button stores the ticked rows' MRowID values in an
' AP_DocumentList and loads detail rows from IV_spIERequiredDetail_SOG. OK stores the ticked
' detail rows in an AP_ItemList and closes with DialogResult.OK. All three steps share the form's
' RowID as their session key, so List must run before Item, and Item before OK.
Imports DevComponents.DotNetBar

Public Class IV_frmIERequiredSOR
    Inherits Cyvotor.Libs.JS_Form

#Region "Property"
    ''' <summary>
    ''' Each grid is bound through its own BindingSource, which is also handed to that grid's filter
    ''' control.
    ''' </summary>
    Dim bdsList As New BindingSource
    Dim bdsDetail As New BindingSource

    Public Property IVTransID() As String
    Public Property RQTransID() As String
    Public Property RQTransName() As String
    Public Property BranchID() As String
    Public Property ObjectID() As String
#End Region

#Region "Sub Load"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtTransName.Text = RQTransName
        txtBranchID.Text = BranchID
        txtObjectID.Text = ObjectID

        GridList()
        GridDetail()
    End Sub

    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill
        Dim Col As New Cyvotor.Libs.JS_GridCol("IRSO", dgvList)

        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = False

            ' The "Selected" checkbox column is what btnItem_Click reads; ReadOnly is False so it
            ' can be ticked.
            .CreateCheck("Selected")
        End With

        JS_FillterList.BindSource = bdsList
        JS_FillterList.DataGrid = dgvList
    End Sub

    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        Dim Col As New Cyvotor.Libs.JS_GridCol("IRSOS", dgvDetail)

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
#End Region

#Region "Event"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim dt As New DataTable
        Dim FieldList() As String = {"@BranchID", "@TransID", "@ObjectID", "@CreatorID"}
        ' txtCreatorID is not filled on load, so @CreatorID gets whatever the user typed, possibly
        ' empty.
        Dim ValueList() As Object = {txtBranchID.Text, IVTransID, txtObjectID.Text, txtCreatorID.Text}

        dt = Cyvotor.Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_SOL", FieldList, ValueList, True)

        bdsList.DataSource = dt
        dgvList.DataSource = bdsList

        btnList.Checked = True
        btnItem.Checked = False
    End Sub

    Private Sub btnItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItem.Click
        Dim dt As DataTable
        Dim tmp As New Cyvotor.ALL.AP_DocumentList

        With tmp
            .SessionID = Me.RowID

            For j As Integer = 0 To dgvList.RowCount - 1
                If CType(dgvList.Item("Selected", j).Value, Boolean) Then
                    .RowAdd(CStr(dgvList.Item("MRowID", j).Value))
                End If
            Next

            ' Save must come before the detail query, because SOG receives only TransID and
            ' SessionID and finds the chosen rows through the session.
            .Save()
        End With

        dt = New DataTable
        Dim FieldList() As String = {"@TransID", "@SessionID"}
        Dim ValueList() As Object = {IVTransID, Me.RowID}

        dt = Cyvotor.Libs.Data.JS_fReturnDataTable("IV_spIERequiredDetail_SOG", FieldList, ValueList, True)

        bdsDetail.DataSource = dt
        dgvDetail.DataSource = bdsDetail

        btnList.Checked = True
        btnItem.Checked = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim tmp As New Cyvotor.ALL.AP_ItemList
        Dim rtnOK As Boolean = False

        With tmp
            .SessionID = Me.RowID
            ' These fields are set once before the loop, so every row added carries the same blank
            ' values; only ItemID and InvQty change per row.
            .InvAcctID = ""
            .StoreID = ""
            .LocationID = ""
            .ColorID = ""
            .ItemSize = 0
            .VolQty = 0

            For i As Integer = 0 To dgvDetail.RowCount - 1
                ' rtnOK is first used per row as the selection flag and is then reused for the
                ' Save result.
                rtnOK = CType(dgvDetail.Item("Selected", i).Value, Boolean)

                If rtnOK Then
                    .ItemID = CStr(dgvDetail.Item("SODRowID", i).Value)
                    .InvQty = CType(dgvDetail.Item("InvQty", i).Value, Decimal)
                    .RowAdd()
                End If
            Next

            rtnOK = .Save()

            ' If Save returns False, the dialog stays open with its result unchanged.
            If rtnOK Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End With
    End Sub
#End Region

End Class
