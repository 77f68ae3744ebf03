' This is a selection dialog for purchasing-order detail lines. Clicking Calc runs the stored
' procedure PI_spPurchasingOrderDetail_SMPCalc with the typed SOID and the caller-set BranchID and
' ObjectID, and binds the result to the grid and the filter through one BindingSource. While the
' user edits, BakPer and InvQty are recalculated from each other against InvQtyRM, and a flag
' guards against re-entry. Clicking OK stamps a new RowID and writes every checked row to
' PI_spPurchasingOrderDetailTmp_Save under that session ID. The dialog closes with OK only when
' the save succeeds.
Imports System.Data.SqlClient
Public Class PI_frmPurchasingOrderSMP
    Inherits Libs.JS_Form

    ''' <summary>
    ''' Replaced on every DataLoad, so edits made before pressing Calc again are lost.
    ''' </summary>
    Dim _dt As DataTable = New DataTable
    Dim bds As BindingSource = New BindingSource
    ''' <summary>
    ''' Supplies DecQty, the number of decimals InvQty is rounded to.
    ''' </summary>
    Dim _AP As Libs.JS_APSetup = New Libs.JS_APSetup
    ''' <summary>
    ''' Set while Calc writes cells, so the CellValueChanged events those writes raise return early
    ''' instead of recursing.
    ''' </summary>
    Dim _IsCalculating As Boolean

    ''' <summary>
    ''' Must be set by the caller before Calc is clicked, because DataLoad passes both to the stored
    ''' procedure.
    ''' </summary>
    Public Property BranchID As String
    Public Property ObjectID As String

    Private Sub GridF()

        Dim _Col As Libs.JS_GridCol = New Libs.JS_GridCol("MPPO", Me.dgvDetail)

        With Me.dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = Libs.JS_Grid.EnterModeValue.None
            .CreatePanel()
            ' Adds the "Selected" checkbox column that Save reads to decide which rows are
            ' written.
            .CreateCheck("Selected")
        End With

        Me.JS_Fillter1.DataGrid = Me.dgvDetail

    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Puts the cursor in the SOID box, which DataLoad reads as its key.
        Me.txtSOID.Focus()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Call Me.GridF()
    End Sub

    Private Sub DataLoad()

        Me._dt = Libs.Data.JS_fReturnDataTable("PI_spPurchasingOrderDetail_SMPCalc", _
                                               New String() {"@SOID", "@BranchID", "@ObjectID"}, _
                                               New Object() {Me.txtSOID.Text, Me.BranchID, Me.ObjectID}, True)

        ' The grid and the filter share this one BindingSource, so filtering changes which rows
        ' are visible but leaves _dt whole, and Save sees every row.
        Me.bds.DataSource = Me._dt

        Me.dgvDetail.DataSource = Me.bds
        Me.JS_Fillter1.BindSource = Me.bds

    End Sub

    Private Sub btnCalc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCalc.Click
        Me.DataLoad()
    End Sub

    Private Function Save() As Boolean

        Dim _flag As Boolean = False

        Dim _sqlDelete As SqlCommand = New SqlCommand, _sqlCommand As SqlCommand = New SqlCommand
        Dim _sqlConnection As SqlConnection = New SqlConnection(Libs.Common.AP_Code.CNN())
        Dim _da As SqlDataAdapter = New SqlDataAdapter
        With Me

            Try

                ' Pushes a cell that is still being edited into the row, so a checkbox ticked just
                ' before OK counts.
                Me.dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' Marks every row Unchanged, which SetAdded and SetModified require; without it
                ' they throw on rows the user edited.
                Me._dt.AcceptChanges()

                For i As Integer = 0 To Me._dt.Rows.Count - 1

                    If Me._dt.Rows(i).RowState = DataRowState.Deleted Then

                    Else

                        ' Unchecked rows become Added and checked rows become Modified, so
                        ' GetChanges(Modified) below returns only the checked rows.
                        If Me._dt.Rows(i)("Selected") = 0 Then

                            Me._dt.Rows(i).SetAdded()

                        Else

                            Me._dt.Rows(i).SetModified()

                        End If

                        Me._dt.Rows(i).EndEdit()

                    End If

                Next

                If _sqlConnection.State <> ConnectionState.Open Then _sqlConnection.Open()

                With _da

                    ' // Insert

                    .InsertCommand = _sqlDelete

                    With .InsertCommand

                        .Connection = _sqlConnection
                        ' A timeout of 0 lets the procedure run without a time limit.
                        .CommandTimeout = 0
                        .CommandType = CommandType.StoredProcedure
                        .Parameters.Clear()
                        .CommandText = "PI_spPurchasingOrderDetailTmp_Save"

                        ' The value is computed once, when the parameter is created, and is not
                        ' read from a column.
                        .Parameters.AddWithValue("@SRowID", Libs.Funs.JS_NewID())
                        ' Parameters given a source column take their value from each row during
                        ' Update. The others keep the fixed value set here.
                        .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                        .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                        .Parameters.AddWithValue("@PBMRowID", "")
                        .Parameters.AddWithValue("@PBDRowID", "")
                        .Parameters.AddWithValue("@POMRowID", "")
                        .Parameters.AddWithValue("@PODRowID", "")
                        .Parameters.AddWithValue("@PRMRowID", "")
                        .Parameters.AddWithValue("@PRDRowID", "")
                        .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                        .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                        .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                        .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                        .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                        .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                        .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                        .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                        .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                        .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                        .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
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
                        ' Matches the RowID that btnOK_Click assigns just before Save, so all rows
                        ' from one OK click share it.
                        .Parameters.AddWithValue("@SessionID", Me.RowID)

                    End With

                    ' Checked rows go through Update as Modified rows, so the same save procedure
                    ' must also serve as the update command.
                    .UpdateCommand = .InsertCommand

                    Dim dt As DataTable = Me._dt.GetChanges(DataRowState.Modified)

                    ' GetChanges returns Nothing when no row is checked, and Save then succeeds
                    ' without writing anything.
                    If Not dt Is Nothing Then

                        .Update(dt)

                    End If

                    _flag = True

                End With

            Catch ex As Exception
                ' On any failure the message is shown and _flag stays False, so the dialog stays
                ' open.
                Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")

            Finally
                ' Runs on success and on failure, so the connection is released either way.
                _sqlConnection.Dispose()

            End Try

        End With

        Return _flag

    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click

        ' Stops before a session ID is created when no rows are loaded.
        If Me.dgvDetail.RowCount <= 0 Then
            libs.Subs.JS_sShowAlert("Không có gì để chọn cả.", "Thông báo")
            Exit Sub
        End If

        ' A new ID on every click, so a retry after a failed save gets a fresh session.
        Me.RowID = libs.Funs.JS_NewID

        If Me.Save() = True Then Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Calc(ByVal _ColName As String, ByVal _Row As Integer)

        With Me.dgvDetail

            Select Case _ColName

                Case "BakPer"

                    ' Example: InvQtyRM 200 and BakPer 5 give InvQty = 200 × 105 / 100 = 210,
                    ' rounded to _AP.DecQty decimals.
                    .Item("InvQty", _Row).Value = Decimal.Round((.Item("InvQtyRM", _Row).Value * (100 + .Item("BakPer", _Row).Value)) / 100, _AP.DecQty)

                Case "InvQty", "VolQty"

                    ' Skipped when InvQtyRM is 0, which avoids dividing by zero; BakPer then keeps
                    ' its old value.
                    If .Item("InvQtyRM", _Row).Value <> 0 Then

                        ' Example: InvQtyRM 200 and InvQty 230 give BakPer = (230 − 200) / 200 ×
                        ' 100 = 15. For a VolQty change, the value is still computed from InvQty.
                        .Item("BakPer", _Row).Value = Decimal.Round(((.Item("InvQty", _Row).Value - .Item("InvQtyRM", _Row).Value) / .Item("InvQtyRM", _Row).Value) * 100, 2)

                    End If

            End Select

        End With

    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged

        ' Header-row and row-header events carry index −1 and are ignored.
        If e.ColumnIndex < 0 Then Exit Sub

        ' kiểm tra thao tác code
        If Me._IsCalculating Then Exit Sub

        With Me.dgvDetail

            ' Changes made while no cell is current, such as during data binding, are not
            ' recalculated.
            If .CurrentCell Is Nothing Then Exit Sub

            Dim _name As String = .Columns(e.ColumnIndex).Name

            Select Case _name

                Case "BakPer", "InvQty", "VolQty"

                    ' Đánh dấu bắt đầu code
                    Me._IsCalculating = True
                    ' Finally clears the flag even if Calc throws, for example on a null cell, so
                    ' later edits are still recalculated.
                    Try

                    ' Tính toán
                    Me.Calc(_name, e.RowIndex)

                    ' Đánh dấu kết thúc code
                    Finally
                        Me._IsCalculating = False
                    End Try

            End Select

        End With

    End Sub

End Class
