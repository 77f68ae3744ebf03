' Edits a table of per-user retail setup rows in a grid and writes it back through stored
' procedures. On load, Grid fills the drop-down list of each lookup column, and DataLoad then
' fetches rows from RM_spSetup_Load into the shared _dt, binds it to dgvList and sets View status.
' Edit switches the status, Undo reloads, and Save calls SaveDetail, reloading only when it
' returns True. SaveDetail sends every non-deleted row of _dt to RM_spSetup_Save, not just the
' edited ones.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data

Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.DataLoad
Imports Cyvotor.Libs.ComboCF

Imports Cyvotor.SI.Funs

Public Class RM_frmSetup
    ''' <summary>
    ''' _dt is replaced on each load and is the grid's data source, so SaveDetail reads exactly the
    ''' rows the user edited.
    ''' </summary>
    Dim _dt As New DataTable
    Private Sub Grid()
        Dim objJS_GridCol As New JS_GridCol(Me.MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
        End With
        '
        Dim objLocationList, objStoreList, objCashAcctList, objJobList As JS_GridColComboEx
        Dim objCFPRTypeList As JS_GridColComboEx
        '
        objCashAcctList = CType(dgvList.Columns("RetailID"), JS_GridColComboEx)
        RM_sRetailList(objCashAcctList)
        '
        'KHÁCH HÀNG
        '
        objCashAcctList = CType(Me.dgvList.Columns("ObjectID"), JS_GridColComboEx)
        JS_sObjectList(objCashAcctList, 2, 1)
        '
        'Nhân viên bán hàng
        '
        objCashAcctList = CType(Me.dgvList.Columns("SalemanID"), JS_GridColComboEx)
        JS_sObjectList(objCashAcctList, 2, 3)
        '
        'Tiền tệ
        '
        objCashAcctList = CType(Me.dgvList.Columns("CashAcctID"), JS_GridColComboEx)
        ' The filter is a text expression; this one keeps only accounts whose AccountID starts
        ' with 111.
        JS_sCFAccountList(objCashAcctList, "(AccountID LIKE '111%')")
        '
        'Nhóm phiếu
        '
        objCFPRTypeList = CType(Me.dgvList.Columns("PRTypeID"), JS_GridColComboEx)
        JS_sCFPRTypeList(objCFPRTypeList, "(iPRType=1)")
        '
        'Vụ việc
        '
        objJobList = CType(Me.dgvList.Columns("JobID"), JS_GridColComboEx)
        JS_sCFJobList(objJobList, "")
        '
        'Kho 
        '
        objStoreList = CType(Me.dgvList.Columns("StoreID"), JS_GridColComboEx)
        JS_sCFStoreList(objStoreList, "(iStore IN (0,5,6,7,9))", False)

        '
        'Vị trí
        '
        objLocationList = CType(Me.dgvList.Columns("LocationID"), JS_GridColComboEx)
        JS_sCFLocationList(objLocationList, "")
    End Sub
    '
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Grid runs before DataLoad so the combo columns already hold their lists when rows are
        ' bound.
        Grid()
        '
        DataLoad()
    End Sub
    Private Sub DataLoad()
        ' The literal '%' is sent as @UserID instead of a single user's ID.
        _dt = JS_fReturnDataTable("RM_spSetup_Load", New String() {"@UserID"}, New Object() {"%"}, True)
        '
        dgvList.DataSource = _dt
        Me.Status = JS_eStatus.View
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Me.Status = JS_eStatus.Edit
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reloading discards all unsaved edits and resets every row state to Unchanged.
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' On failure the grid is not reloaded, so the user's edits stay for another try.
        If SaveDetail Then
            DataLoad()
        End If
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Whatever the new status, adding and deleting rows stay off, so only rows from the load
        ' can change.
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToDeleteRows = False
    End Sub
#Region "Save Data"
    Private Function SaveDetail() As Boolean
        Dim mReturn As Boolean = False
        '
        Dim objInsert As New SqlClient.SqlCommand
        Dim objUpdate As New SqlClient.SqlCommand
        Dim objCnn As New SqlClient.SqlConnection(AP_Code.CNN)
        '
        Dim objAdapter As New SqlClient.SqlDataAdapter
        '
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        '
        For i As Int32 = 0 To _dt.Rows.Count - 1
            ' Deleted rows are skipped; the adapter gets no DeleteCommand.
            If _dt.Rows(i).RowState = DataRowState.Deleted Then
            Else
                If _dt.Rows(i).RowState = DataRowState.Unchanged Then
                    ' SetAdded only works on Unchanged rows, hence the check. With three rows, one
                    ' edited and two untouched, the two become Added and the edited one stays
                    ' Modified, so all three reach the save procedure.
                    _dt.Rows(i).SetAdded()
                End If
                _dt.Rows(i).EndEdit()
            End If
        Next
        '
        Try
            If objCnn.State <> ConnectionState.Open Then
                objCnn.Open()
            End If
            '
            objAdapter.InsertCommand = objInsert
            '
            With objAdapter.InsertCommand
                .Connection = objCnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                '
                .CommandText = "RM_spSetup_Save"
                '
                .Parameters.Add("@UserID", SqlDbType.VarChar, 20, "UserID")
                .Parameters.Add("@RetailID", SqlDbType.VarChar, 20, "RetailID")
                .Parameters.Add("@ObjectID", SqlDbType.VarChar, 20, "ObjectID")
                .Parameters.Add("@SalemanID", SqlDbType.VarChar, 20, "SalemanID")
                .Parameters.Add("@CashAcctID", SqlDbType.VarChar, 20, "CashAcctID")
                .Parameters.Add("@PRTypeID", SqlDbType.VarChar, 20, "PRTypeID")
                .Parameters.Add("@JobID", SqlDbType.VarChar, 20, "JobID")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 20, "StoreID")
                .Parameters.Add("@LocationID", SqlDbType.VarChar, 20, "LocationID")
                .Parameters.Add("@IsPriceMatrix", SqlDbType.Bit, 20, "IsPriceMatrix")
                .Parameters.Add("@IsLockedPrice", SqlDbType.Bit, 20, "IsLockedPrice")
                .Parameters.Add("@IsAllowLessZero", SqlDbType.Bit, 20, "IsAllowLessZero")
                .Parameters.Add("@InvForm", SqlDbType.VarChar, 20, "InvForm")
                .Parameters.Add("@InvCode", SqlDbType.VarChar, 20, "InvCode")
                .Parameters.Add("@InvSeri", SqlDbType.VarChar, 20, "InvSeri")
                .Parameters.Add("@MemoVN", SqlDbType.NVarChar, 250, "MemoVN")
            End With
            '
            objAdapter.UpdateCommand = objAdapter.InsertCommand
            '
            Dim objDataTable As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            '
            If objDataTable Is Nothing = False Then
                ' Added rows use InsertCommand and Modified rows UpdateCommand, the same
                ' procedure, so each row makes one call. GetChanges returns Nothing when no row
                ' qualifies.
                objAdapter.Update(objDataTable)
            End If
            '
            mReturn = True
        Catch ex As Exception
            ' mReturn stays False, so the caller skips the reload.
            JS_sErrShow(ex.Message(), "Thông báo lỗi ...")
        Finally
            ' Disposing in Finally closes the connection on success and on failure.
            objCnn.Dispose()

        End Try
        '
        Return mReturn
    End Function
#End Region
End Class
