' Loads calculated lines for the code typed in txtMQID, lets the user tick the rows to keep, and
' writes the ticked rows through a stored procedure before closing as a dialog. btnCalc runs
' DataLoad, which fills _dt and binds it through bds to both dgvDetail and JS_Fillter1. btnOK sets
' a fresh RowID and EntryID, then SaveF sends the ticked rows of that same _dt under RowID. Only a
' successful save closes with OK, and btnClose closes with Cancel.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common

Public Class OM_frmProcessingOrderOQ

#Region "Var"

    Public Property EntryID As String

    ''' <summary>
    ''' Holds the last calculated result. DataLoad replaces it and SaveF re-marks its rows, so a
    ''' calculation must run before saving.
    ''' </summary>
    Dim _dt As New DataTable
    ''' <summary>
    ''' One source shared by the grid and the filter, so both work on the same rows.
    ''' </summary>
    Dim bds As New BindingSource

#End Region

#Region "Private Sub"
    Private Sub GridF()
        'Set defaul
        Dim cls = New JS_GridCol("MQPM", dgvDetail)

        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
            .CreateCheck("Selected")
            ' The grid starts disabled, and DataLoad enables it only when rows arrive.
            .Enabled = False
        End With

        JS_Fillter1.DataGrid = dgvDetail

    End Sub

    Private Sub Me_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txtMQID.Focus()
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Status = JS_eStatus.View
        GridF()
    End Sub

    Private Sub DataLoad()

        ' TransID is always "MQ". Each calculation replaces the previous table, so ticks that were
        ' not saved are lost.
        _dt = JS_fReturnDataTable("PM_spProductionOrderF_MQCalc", {"@MQID", "@TransID"}, {txtMQID.Text, "MQ"}, True)

        bds.DataSource = _dt

        dgvDetail.DataSource = bds

        JS_Fillter1.BindSource = bds

        If dgvDetail.RowCount > 0 Then
            dgvDetail.Enabled = True
        Else
            dgvDetail.Enabled = False
        End If

    End Sub

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click
        Call DataLoad()
    End Sub

    Private Function SaveF() As Boolean

        SaveF = False

        Dim cmdi As New SqlClient.SqlCommand
        Dim cmdu As New SqlClient.SqlCommand
        Dim sqlCnn As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim da As New SqlClient.SqlDataAdapter()

        Try

            'Đưa dữ liệu vào grid
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Resets every row to Unchanged, so the states set in the loop below are the only
            ' changes the adapter sees.
            _dt.AcceptChanges()


            'đưa record vào trạng thái modifi
            For i As Integer = 0 To _dt.Rows.Count - 1

                If _dt.Rows(i).RowState = DataRowState.Deleted Then
                Else

                    ' Unticked rows become Added and ticked rows become Modified. Only Modified
                    ' rows are fetched later, so unticked rows are never sent. For example, rows
                    ' with Selected 1, 0, 1 send two rows.
                    If _dt.Rows(i)("Selected") = 0 Then
                        _dt.Rows(i).SetAdded()
                    Else
                        _dt.Rows(i).SetModified()
                    End If

                    _dt.Rows(i).EndEdit()

                End If
            Next

            If sqlCnn.State <> ConnectionState.Open Then sqlCnn.Open()

            da.InsertCommand = cmdi

            'Set defaul
            With da.InsertCommand
                .Connection = sqlCnn
                ' A timeout of zero removes the time limit for the save procedure.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "PM_spProductionOrderFTmp_Save"
                'Chi tiết đơn hàng
                .Parameters.AddWithValue("@SRowID", JS_NewID())
                .Parameters.AddWithValue("@SOMRowID", "")
                .Parameters.AddWithValue("@SODRowID", "")
                .Parameters.AddWithValue("@PPMRowID", "")
                .Parameters.AddWithValue("@PPPRowID", "")
                .Parameters.AddWithValue("@MQMRowID", "")
                ' Parameters given a source column take their value from each row. Those added
                ' with AddWithValue are the same for all rows.
                .Parameters.Add("@MQDRowID", SqlDbType.VarChar, 50, "MQDRowID")
                .Parameters.Add("@FItemID", SqlDbType.VarChar, 30, "FItemID")
                .Parameters.Add("@FColorID", SqlDbType.VarChar, 30, "FColorID")
                .Parameters.Add("@FItemSize", SqlDbType.Int, 20, "FItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                .Parameters.Add("@ScrapPer", SqlDbType.Decimal, 20, "ScrapPer")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQtyRM")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.AddWithValue("@InvUnit", 0)
                .Parameters.AddWithValue("@VolUnit", 0)
                .Parameters.AddWithValue("@VATID", "")
                .Parameters.AddWithValue("@BaseAmtBefVAT", 0)
                .Parameters.AddWithValue("@BaseAmtVAT", 0)
                .Parameters.Add("@IsScrap", SqlDbType.Bit, 20, "IsScrap")
                .Parameters.AddWithValue("@IsWrap", 0)
                .Parameters.AddWithValue("@Remarks", "")
                'Tổng
                .Parameters.AddWithValue("@iRow", 1)
                ' btnOK renews RowID just before saving, so each OK click writes under a new
                ' session value.
                .Parameters.AddWithValue("@SessionID", RowID)
            End With

            ' The rows are Modified, so the adapter runs the update command. Pointing it at the
            ' insert command sends each ticked row to the same save procedure.
            da.UpdateCommand = da.InsertCommand

            Dim _dt2 = _dt.GetChanges(DataRowState.Modified)
            If Not _dt2 Is Nothing Then
                da.Update(_dt2)
            End If

            SaveF = True

        Catch ex As Exception
            ' On failure the message is shown and the result stays False, so the dialog stays
            ' open.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Function
        Finally
            sqlCnn.Dispose()
        End Try
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        RowID = Funs.JS_NewID
        EntryID = txtMQID.Text

        dgvDetail.EndEdit()
        ' A row count of zero means nothing was calculated, so no save is attempted.
        If dgvDetail.RowCount <= 0 Then
            JS_sShowAlert("Không có gì để chọn cả.", "Thông báo")
            Exit Sub
        Else

            If SaveF() = True Then
                DialogResult = Windows.Forms.DialogResult.OK
            End If

        End If


    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
