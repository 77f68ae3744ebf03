' Sets up the two grids of the selling-item form. Grid prepares a read-only list of RI documents
' whose default filter depends on the opening option. GridDetail prepares an editable detail grid
' whose combo columns are filled with items, output VAT codes, stores and accounts. Each method
' builds a JS_GridCol from a menu key before setting grid flags and calling CreatePanel.
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common

Partial Public Class RM_frmSellingItem
    Inherits Cyvotor.Libs.JS_Form

#Region "List"
    Private Sub Grid()
        Dim Obj As New Libs.JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False : .AllowUserToDeleteRows = False : .IsUsedID = True : .IsUseAdvMenu = True
            .IsUseSearchBar = True : .IsUseSummaryBar = False : .ReadOnly = True
            .CreatePanel()
            'Điều kiện
            Select Case _AP.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today()) & ")"  'Hôm nay
                Case "02" 'Kỳ kế toán
                    ' Quotes in PeriodID are doubled so the value stays inside the SQL literal,
                    ' e.g. O'1 becomes 'O''1'.
                    .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"    'Du lieu ky ke toan
                ' Any other opening option filters on an empty DocumentID.
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select
            .SQLException = "(S.IsST=0) AND (G.TransID='RI')"
            ' Users with iPri above 1 see only documents they created; the user ID is escaped the
            ' same way.
            If Me.iPri > 1 Then .SQLException = .SQLException & " AND (G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With
    End Sub
#End Region

#Region "Detail"
    Private Sub GridDetail()
        ' The "D" suffix gives the detail grid its own column key, separate from the list grid's
        ' MenuID.
        Dim Obj As New Libs.JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False : .IsUseSearchBar = False : .IsUseSummaryBar = True : .ReadOnly = False : .EnterMode = Libs.JS_Grid.EnterModeValue.MoveBack
            .CreatePanel()
        End With
        Dim cboItemID As Libs.JS_GridColComboEx = dgvDetail.Columns!ItemID : Libs.DataLoad.JS_sItemList(cboItemID, 2)
        Dim cboVATID As Libs.JS_GridColComboEx = dgvDetail.Columns!VATID : Libs.ComboCF.JS_sCFVATList(cboVATID, "(IsOutput=1)", True)

        Dim cboStoreID As Libs.JS_GridColComboEx = dgvDetail.Columns!StoreID : Libs.ComboCF.JS_sCFStoreList(cboStoreID, "(iStore IN (0,5,6,7,9))", False, True, True)
        Dim cboCostAcctID As Libs.JS_GridColComboEx = dgvDetail.Columns!CostAcctID : Libs.ComboCF.JS_sCFAccountList(cboCostAcctID, "", True, True)
        Dim cboSaleAcctID As Libs.JS_GridColComboEx = dgvDetail.Columns!SaleAcctID : Libs.ComboCF.JS_sCFAccountList(cboSaleAcctID, "", True, True)
        Dim cboDiscAcctID As Libs.JS_GridColComboEx = dgvDetail.Columns!DiscAcctID : Libs.ComboCF.JS_sCFAccountList(cboDiscAcctID, "", True, True)

        ' Only non-admins are locked out of editing the price columns, and only when both the
        ' price-matrix and locked-price settings are on.
        If _RM.IsPriceMatrix AndAlso _RM.IsLockedPrice AndAlso Not JS_IsAdmin Then
            With dgvDetail
                'KENH MA TRAN GIA --> KHONG DC SUA DON GIA
                .Columns!InvUnit.ReadOnly = True : .Columns!InvUnit.HeaderCell.Tag = "T"
                .Columns!BaseAmtBefDisc.ReadOnly = True : .Columns!BaseAmtBefDisc.HeaderCell.Tag = "T"
            End With ' KIEM TRA DONG LISTPRICE --> KHONG DUOC SUA TAY DON GIA TREN LUOI
        End If
    End Sub
#End Region

End Class
