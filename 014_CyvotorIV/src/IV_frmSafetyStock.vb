Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
''' <summary>
''' Tồn kho an toàn (ISS): the minimum and maximum stock of each item in each store, which the
''' safety stock report (IVX15) compares with the balances.
''' </summary>
Public Class IV_frmSafetyStock
    ''' <summary>
    ''' The grid is bound straight to this table, so edits land in its rows, and SaveClick reads
    ''' them from here.
    ''' </summary>
    Private _dt As New DataTable

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _Col As New JS_GridCol(MenuID, dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
        End With
        ' Lookups for the item and store combo columns are filled before the first DataLoad.
        JS_sItemList(CType(dgvDetail.Columns("ItemID"), JS_GridColComboEx), 4)
        ComboCF.JS_sCFStoreList(CType(dgvDetail.Columns("StoreID"), JS_GridColComboEx), "", True, False, True)
        DataLoad()
    End Sub

    ''' <summary>
    ''' This returns the screen to view mode: it reloads from the database, makes the grid read-only
    ''' without a new-row line, and sets Status to 1. Load, Undo and a successful save all end here.
    ''' </summary>
    Private Sub DataLoad()
        _dt = Data.JS_fReturnDataTable("IV_spSafetyStock_Load", True)
        dgvDetail.DataSource = _dt
        dgvDetail.ReadOnly = True
        dgvDetail.AllowUserToAddRows = False
        Status = 1
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 is edit mode. The grid becomes editable and offers a new-row line.
        Status = 3
        dgvDetail.ReadOnly = False
        dgvDetail.AllowUserToAddRows = True
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo discards all unsaved edits by reloading the stored list.
        DataLoad()
    End Sub

    ''' <summary>
    ''' Every line is staged under a new session and the save replaces the stored list with it.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' CommitEdit pushes the cell being edited into its row, so the loop below sees it.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ' A new RowID keys this save's staged lines, and the same value is passed to
        ' IV_spSafetyStock_Save.
        RowID = JS_NewID()
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            For Each dr As DataRow In _dt.Rows
                ' RowState is tested first because reading a field of a Deleted row throws, and
                ' OrElse skips the second test. Lines with no item are skipped too.
                If dr.RowState = DataRowState.Deleted OrElse Funs.JS_fIsNull(dr("ItemID"), "").Equals("") Then Continue For
                Using cmd As New SqlCommand("IV_spSafetyStockTmp_Save", cnn)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("@ItemID", dr("ItemID"))
                    ' A missing store is sent as an empty string, and missing minimum or maximum
                    ' quantities as 0.
                    cmd.Parameters.AddWithValue("@StoreID", Funs.JS_fIsNull(dr("StoreID"), ""))
                    cmd.Parameters.AddWithValue("@InvQtyMin", Funs.JS_fIsNull(dr("InvQtyMin"), 0))
                    cmd.Parameters.AddWithValue("@InvQtyMax", Funs.JS_fIsNull(dr("InvQtyMax"), 0))
                    cmd.Parameters.AddWithValue("@SessionID", RowID)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            ' This final call runs once, after every line has been staged.
            Using cmd As New SqlCommand("IV_spSafetyStock_Save", cnn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.AddWithValue("@SessionID", RowID)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            ' On error, the method leaves before the audit log and reload, so the user's edits
            ' stay on screen in edit mode.
            Exit Sub
        Finally
            cnn.Close()
        End Try
        Subs.JS_sAuditLog(MenuID, "Edit", "", 0)
        ' Reloading after a successful save puts the screen back in view mode with the stored
        ' values.
        DataLoad()
    End Sub
End Class
