' Three setup routines for this form's grids: the read-only document list, the editable item lines
' and the account lines. Each one sets the grid's options before calling CreatePanel, then fills
' the combo columns or builds the SQL filters. Item columns for price and discount can be locked
' depending on settings in _SI and the user's rights.
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.DataLoad

Partial Public Class SI_frmSellingItemCZ
    Inherits Libs.JS_Form

    Private Sub Grid()
        Dim jsColIndex As New Libs.JS_GridCol(Me.TransID, dgvList)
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

            ' The default row filter depends on _AP.OpenListID: "01" shows today's documents, "02"
            ' shows the current period, and any other value matches only an empty DocumentID.
            Select Case _AP.OpenListID
                Case "01"
                    .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02"
                    ' Single quotes are doubled so the period ID stays a single SQL literal, e.g.
                    ' A'B becomes 'A''B'.
                    .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else
                    .SQLNoRow = "(G.DocumentID='')"
            End Select
            ' This filter always limits the list to SI documents with IsST=0 and IsBill=1.
            .SQLException = "(S.IsST=0) AND (S.IsBill=1) AND (G.TransID='SI')"
            ' When iPri is above 1 (for example 2), the list is further limited to documents
            ' created by the current user.
            If iPri > 1 Then .SQLException += " AND (G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With


    End Sub

    Private Sub GridItem()
        dgvItem.Dock = DockStyle.Fill
        Dim jsColIndex As New Libs.JS_GridCol(Me.MenuID & "D", dgvItem)
        With dgvItem

            .AutoGenerateColumns = False

            .IsUseSearchBar = False
            .IsUseSummaryBar = True

            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With

        ' The grid bar works on dgvItem and uses RowID as its key column.
        JS_GridBar1.DataGrid = dgvItem
        JS_GridBar1.PKID = "RowID"

        Dim cmbItemID As Libs.JS_GridColComboEx = dgvItem.Columns("ItemID")
        JS_sItemList(cmbItemID, 11)

        Dim cmbStoreID As Libs.JS_GridColComboEx = dgvItem.Columns("StoreID")
        ' Only stores whose iStore is 0 or 5 through 9 are offered.
        JS_sCFStoreList(cmbStoreID, "(iStore IN (0,5,6,7,8,9))", False, True, True)

        Dim cmbVATID As Libs.JS_GridColComboEx = dgvItem.Columns("VATID")
        ' Only VAT entries with IsOutput=1 are listed.
        JS_sCFVATList(cmbVATID, "(IsOutput=1)", True)

        ' Price columns lock only when the price matrix and the price lock are both on, and the
        ' user is neither an admin nor CanAP; each locked header gets Tag "T".
        If _SI.IsPriceMatrixSI AndAlso _SI.IsLockedPrice AndAlso Not JS_IsAdmin AndAlso Not CanAP Then
            With dgvItem
                .Columns("InvUnit").ReadOnly = True : .Columns("InvUnit").HeaderCell.Tag = "T"

                .Columns("VolUnit").ReadOnly = True : .Columns("VolUnit").HeaderCell.Tag = "T"

                .Columns("OrglAmtBefDisc").ReadOnly = True : .Columns("OrglAmtBefDisc").HeaderCell.Tag = "T"
                .Columns("BaseAmtBefDisc").ReadOnly = True : .Columns("BaseAmtBefDisc").HeaderCell.Tag = "T"
            End With
        End If

        ' Discount columns follow the same rule, using the discount matrix and discount lock
        ' flags.
        If _SI.IsDiscMatrixSI AndAlso _SI.IsLockedDisc AndAlso Not JS_IsAdmin AndAlso Not CanAP Then
            With dgvItem
                .Columns("DiscPercent").ReadOnly = True : .Columns("DiscPercent").HeaderCell.Tag = "T"
                .Columns("OrglAmtDisc").ReadOnly = True : .Columns("OrglAmtDisc").HeaderCell.Tag = "T"
                .Columns("BaseAmtDisc").ReadOnly = True : .Columns("BaseAmtDisc").HeaderCell.Tag = "T"
            End With
        End If
    End Sub

    Private Sub GridAcct()
        Dim jsColIndex As New Libs.JS_GridCol(Me.TransID & "A", dgvAcct)
        With dgvAcct
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True

            .ReadOnly = False

            .EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With

        ' All four account combos load the full account list with no filter and the same options.
        Dim cmbInvAcctID As Libs.JS_GridColComboEx = dgvAcct.Columns("InvAcctID")
        JS_sCFAccountList(cmbInvAcctID, "", True, True)

        Dim cmbCostAcctID As Libs.JS_GridColComboEx = dgvAcct.Columns("CostAcctID")
        JS_sCFAccountList(cmbCostAcctID, "", True, True)

        Dim cmbSaleAcctID As Libs.JS_GridColComboEx = dgvAcct.Columns("SaleAcctID")
        JS_sCFAccountList(cmbSaleAcctID, "", True, True)

        Dim cmbDiscAcctID As Libs.JS_GridColComboEx = dgvAcct.Columns("DiscAcctID")
        JS_sCFAccountList(cmbDiscAcctID, "", True, True)
    End Sub

End Class
