' Sets up the three grids of the selling-return form: a read-only document list, an editable
' detail grid and an editable account grid. Each method builds its column definitions from MenuID
' (with "D" or "A" added for the detail and account grids), sets grid options and calls
' CreatePanel. The detail and account methods then fill their combo columns with lookup lists.
Imports Cyvotor.Libs

Partial Public Class SI_frmSellingReturn
    Inherits Cyvotor.Libs.JS_Form

    Private Sub Grid()
        Dim q As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True

            .CreatePanel()

            ' The list's default row filter depends on _AP.OpenListID: "01" limits rows to today's
            ' document date, "02" to the current period, and any other value applies a DocumentID
            ' filter.
            Select Case _AP.OpenListID
                Case "01"
                    .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02"
                    ' Single quotes are doubled so the period ID can sit inside the SQL string
                    ' literal.
                    .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else
                    .SQLNoRow = "(G.DocumentID='')"
            End Select
            .SQLException = "(S.IsST=1)"
            ' When iPri is above 1, the IsST condition gets an extra AND clause that limits the
            ' list to documents created by the current user.
            If iPri > 1 Then .SQLException += " AND (G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridDetail()
        Dim qD As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.None
            .CreatePanel()
        End With

        Dim qItemID As JS_GridColComboEx
        ' Combo columns are found by name and cast to JS_GridColComboEx. The store list is
        ' restricted by the iStore filter, and the VAT list to rows with IsOutput=1.
        qItemID = dgvDetail.Columns("ItemID") : DataLoad.JS_sItemList(qItemID, 2)
        Dim qColorID As JS_GridColComboEx = dgvDetail.Columns("ColorID") : ComboCF.JS_sCFColorList(qColorID, "", True)
        Dim qStoreID As JS_GridColComboEx = dgvDetail.Columns("StoreID") : ComboCF.JS_sCFStoreList(qStoreID, "(iStore IN (0,5,6,7,8,9))", False, True, True)
        Dim VATID As JS_GridColComboEx = dgvDetail.Columns("VATID") : ComboCF.JS_sCFVATList(VATID, "(IsOutput=1)", True)
    End Sub

    Private Sub GridAcct()
        Dim qAcct As New JS_GridCol(MenuID & "A", dgvAcct)
        With dgvAcct
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.None

            .CreatePanel()

        End With
        ' All four account columns get the same account list, with the same arguments.
        Dim InvAcctID As JS_GridColComboEx = dgvAcct.Columns("InvAcctID") : ComboCF.JS_sCFAccountList(InvAcctID, "", True, True)
        Dim CostAcctID As JS_GridColComboEx = dgvAcct.Columns("CostAcctID") : ComboCF.JS_sCFAccountList(CostAcctID, "", True, True)
        Dim SaleAcctID As JS_GridColComboEx = dgvAcct.Columns("SaleAcctID") : ComboCF.JS_sCFAccountList(SaleAcctID, "", True, True)
        Dim DiscAcctID As JS_GridColComboEx = dgvAcct.Columns("DiscAcctID") : ComboCF.JS_sCFAccountList(DiscAcctID, "", True, True)
    End Sub

End Class
