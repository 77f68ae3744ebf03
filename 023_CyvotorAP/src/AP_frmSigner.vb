' Loads signer rows from a stored procedure into a grid, lets the user edit cells in place, and
' writes the rows back through one save procedure. Load and Undo both call DataLoad, which
' replaces the shared _dt and rebinds the grid, so pending edits are discarded. The Save handler
' reloads only when Save reports success.
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs

Public Class AP_frmSigner
    Private _dt As New DataTable
    ''' <summary>
    ''' Sets up the grid for bound, in-place editing with adding and deleting turned off, so the
    ''' grid's rows come only from the load procedure.
    ''' </summary>
    Private Sub Grid()
        Dim src As New JS_GridCol(Me.MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
            .IsHideZero = False
        End With
    End Sub
    ''' <summary>
    ''' Replaces _dt with a fresh result set and rebinds the grid, so any unsaved edits are lost.
    ''' </summary>
    Private Sub DataLoad()
        _dt = JS_fReturnDataTable(CmdLoad, True)

        dgvList.DataSource = _dt
        Me.Status = 1I
    End Sub
    Private Const CmdLoad = "AP_spSigner_Load"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        DataLoad()
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Me.Status = 3
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Save() Then DataLoad()
    End Sub
    ''' <summary>
    ''' Reapplies the no-add, no-delete rule after each status change.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToDeleteRows = False
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub
    ''' <summary>
    ''' Returns True when the adapter call finishes without an exception, even when there is nothing
    ''' to send. On error it shows the message and returns False, which leaves the edited grid in
    ''' place.
    ''' </summary>
    Private Function Save() As Boolean
        Dim rReturn As Boolean = False
        Dim cmdInsert As New SqlCommand
        Dim cmdUpdate As New SqlCommand

        Dim conn As New SqlConnection(AP_Code.CNN())
        Dim adp As New SqlDataAdapter

        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Int32 = 0 To _dt.Rows.Count - 1
            If _dt.Rows(i).RowState = DataRowState.Deleted Then
            Else
                ' Marking unchanged rows as Added means every row that is not deleted is sent,
                ' whether or not it was edited. Rows that are already Added or Modified keep their
                ' state.
                If _dt.Rows(i).RowState = DataRowState.Unchanged Then _dt.Rows(i).SetAdded()
                _dt.Rows(i).EndEdit()
            End If
        Next
        'Update Data
        Try
            If Not conn.State = ConnectionState.Open Then conn.Open()
            adp.InsertCommand = cmdInsert
            With adp.InsertCommand
                .Connection = conn
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure

                .Parameters.Clear()
                .CommandText = "AP_spSigner_Save"
                .Parameters.Add("@RowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@BranchID", SqlDbType.VarChar, 50, "BranchID")
                .Parameters.Add("@Director", SqlDbType.NVarChar, 100, "Director")
                .Parameters.Add("@Chief", SqlDbType.NVarChar, 100, "Chief")
                .Parameters.Add("@Cashier", SqlDbType.NVarChar, 100, "Cashier")
                .Parameters.Add("@Payer", SqlDbType.NVarChar, 100, "Payer")
                .Parameters.Add("@Payee", SqlDbType.NVarChar, 100, "Payee")
                .Parameters.Add("@Stockman", SqlDbType.NVarChar, 100, "Stockman")
                .Parameters.Add("@QC", SqlDbType.NVarChar, 100, "QC")
                .Parameters.Add("@Shipper", SqlDbType.NVarChar, 100, "Shipper")
                .Parameters.Add("@Receiver", SqlDbType.NVarChar, 100, "Receiver")
                .Parameters.Add("@Creator", SqlDbType.NVarChar, 100, "Creator")
                .Parameters.Add("@DevAddress", SqlDbType.NVarChar, 250, "DevAddress")
            End With
            ' Added rows and modified rows both reach the same procedure with the same parameters.
            adp.UpdateCommand = adp.InsertCommand

            Dim Changes As DataTable

            ' Only Added and Modified rows are copied. After the loop above, that is every row
            ' that is not deleted.
            Changes = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not Changes Is Nothing Then
                adp.Update(Changes)
            End If
            rReturn = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            conn.Close()
        End Try
        Return rReturn
    End Function
End Class
