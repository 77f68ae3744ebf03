' Sets up the two grids of the selling-item form: a read-only list grid whose row filter depends
' on the _AP open-list setting and the user's iPri level, and an editable detail grid with lookup
' combo columns. In the detail grid, price and discount columns are locked from the _SI settings
' unless the user is an admin or CanAP holds. Each grid gets its flags before CreatePanel is
' called.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.DataLoad
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.Libs.GridCF

Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Cyvotor.FR.Reports.SUPER
Imports Cyvotor.FR.AP

Partial Public Class SI_frmSellingItem
    Inherits Cyvotor.Libs.JS_Form

#Region " Const/Var "
#End Region

#Region " Methods "
    ''' <summary>
    ''' Grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Grid()
        'Grid Colum----------------
        Dim G As New JS_GridCol(MenuID, dgvList)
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
            ' "01" limits the list to today's document date and "02" to the current period; any
            ' other value uses a condition on an empty DocumentID.
            Select Case _AP.OpenListID
                Case "01" '-Ngày làm việc hiện tại
                    .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02" '-Kỳ đang làm việc
                    ' Single quotes are doubled so the period stays one SQL literal; for example,
                    ' O'1 becomes (G.PeriodID='O''1').
                    .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else
                    .SQLNoRow = "(G.DocumentID='')"
            End Select
            ' This base condition keeps only rows with S.IsST=0 and TransID 'SI'. The user filter
            ' below is added to it with AND.
            .SQLException = "(S.IsST=0) AND (G.TransID='SI')"

            ' With iPri greater than 1, the list also keeps only rows whose CreatorID is the
            ' current user, with quotes escaped the same way.
            If iPri > 1 Then
                .SQLException = .SQLException & " AND (G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
            End If
        End With
    End Sub
    ''' <summary>
    ''' GridDetail
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GridDetail()
        'Grid Colum----------------
        Dim G As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With


        ' Each combo column is fetched by name and cast, so the grid must already have columns
        ' with these names of type JS_GridColComboEx.
        Dim ColItemID As JS_GridColComboEx = CType(dgvDetail.Columns("ItemID"), JS_GridColComboEx)
        JS_sItemList(ColItemID, 2)
        Dim ColColorID As JS_GridColComboEx = CType(dgvDetail.Columns("ColorID"), JS_GridColComboEx)
        JS_sCFColorList(ColColorID, "", True)
        Dim ColStoreID As JS_GridColComboEx = CType(dgvDetail.Columns("StoreID"), JS_GridColComboEx)
        ' The store list is limited to iStore values 0 and 5 through 9.
        JS_sCFStoreList(ColStoreID, "(iStore IN (0,5,6,7,8,9))", False, True, True)
        Dim ColVATID As JS_GridColComboEx = CType(dgvDetail.Columns("VATID"), JS_GridColComboEx)
        JS_sCFVATList(ColVATID, "(IsOutput=1)", True)
        ' Quantity and amount-before-discount columns are locked only when all four conditions
        ' hold. Admins and CanAP users can still edit them.
        If _SI.IsPriceMatrixSI AndAlso _SI.IsLockedPrice AndAlso _
                Not JS_IsAdmin AndAlso Not CanAP Then
            dgvDetail.Columns("InvUnit").ReadOnly = True
            dgvDetail.Columns("InvUnit").HeaderCell.Tag = "T"
            dgvDetail.Columns("VolUnit").ReadOnly = True
            dgvDetail.Columns("VolUnit").HeaderCell.Tag = "T"
            dgvDetail.Columns("OrglAmtBefDisc").ReadOnly = True
            dgvDetail.Columns("OrglAmtBefDisc").HeaderCell.Tag = "T"
            dgvDetail.Columns("BaseAmtBefDisc").ReadOnly = True
            dgvDetail.Columns("BaseAmtBefDisc").HeaderCell.Tag = "T"
        End If

        ' Discount columns are locked by the same rule, using the discount-matrix and
        ' locked-discount settings.
        If _SI.IsDiscMatrixSI AndAlso _SI.IsLockedDisc AndAlso _
                Not JS_IsAdmin AndAlso Not CanAP Then
            dgvDetail.Columns("DiscPercent").ReadOnly = True
            dgvDetail.Columns("DiscPercent").HeaderCell.Tag = "T"
            dgvDetail.Columns("OrglAmtDisc").ReadOnly = True
            dgvDetail.Columns("OrglAmtDisc").HeaderCell.Tag = "T"
            dgvDetail.Columns("BaseAmtDisc").ReadOnly = True
            dgvDetail.Columns("BaseAmtDisc").HeaderCell.Tag = "T"
        End If

    End Sub
#End Region

End Class
