' Sets up the four grids of the processing-finished form: the document list dgvList and the detail
' grids dgvF, dgvS and dgvM. Each method first creates a JS_GridCol keyed by a menu ID and the
' grid, then sets grid options and calls CreatePanel. The detail grids then fill their combo
' columns through ComboCF with filter text. Grid builds the list's filter clauses from
' _AP.OpenListID and iPri, while GridF and GridS also bind a grid bar keyed on RowID.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class OM_frmProcessingFinished
    Inherits Cyvotor.Libs.JS_Form

#Region "Define"
#End Region
#Region "Grid"
    Private Sub Grid()
        'Check col permit
        Dim acs As New JS_GridCol(MenuID, dgvList)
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
            ' SQLNoRow is chosen by OpenListID: "01" matches today's DocumentDate, "02" matches
            ' the current _AP.PeriodID, and any other value matches an empty DocumentID. Values
            ' are joined straight into the clause, so OpenListID "02" with period P gives
            ' "(G.PeriodID='P')".
            Select Case _AP.OpenListID
                Case "01" 'Theo ngày
                    .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02" 'Theo ky
                    .SQLNoRow = "(G.PeriodID='" & _AP.PeriodID & "')"
                Case Else 'all
                    .SQLNoRow = "(G.DocumentID='')"
            End Select
            ' SQLException is always reset to the TransID 'OF' clause first, so the creator clause
            ' below appends to it rather than to an older value.
            .SQLException = "(G.TransID='OF')"
            ' When iPri is 2 or more, the result is "(G.TransID='OF') AND
            ' (G.CreatorID='<JS_UserID>')". Otherwise it stays the TransID clause alone.
            If iPri > 1 Then
                .SQLException &= " AND (G.CreatorID='" & JS_UserID & "')"
            End If
        End With
    End Sub
    Private Sub GridF()
        dgvF.Dock = DockStyle.Fill
        'Grid detail
        Dim acs As New JS_GridCol(MenuID & "F", dgvF)
        With dgvF
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        'Combobox
        Dim cboObjStore As JS_GridColComboEx
        Dim cboObjInvAcct As JS_GridColComboEx
        Dim cboObjOffAcct As JS_GridColComboEx
        Dim cboObjExpAcct As JS_GridColComboEx
        Dim cboObjVAT As JS_GridColComboEx

        ' The store list keeps iStore 0, 6 and 7 here, while GridM keeps only iStore 2.
        cboObjStore = dgvF.Columns("StoreID") : ComboCF.JS_sCFStoreList(cboObjStore, "(iStore IN (0,6,7))", False, True, True)
        cboObjInvAcct = dgvF.Columns("InvAcctID") : ComboCF.JS_sCFAccountList(cboObjInvAcct, "(IsInv=1)", True, True)
        ' Offset accounts here must start with 154. GridM instead fills OffAcctID with accounts
        ' starting with 62, the prefix these grids use for ExpAcctID.
        cboObjOffAcct = dgvF.Columns("OffAcctID") : ComboCF.JS_sCFAccountList(cboObjOffAcct, "(AccountID LIKE '154%')", True, True)
        cboObjExpAcct = dgvF.Columns("ExpAcctID") : ComboCF.JS_sCFAccountList(cboObjExpAcct, "(AccountID LIKE '62%')", True, True)
        cboObjVAT = dgvF.Columns("VATID") : ComboCF.JS_sCFVATList(cboObjVAT, "((IsAftVAT=0) AND (IsOutput=0))", True)

        ' The bar is linked to dgvF with RowID as its key column.
        JS_GridBarF.DataGrid = dgvF
        JS_GridBarF.PKID = "RowID"
    End Sub
    Private Sub GridS()
        dgvS.Dock = DockStyle.Fill
        'Grid detail
        Dim acs As New JS_GridCol(MenuID & "F", dgvS)
        With dgvS
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        'Combobox
        Dim cboObjStore As JS_GridColComboEx
        Dim cboObjInvAcct As JS_GridColComboEx
        Dim cboObjOffAcct As JS_GridColComboEx
        Dim cboObjExpAcct As JS_GridColComboEx
        Dim cboObjVAT As JS_GridColComboEx

        cboObjStore = dgvS.Columns("StoreID") : ComboCF.JS_sCFStoreList(cboObjStore, "(iStore IN (0,6,7))", False, True, True)
        cboObjInvAcct = dgvS.Columns("InvAcctID") : ComboCF.JS_sCFAccountList(cboObjInvAcct, "(IsInv=1)", True, True)
        cboObjOffAcct = dgvS.Columns("OffAcctID") : ComboCF.JS_sCFAccountList(cboObjOffAcct, "(AccountID LIKE '154%')", True, True)
        cboObjExpAcct = dgvS.Columns("ExpAcctID") : ComboCF.JS_sCFAccountList(cboObjExpAcct, "(AccountID LIKE '62%')", True, True)
        cboObjVAT = dgvS.Columns("VATID") : ComboCF.JS_sCFVATList(cboObjVAT, "((IsAftVAT=0) AND (IsOutput=0))", True)

        JS_GridBarS.DataGrid = dgvS
        JS_GridBarS.PKID = "RowID"
    End Sub
    Private Sub GridM()
        Dim acs As New JS_GridCol(MenuID & "M", dgvM)
        With dgvM
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
            ' If _OM.IsAllowOFQtyEditM is False, InvQty, VolQty and Factor are made read-only and
            ' their header cells are tagged "T". Otherwise they stay editable under the grid-wide
            ' ReadOnly = False.
            If _OM.IsAllowOFQtyEditM = False Then
                .Columns("InvQty").ReadOnly = True
                .Columns("VolQty").ReadOnly = True
                .Columns("Factor").ReadOnly = True

                .Columns("InvQty").HeaderCell.Tag = "T"
                .Columns("VolQty").HeaderCell.Tag = "T"
                .Columns("Factor").HeaderCell.Tag = "T"
            End If
        End With
        'Combobox
        Dim cboObjStore As JS_GridColComboEx
        Dim cboObjInvAcct As JS_GridColComboEx
        Dim cboObjOffAcct As JS_GridColComboEx

        ' dgvM fills only three combo columns and has no ExpAcctID or VATID setup.
        cboObjStore = dgvM.Columns("StoreID") : ComboCF.JS_sCFStoreList(cboObjStore, "(iStore IN (2))", False, True, True)
        cboObjInvAcct = dgvM.Columns("InvAcctID") : ComboCF.JS_sCFAccountList(cboObjInvAcct, "(IsInv=1)", True, True)
        cboObjOffAcct = dgvM.Columns("OffAcctID") : ComboCF.JS_sCFAccountList(cboObjOffAcct, "(AccountID LIKE '62%')", True, True)
    End Sub
#End Region
End Class
