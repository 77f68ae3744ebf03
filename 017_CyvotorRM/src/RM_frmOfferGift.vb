' A dialog that lists records whose Date1–Date2 range covers OfferDate, shows the VIP rows for the
' selected record, and lets the user tick VIPs and choose one item. Load builds both grids, fills
' the list, then binds the edit controls to the list's binding source. Moving to another list row
' changes lblMRowID's text, which reloads the detail grid and the item combo from RM_spOfferGift.
' On OK, the ticked rows, each paired with the chosen item, are written into the caller's
' DataDetail table. DataDetail must already be assigned with matching columns before OK is
' pressed.
Imports Cyvotor.Libs

Public Class RM_frmOfferGift
    Private _List As New RM_clsGift
    Public Property OfferDate As Date
    Public Property DataDetail As DataTable

    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill
        Dim JSg1 As New JS_GridCol("RGIF", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()

            .SQLNoRow = ""
            ' Limits the list to records whose Date1–Date2 range contains OfferDate, so OfferDate
            ' must be set before the form loads.
            .SQLException = "(" & JS_fCDate(OfferDate) & " BETWEEN Date1 AND Date2)"
        End With
    End Sub
    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        Dim JSg1 As New JS_GridCol("ROFS", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = False
            .CreatePanel()
            .CreateCheck("Selected")
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridList()
        GridDetail()
        ' Find runs before Bind so the binding source already has data when bindings attach.
        ' Binding lblMRowID then sets its text, which fires LoadDetail for the first record.
        Find()
        Bind()
    End Sub
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "MRowID", True))
        cldDate1.DataBindings.Add(New Binding("Value", _List.BindSource, "Date1", True))
        cldDate2.DataBindings.Add(New Binding("Value", _List.BindSource, "Date2", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", _List.BindSource, "BranchID", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoVN", True))
    End Sub
    Private Sub Find()
        _List.SessionID = RowID
        _List.DataLoad(dgvList.SQLWhere)
        _List.BindSource.DataSource = _List.DataList
        dgvList.DataSource = _List.BindSource
    End Sub
    Private Sub LoadDetail()
        Dim sPrai As String() = New String() {"@MRowID", "@IsVIP"}
        ' The same stored procedure serves two purposes: @IsVIP 1 returns the VIP detail rows,
        ' while ItemList passes 0 to get the item choices.
        Dim sPrav As Object() = New Object() {lblMRowID.Text, 1}
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("RM_spOfferGift", sPrai, sPrav, True)
        dgvDetail.DataSource = dt
        ' Both the item list and the row locks depend on the current MRowID, so they are refreshed
        ' every time the detail grid reloads.
        ItemList()
        CellLock()
    End Sub
    Sub ItemList()
        Dim sPrai As String() = New String() {"@MRowID", "@IsVIP"}
        Dim sPrav As Object() = New Object() {lblMRowID.Text, 0}
        With cmbItemID
            .ColumnShow = 2
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True
            .SQLValueMember = "ItemID"
            .SQLSource = "RM_spOfferGift"
            .IsUseSP = True
            .ParaName = sPrai
            .ParaValue = sPrav
            .DataLoad()
        End With
    End Sub
    Private Sub CellLock()
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                ' VIPs already offered keep their Selected tick locked, so their state cannot be
                ' changed here.
                If CBool(.Item("IsOffered", i).Value) = True Then
                    .Item("Selected", i).ReadOnly = True
                Else
                    .Item("Selected", i).ReadOnly = False
                End If
            Next
        End With
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find()
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        LoadDetail()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub cmbItemID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbItemID.SelectedIndexChanged
        ' Copies the second column of the chosen combo row into the name box.
        txtItemName.Text = cmbItemID.ColValue(1)
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim dr As DataRow
        ' If JS_fErrorPro returns True for the item combo, nothing is copied and the dialog stays
        ' open.
        If JS_fErrorPro(cmbItemID, 2, "") = True Then
            Exit Sub
        End If
        ' Clearing first means each OK press replaces the caller's rows instead of adding to them.
        DataDetail.Rows.Clear()
        With dgvDetail
            Dim i As Integer
            For i = 0 To .RowCount - 1
                If Not .Item("Selected", i).Value Then Continue For
                dr = DataDetail.NewRow
                dr("VIPRowID") = .Item("VIPRowID", i).Value
                dr("VIPName") = .Item("VIPName", i).Value
                dr("VIPMobile") = .Item("VIPMobile", i).Value

                ' Every copied row receives the same item, unit and quantity from the one combo
                ' selection.
                dr("ItemID") = cmbItemID.ColValue("ItemID")
                dr("ItemName") = cmbItemID.ColValue("ItemName")

                dr("InvUMID") = cmbItemID.ColValue("InvUMID")
                dr("InvQty") = cmbItemID.ColValue("InvQty")

                DataDetail.Rows.Add(dr)
            Next
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
