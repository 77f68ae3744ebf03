' Lets the user load calculated purchasing-order detail lines for a PB ID and item ID, tick rows
' in a grid, and save the ticked rows through the PI_spPurchasingOrderDetailTmp_Save procedure.
' Calc fills _dt from PI_spPurchasingOrderDetail_PBCalc and binds it to the grid. OK creates a new
' RowID and calls Save, which marks ticked rows as modified and sends only those through a
' SqlDataAdapter. _dt is the state shared between loading and saving, so OK has nothing to send
' until Calc has loaded rows. A successful save gives the caller DialogResult.OK, and Close gives
' Cancel.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient

Public Class PI_frmPurchasingOrderPB
    ''' <summary>
    ''' Holds the rows returned by the calculation procedure; the grid and Save both work on it, and
    ''' each Calc replaces it.
    ''' </summary>
    Private _dt As New DataTable
#Region "Local Function"
    Private Sub GridF()
        Dim _col As New JS_GridCol("PBPO", Me.dgvDetail)
        With Me.dgvDetail
            .AutoGenerateColumns = False

            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext

            .CreatePanel()
            ' Save reads a Selected value from each row of _dt, so the grid needs this check
            ' column, and ReadOnly False above keeps it tickable.
            .CreateCheck("Selected")
        End With
    End Sub
    ''' <summary>
    ''' Runs on every activation, not only the first, so returning to the form puts the cursor back
    ''' in the PB ID box.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.txtPBID.Focus()
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GridF()
    End Sub
    Private Sub DataLoad()
        ' Both texts are passed as typed, blank ones included; a new table replaces _dt, so ticks
        ' from an earlier load are lost.
        _dt = Data.JS_fReturnDataTable("PI_spPurchasingOrderDetail_PBCalc", New String() {"@PBID", "@ItemID"}, _
                                       New Object() {Me.txtPBID.Text, Me.txtItemID.Text}, True)
        Me.dgvDetail.DataSource = _dt
    End Sub
#End Region
#Region "Override Button"
    Private Sub btnCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        DataLoad()
    End Sub
    Private Function Save() As Boolean
        Dim _s As Boolean = False
        Dim _cmdSQL As New SqlClient.SqlCommand
        Dim _cm As New SqlClient.SqlCommand
        Dim _CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim _da As New SqlClient.SqlDataAdapter
        Try
            With Me.dgvDetail
                ' Pushes a checkbox that is still being edited into _dt; without this the last
                ' click would not be seen by the loop below.
                .CommitEdit(DataGridViewDataErrorContexts.Commit)
            End With
            With Me._dt
                ' SetAdded and SetModified only work on Unchanged rows, so every row is reset
                ' first.
                .AcceptChanges()
                For i = 0 To .Rows.Count - 1
                    'Selected
                    If .Rows(i).RowState = DataRowState.Deleted Then
                        Continue For
                    ' Unticked rows are marked Added and ticked rows Modified, and GetChanges
                    ' below picks up only the Modified ones. For example, three rows with rows 0
                    ' and 2 ticked give a two-row _dtT and two procedure calls.
                    ElseIf .Rows(i).Item("Selected") = 0 Then
                        .Rows(i).SetAdded()
                    Else
                        .Rows(i).SetModified()
                    End If
                    .Rows(i).EndEdit()
                Next
            End With

            If _CNN.State <> ConnectionState.Open Then _CNN.Open()
            'SOMRowID, SODRowID, PBMRowID, PBDRowID, POMRowID, PODRowID, PRMRowID, PRDRowID, 
            '[ItemID], [ColorID], [ItemSize], [StoreID], Date1, Date2, Factor, InvQtyRM, VolQty, 
            'InvCost, VolCost, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc, BaseAmtDisc, 
            'ExcisePercent, ExciseOrglAmt, ExciseBaseAmt, ImpTaxPercent, ImpTaxOrglAmt, ImpTaxBaseAmt, 
            'VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, ScopePer, 
            'Remarks, iRow
            With _da
                .InsertCommand = _cmdSQL
                With .InsertCommand
                    .Connection = _CNN
                    ' Zero removes the time limit, so a long save is not cut off.
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "PI_spPurchasingOrderDetailTmp_Save"
                    ' The value is fixed when the parameter is added, so every row in one save
                    ' sends the same @SRowID, and likewise the same @SessionID.
                    .Parameters.AddWithValue("@SRowID", JS_NewID)

                    ' Source-column parameters take their value from each row as the adapter sends
                    ' it, while the constant parameters below send the same value for every row.
                    .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                    .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                    .Parameters.Add("@PBMRowID", SqlDbType.VarChar, 50, "PBMRowID")
                    .Parameters.Add("@PBDRowID", SqlDbType.VarChar, 50, "PBDRowID")

                    .Parameters.AddWithValue("@POMRowID", "")
                    .Parameters.AddWithValue("@PODRowID", "")
                    .Parameters.AddWithValue("@PRMRowID", "")
                    .Parameters.AddWithValue("@PRDRowID", "")

                    ' Some grid column names differ from the parameter names: MItemID feeds
                    ' @ItemID and InvQtyRM feeds @InvQty.
                    .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "MItemID")
                    .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "MColorID")
                    .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "MItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                    .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                    .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                    .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQtyRM")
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
                    .Parameters.AddWithValue("@SessionID", RowID)
                End With
                ' Ticked rows are Modified, so the adapter runs UpdateCommand for them; pointing
                ' it at the insert command makes each ticked row call the same save procedure.
                .UpdateCommand = .InsertCommand
                Dim _dtT As DataTable
                _dtT = Me._dt.GetChanges(DataRowState.Modified)
                ' GetChanges returns Nothing when no row is ticked; then nothing is sent, yet Save
                ' still returns True.
                If _dtT IsNot Nothing Then
                    .Update(_dtT)
                End If

            End With
            _s = True
        Catch ex As Exception
            ' On any failure the message is shown and Save returns False, so btnOK leaves the
            ' dialog open.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs whether or not the save succeeded, so the connection opened above is always
            ' released.
            _CNN.Dispose()
        End Try
        Return _s
    End Function
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Stops OK before Calc has loaded any rows.
        If Me.dgvDetail.RowCount <= 0 Then
            Subs.JS_sShowAlert("Không có gì để chọn cả.", "Thông báo")
            Exit Sub
        End If
        ' A fresh ID on each OK click groups the rows of this save under one @SessionID.
        RowID = Funs.JS_NewID
        If Save() Then
            ' Setting DialogResult closes the form when it was shown with ShowDialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region
End Class
