' Loads the detail lines computed for a sales order, lets the user adjust quantities and a
' percentage in the grid, and writes the ticked lines to a temporary purchasing-order table.
' Pressing Calc runs DataLoad, which replaces _dt with the stored procedure's result and binds it
' through bds to the grid and the filter control. Edits to BakPer, InvQty or VolQty pass through
' dgvDetail_CellValueChanged into Calc, guarded by _IsCalculating. Pressing OK assigns a new RowID
' and then calls Save, and the dialog closes with OK only when Save succeeds.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.Libs.JS_Grid

Public Class PI_frmPurchasingOrderSO
    ''' <summary>
    ''' Replaced on every DataLoad. Save marks and sends rows from this table.
    ''' </summary>
    Dim _dt As New DataTable
    ''' <summary>
    ''' The same instance is kept across loads, and only its DataSource changes.
    ''' </summary>
    Dim bds As New BindingSource
    Dim _AP As New Libs.JS_APSetup
    ''' <summary>
    ''' True while Calc writes cells, so the CellValueChanged events those writes raise are ignored.
    ''' </summary>
    Dim _IsCalculating As Boolean

#Region "FUNTIONS"
    ''' <summary>
    ''' Runs once from Me_Load, before any data is bound. It sets the grid to be editable with a
    ''' summary bar, turns off column generation and makes Enter move to the next cell.
    ''' </summary>
    Private Sub GridF()
        Dim objCol As New JS_GridCol("SOPO", dgvDetail)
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


    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtSOID.Focus()
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GridF()
    End Sub
   
    Private Sub DataLoad()
        ' The typed text is passed as @SOID unchanged, so an empty box still calls the procedure.
        _dt = Data.JS_fReturnDataTable("PI_spPurchasingOrderDetail_SOCalc", {"@SOID"}, New Object() {txtSOID.Text}, True)
        bds.DataSource = _dt
        dgvDetail.DataSource = bds
        JS_Fillter1.BindSource = bds
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        DataLoad()
    End Sub

    Private Function Save() As Boolean
        Dim cmd As New SqlCommand
        Dim cmd1 As New SqlCommand
        Dim sqlCnn As New SqlConnection(Libs.Common.AP_Code.CNN)
        Dim da As New SqlDataAdapter
        Save = False

        Try
            ' Pushes any cell still being edited into _dt, so a tick made just before OK is
            ' counted.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Every row is now Unchanged, which SetAdded and SetModified below require.
            _dt.AcceptChanges()
            For i As Int32 = 0 To _dt.Rows.Count - 1
                If _dt.Rows(i).RowState = DataRowState.Deleted Then Continue For
                ' Rows with Selected 0 become Added and all others Modified. Only Modified rows
                ' are fetched below, so unticked rows are never sent.
                If _dt.Rows(i).Item("Selected") = 0 Then
                    _dt.Rows(i).SetAdded()
                Else
                    _dt.Rows(i).SetModified()
                End If
                _dt.Rows(i).EndEdit()
            Next

            If Not sqlCnn.State = ConnectionState.Open Then sqlCnn.Open()
            da.InsertCommand = cmd
            With da.InsertCommand
                .Connection = sqlCnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "PI_spPurchasingOrderDetailTmp_Save"
                ' A single ID is generated here and sent with every row of this save.
                .Parameters.AddWithValue("@SRowID", Funs.JS_NewID)
                ' Parameters given a source column read their value from each row, while the
                ' AddWithValue ones send the same constant for all rows.
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")

                .Parameters.AddWithValue("@PBMRowID", "")
                .Parameters.AddWithValue("@PBDRowID", "")

                .Parameters.AddWithValue("@POMRowID", "")
                .Parameters.AddWithValue("@PODRowID", "")

                .Parameters.AddWithValue("@PRMRowID", "")
                .Parameters.AddWithValue("@PRDRowID", "")

                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "MItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "MColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "MItemSize")

                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")

                .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")

                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")

                .Parameters.AddWithValue("@InvCost", 0)
                .Parameters.AddWithValue("@VolCost", 0)

                .Parameters.AddWithValue("@OrglAmtBefDisc", 0)
                .Parameters.AddWithValue("@BaseAmtBefDisc", 0)
                .Parameters.AddWithValue("@DiscPercent", 0)
                .Parameters.AddWithValue("@OrglAmtDisc", 0)
                .Parameters.AddWithValue("@BaseAmtDisc", 0)

                .Parameters.AddWithValue("@ExcisePercent", 0)
                .Parameters.AddWithValue("@ExciseOrglAmt", 0)
                .Parameters.AddWithValue("@ExciseBaseAmt", 0)

                .Parameters.AddWithValue("@ImpTaxPercent", 0)
                .Parameters.AddWithValue("@ImpTaxOrglAmt", 0)
                .Parameters.AddWithValue("@ImpTaxBaseAmt", 0)

                .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
                .Parameters.AddWithValue("@OrglAmtBefVAT", 0)
                .Parameters.AddWithValue("@BaseAmtBefVAT", 0)
                .Parameters.AddWithValue("@OrglAmtVAT", 0)
                .Parameters.AddWithValue("@BaseAmtVAT", 0)

                .Parameters.AddWithValue("@ScopePer", 0)
                .Parameters.AddWithValue("@Remarks", "")

                .Parameters.AddWithValue("@iRow", 1)
                ' btnOK_Click assigns RowID just before calling Save, so all rows of one OK press
                ' share this session value.
                .Parameters.AddWithValue("@SessionID", Me.RowID)

            End With

            ' The marked rows are Modified, so the adapter runs UpdateCommand. Pointing it at the
            ' insert command sends them to the same save procedure.
            da.UpdateCommand = da.InsertCommand

            ' GetChanges returns Nothing when no row is ticked. In that case nothing is written,
            ' yet Save still returns True.
            Dim dt As DataTable = _dt.GetChanges(DataRowState.Modified)
            If Not dt Is Nothing Then da.Update(dt)
            Return True
        Catch ex As Exception
            ' Save was set to False at the start, so any failure returns False and the dialog
            ' stays open.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sqlCnn.Close()
        End Try
    End Function

   
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If dgvDetail.RowCount <= 0 Then
            Subs.JS_sShowAlert("Không có gì để chọn cả.", "Thông báo")
            Exit Sub
        End If
        ' Must come before Save, which reads RowID as @SessionID.
        Me.RowID = Funs.JS_NewID()
        If Save() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

   
#End Region

#Region "Calc"


    ''' <summary>
    ''' Example: with InvQtyRM 200, setting BakPer to 5 gives InvQty 200*105/100 = 210, rounded to
    ''' _AP.DecQty places. Setting InvQty back to 210 gives BakPer (210-200)/200*100 = 5. A VolQty
    ''' change recomputes BakPer from InvQty.
    ''' </summary>
    Private Sub Calc(ByVal _ColName As String, ByVal _Row As Integer)
        With dgvDetail
            Select Case _ColName
                Case "BakPer"
                    .Item("InvQty", _Row).Value = _
                        Math.Round(.Item("InvQtyRM", _Row).Value * (100 + .Item("BakPer", _Row).Value) / 100, _AP.DecQty)
                Case "InvQty", "VolQty"
                    ' When InvQtyRM is 0 the division is skipped, and BakPer keeps its old value.
                    If .Item("InvQtyRM", _Row).Value <> 0 Then
                        .Item("BakPer", _Row).Value = Math.Round((.Item("InvQty", _Row).Value - .Item("InvQtyRM", _Row).Value) / .Item("InvQtyRM", _Row).Value * 100, 2)
                    End If
            End Select
        End With
    End Sub
#End Region

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        Dim cName As String
        If e.ColumnIndex < 0 Then Exit Sub

        If _IsCalculating Then Exit Sub

        With dgvDetail
            ' Returns when no cell is current, as can happen while the grid is being filled.
            If .CurrentCell Is Nothing Then Exit Sub
            cName = .Columns(e.ColumnIndex).Name
            Select Case cName
                Case "BakPer", "InvQty", "VolQty"
                    ' Calc's writes raise this event again, and without the flag a BakPer change
                    ' would set InvQty, which would set BakPer again. Finally clears the flag even
                    ' when Calc throws.
                    _IsCalculating = True
                    Try
                        Calc(cName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

End Class
