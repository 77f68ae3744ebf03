' Builds a material purchasing request for the sales order typed into txtSOID, so the user can
' pick which lines are kept. Calculate fills the grid from the
' PI_spPurchasingRequestDetail_SMPCalc procedure for that order and BranchID. Editing BakPer,
' InvQty or VolQty recalculates the row through Calc, with a flag that stops the grid's change
' event from re-entering itself. OK gives RowID a new value, then Save writes each ticked row
' through PI_spPurchasingRequestDetailTmp_Save under that RowID as session. The dialog closes with
' OK only if the save succeeds.
Imports Cyvotor.Libs
Imports System.Data.SqlClient

Public Class PI_frmPurchasingRequestSMP
    ''' <summary>
    ''' Mã Chi nhánh
    ''' </summary>
    Public Property BranchID As String

#Region " Declare "
    ''' <summary>
    ''' Result set of the last calculation. DataLoad replaces it on each call, and Save reads row
    ''' states from it.
    ''' </summary>
    Dim _dt As New DataTable
    Dim bds As New BindingSource
    ''' <summary>
    ''' Supplies DecQty, the number of decimals Calc uses when rounding InvQty.
    ''' </summary>
    Dim _AP As New JS_APSetup
#End Region

#Region "Sub - Function"
    ''' <summary>
    ''' Set while Calc writes grid cells, because those writes raise CellValueChanged again.
    ''' </summary>
    Private _IsCalculating As Boolean
    Private Sub GridF()
        Dim _MPPO As New JS_GridCol("MPPO", dgvDetail)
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
    Private Sub Me_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        txtSOID.Focus()
    End Sub
    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        GridF()
    End Sub
    ''' <summary>
    ''' A new DataTable is bound through bds so the filter control and the grid share one binding
    ''' source.
    ''' </summary>
    Private Sub DataLoad()
        _dt = JS_fReturnDataTable("PI_spPurchasingRequestDetail_SMPCalc", New String() {"@SOID", "@BranchID"}, New Object() {txtSOID.Text, BranchID}, True)
        bds.DataSource = _dt
        dgvDetail.DataSource = bds
        JS_Fillter1.BindSource = bds
    End Sub
    ''' <summary>
    ''' Tính toán nguyên vật liệu
    ''' </summary>
    Private Sub btnCalc_Click(sender As Object, e As System.EventArgs) Handles btnCalc.Click
        DataLoad()
    End Sub
    ''' <summary>
    ''' Returns True only when every selected row has been sent without an exception.
    ''' </summary>
    Private Function Save() As Boolean
        Dim _IsSuccess As Boolean = False

        Dim cmd As New SqlCommand
        Dim SQLSum As New SqlCommand
        Dim CNN As New SqlConnection(Common.AP_Code.CNN())
        Dim da As New SqlDataAdapter
        Try
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Resets every row to Unchanged, so the states set in the loop below depend only on
            ' the Selected tick.
            _dt.AcceptChanges()
            For i As Integer = 0 To _dt.Rows.Count - 1
                If _dt.Rows(i).RowState = DataRowState.Deleted Then Continue For
                ' An unticked row becomes Added and so is left out of the Modified set sent below.
                ' A ticked row becomes Modified.
                If _dt.Rows(i).Item("Selected") = 0 Then
                    _dt.Rows(i).SetAdded()
                Else
                    _dt.Rows(i).SetModified()
                End If
                _dt.Rows(i).EndEdit()
            Next

            If CNN.State <> ConnectionState.Open Then CNN.Open()
            With da
                .InsertCommand = cmd
                Dim SQLIns As SqlCommand = da.InsertCommand
                SQLIns.Connection = CNN
                SQLIns.CommandTimeout = 0
                SQLIns.CommandType = CommandType.StoredProcedure
                SQLIns.Parameters.Clear()
                SQLIns.CommandText = "PI_spPurchasingRequestDetailTmp_Save"
                SQLIns.Parameters.AddWithValue("@SRowID", JS_NewID())
                ' Parameters given a source column take that column's value from each row during
                ' da.Update. The others keep fixed values.
                SQLIns.Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                SQLIns.Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                SQLIns.Parameters.AddWithValue("@PBMRowID", "")
                SQLIns.Parameters.AddWithValue("@PBDRowID", "")
                SQLIns.Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                SQLIns.Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                SQLIns.Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                SQLIns.Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                SQLIns.Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                SQLIns.Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                SQLIns.Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                SQLIns.Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                SQLIns.Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                SQLIns.Parameters.AddWithValue("@Remarks", "")
                SQLIns.Parameters.AddWithValue("@iRow", 1)
                SQLIns.Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' The rows sent are in the Modified state, so the adapter runs its UpdateCommand. It
            ' points to the same save procedure.
            da.UpdateCommand = da.InsertCommand

            Dim data As DataTable

            ' GetChanges returns Nothing when no row is ticked. In that case nothing is written,
            ' and the save still counts as a success.
            data = _dt.GetChanges(DataRowState.Modified)
            If data IsNot Nothing Then da.Update(data)
            _IsSuccess = True
        Catch ex As Exception
            ' On failure, the message is shown and False is returned, so the dialog stays open.
            JS_sErrShow(ex.Message(), "Thông báo lỗi ...")
        Finally
            CNN.Close()
        End Try
        Return _IsSuccess
    End Function

#End Region
    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        If dgvDetail.RowCount <= 0 Then
            JS_sShowAlert("Không có gì để chọn cả.", "Thông báo")
        Else
            ' A fresh RowID per OK press, passed to the procedure as @SessionID, keeps each save's
            ' rows in their own group.
            RowID = JS_NewID()
            If Save() Then Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' BakPer is a percentage on top of InvQtyRM. For example, InvQtyRM 200 with BakPer 5 gives
    ''' InvQty 200*105/100 = 210. Going the other way, InvQty 210 against InvQtyRM 200 gives BakPer
    ''' (10/200)*100 = 5.
    ''' </summary>
    Private Sub Calc(_ColName As String, _Row As Integer)
        With dgvDetail
            Select Case _ColName
                Case "BakPer"
                    .Item("InvQty", _Row).Value = Decimal.Round((.Item("InvQtyRM", _Row).Value * (100 + .Item("BakPer", _Row).Value)) / 100, _AP.DecQty)
                Case "InvQty", "VolQty"
                    ' When InvQtyRM is zero, BakPer is left unchanged, which avoids dividing by
                    ' zero.
                    If .Item("InvQtyRM", _Row).Value <> 0 Then .Item("BakPer", _Row).Value = Decimal.Round(((.Item("InvQty", _Row).Value - .Item("InvQtyRM", _Row).Value) / .Item("InvQtyRM", _Row).Value) * 100, 2)
            End Select
        End With
    End Sub

    Private Sub dgvDetail_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Row-header changes have no column to act on.
        If e.ColumnIndex < 0 Then Exit Sub

        ' Without this guard, the InvQty written for a BakPer edit would trigger a BakPer
        ' recalculation, and that would start another cycle.
        If _IsCalculating Then Exit Sub

        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "BakPer", "InvQty", "VolQty"
                    _IsCalculating = True
                    Try
                        Calc(_ColName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub
End Class
