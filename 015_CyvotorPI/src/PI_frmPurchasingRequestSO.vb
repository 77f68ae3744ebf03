' Loads purchasing-request detail rows calculated for the sales order ID typed in txtSOID, shows
' them in an editable grid with a filter, and saves the ticked rows through a stored procedure
' before closing with OK. Load sets up the grid. btnCalc fills _dt and binds it through bds to
' both the grid and JS_Fillter1. btnOK then calls Save, which reads the same _dt. The grid, the
' filter and Save all share _dt and bds, so Calc must run before OK has any rows to send.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.CZ.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common.AP_Code
Imports System.Data.SqlClient

Public Class PI_frmPurchasingRequestSO
    ''' <summary>
    ''' Holds the rows from the last calculation; DataLoad replaces it each time, and Save changes
    ''' the row states of this table.
    ''' </summary>
    Private _dt As DataTable = New DataTable
    Private bds As BindingSource = New BindingSource
    ''' <summary>
    ''' The grid does not generate its own columns; the "Selected" check column created here is the
    ''' flag that Save reads to decide which rows to send.
    ''' </summary>
    Private Sub GridF()
        Dim gridCol As JS_GridCol = New JS_GridCol("SOPR", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
            .CreateCheck("Selected")
        End With

        JS_Fillter1.DataGrid = dgvDetail
    End Sub
    '============================================================
    Private Sub Me_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Puts the cursor in the sales order box every time the dialog is activated, so the user
        ' can type an ID and press Calc.
        txtSOID.Focus()
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GridF()
    End Sub
    Private Sub DataLoad()
        ' Each call replaces the table, discarding any ticks made on earlier results. The new
        ' table is bound through bds so the grid and the filter share one source.
        _dt = JS_fReturnDataTable("PI_spPurchasingRequestDetail_SOCalc",
                                         {"@SOID"}, {txtSOID.Text}, True)
        bds.DataSource = _dt
        dgvDetail.DataSource = bds
        JS_Fillter1.BindSource = bds
    End Sub
    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        DataLoad()
    End Sub
#Region "Save ========================================================="
    Private Function Save() As Boolean
        Dim _ok As Boolean = False
        Dim conn As SqlConnection = New SqlConnection(Common.AP_Code.CNN())
        Try
            '------------------------------------------------------------------------
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Resets every row to Unchanged, so the loop below sets the row states from the tick
            ' alone. Unticked rows (Selected = 0) become Added and the rest become Modified.
            _dt.AcceptChanges()
            For i = 0 To _dt.Rows.Count - 1
                If (_dt.Rows(i).RowState = DataRowState.Deleted) Then
                    Continue For
                End If
                If _dt.Rows(i)("Selected") = 0 Then
                    _dt.Rows(i).SetAdded()
                Else
                    _dt.Rows(i).SetModified()
                End If
                _dt.Rows(i).EndEdit()
            Next
            '------------------------------------------------------------------------
            Dim cmd_Save As SqlCommand = New SqlCommand
            Dim cmd As SqlCommand = New SqlCommand
            Dim da As SqlDataAdapter = New SqlDataAdapter

            If (conn.State <> ConnectionState.Open) Then
                conn.Open()
            End If

            ' Columns named in the fourth argument (for example MItemID for @ItemID) are filled
            ' per row by the adapter, while AddWithValue parameters keep one fixed value for every
            ' row.
            da.InsertCommand = cmd_Save
            With da.InsertCommand
                .Connection = conn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "PI_spPurchasingRequestDetailTmp_Save"
                .Parameters.AddWithValue("@SRowID", JS_NewID)
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                .Parameters.AddWithValue("@PBMRowID", "")
                .Parameters.AddWithValue("@PBDRowID", "")

                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "MItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "MColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "MItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")

                .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")

                .Parameters.AddWithValue("@Remarks", "")
                .Parameters.AddWithValue("@iRow", 1)
                .Parameters.AddWithValue("@SessionID", RowID)
            End With

            ' The same procedure serves updates, so the Modified rows, which are the ticked ones,
            ' are the ones saved.
            da.UpdateCommand = da.InsertCommand
            ' GetChanges(Modified) leaves out the Added rows. With rows ticked 1, 0, 1, the
            ' procedure runs twice; with none ticked, dtModified is Nothing and nothing is sent.
            Dim dtModified As DataTable = _dt.GetChanges(DataRowState.Modified)
            If dtModified IsNot Nothing Then
                da.Update(dtModified)
            End If
            _ok = True
        Catch ex As Exception
            ' On any error the message is shown and False is returned, so btnOK leaves the dialog
            ' open.
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on failure, so the connection is always released.
            conn.Dispose()
        End Try
        Return _ok
    End Function
#End Region
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Refuses to save when the grid is empty, which is the case before Calc has been run.
        If (dgvDetail.RowCount <= 0) Then
            JS_sShowAlert("Không có gì để chọn cả.", "Thông báo")
            Exit Sub
        End If
        If (Save() = True) Then
            Me.DialogResult = DialogResult.OK
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
