Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common

''' <summary>
''' Picks the lines of a source document (here a sales order) for a processing or production order:
''' Calc lists its lines (CalcSP), the ticked ones are saved under a new RowID through
''' PM_spProductionOrderFTmp_Save, and the caller loads them back by that session.
''' </summary>
Public Class OM_frmProcessingOrderSO

    ''' <summary>
    ''' BranchID and ObjectID go to CalcSP with the document number on every Calc; unless the caller
    ''' sets them, they are sent as empty strings.
    ''' </summary>
    Public Property BranchID As String = ""
    Public Property ObjectID As String = ""

    Protected CalcSP As String = "PM_spProductionOrderF_SOCalc"
    Protected CalcID As String = "@SOID"

    ''' <summary>
    ''' _dt is replaced on every Calc, but bds stays the same object, so RowSelected and the filter
    ''' bar follow the newest table.
    ''' </summary>
    Dim _dt As New DataTable
    Dim bds As New BindingSource

    ''' <summary>
    ''' The current line; its DocumentID is the source document's number.
    ''' </summary>
    Public ReadOnly Property RowSelected As DataRow
        Get
            ' There is no current row before Calc or when Calc lists nothing, and then the caller
            ' gets Nothing.
            If bds.Current Is Nothing Then Return Nothing
            Return CType(bds.Current, DataRowView).Row
        End Get
    End Property

    Private Sub GridF()
        Dim cls = New JS_GridCol("SOPM", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
            ' The Selected check column is the only user input that SaveF reads back.
            .CreateCheck("Selected")
            ' The grid starts disabled, and DataLoad enables it only when the listing returns
            ' rows.
            .Enabled = False
        End With
        JS_Fillter1.DataGrid = dgvDetail
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        txtID.Focus()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Status = JS_eStatus.View
        GridF()
    End Sub

    Private Sub DataLoad()
        ' The parameter names and values are paired by position, so CalcID, @BranchID and
        ' @ObjectID take txtID.Text, BranchID and ObjectID in that order.
        _dt = JS_fReturnDataTable(CalcSP, {CalcID, "@BranchID", "@ObjectID"}, {txtID.Text, BranchID, ObjectID}, True)
        bds.DataSource = _dt
        dgvDetail.DataSource = bds
        JS_Fillter1.BindSource = bds
        dgvDetail.Enabled = dgvDetail.RowCount > 0
    End Sub

    Private Sub btnCalc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCalc.Click
        DataLoad()
    End Sub

    ''' <summary>
    ''' Sends each ticked line to PM_spProductionOrderFTmp_Save through a SqlDataAdapter's
    ''' UpdateCommand. It returns True on success, and False after showing the error message.
    ''' </summary>
    Private Function SaveF() As Boolean
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim da As New SqlClient.SqlDataAdapter()
        Try
            ' A tick still being edited in its cell is pushed into the row here; without this, the
            ' last click would not count.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Ticked rows become Modified and are the only ones GetChanges(Modified) hands on.
            _dt.AcceptChanges()
            For i As Integer = 0 To _dt.Rows.Count - 1
                ' A row whose Selected gives 0 through JS_fC01 stays Unchanged. With five rows and
                ' two ticked, Update makes two procedure calls.
                If JS_fC01(_dt.Rows(i)("Selected")) = 0 Then Continue For
                _dt.Rows(i).SetModified()
            Next
            cnn.Open()
            ' Only UpdateCommand is set, which is enough because only rows in the Modified state
            ' are handed to Update.
            da.UpdateCommand = cmd
            With da.UpdateCommand
                .Connection = cnn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionOrderFTmp_Save"
                ' @SRowID gets one new ID for this whole save, so every saved row shares it. The
                ' mapped parameters take each row's own column value, while the AddWithValue ones
                ' send the same constant for every row.
                .Parameters.AddWithValue("@SRowID", JS_NewID())
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PPPRowID", SqlDbType.VarChar, 50, "PPPRowID")
                .Parameters.AddWithValue("@MQMRowID", "")
                .Parameters.AddWithValue("@MQDRowID", "")
                .Parameters.Add("@FItemID", SqlDbType.VarChar, 30, "FItemID")
                .Parameters.Add("@FColorID", SqlDbType.VarChar, 30, "FColorID")
                .Parameters.Add("@FItemSize", SqlDbType.Int, 20, "FItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                .Parameters.AddWithValue("@ScrapPer", 0)
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.AddWithValue("@InvUnit", 0)
                .Parameters.AddWithValue("@VolUnit", 0)
                .Parameters.AddWithValue("@VATID", "")
                .Parameters.AddWithValue("@BaseAmtBefVAT", 0)
                .Parameters.AddWithValue("@BaseAmtVAT", 0)
                .Parameters.AddWithValue("@IsScrap", 0)
                .Parameters.AddWithValue("@IsWrap", 0)
                .Parameters.AddWithValue("@Remarks", "")
                .Parameters.AddWithValue("@iRow", 1)
                ' RowID is the session that btnOK_Click set just before calling SaveF.
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            Dim _Changed = _dt.GetChanges(DataRowState.Modified)
            ' If nothing is ticked, GetChanges returns Nothing and no call is made, yet SaveF
            ' still returns True.
            If Not _Changed Is Nothing Then da.Update(_Changed)
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            ' The connection is closed and disposed whether or not Update threw.
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' SaveF writes under this RowID, which the caller reads after OK.
        RowID = JS_NewID()
        dgvDetail.EndEdit()
        ' Without a successful Calc there are no rows, so the form alerts and stays open.
        If dgvDetail.RowCount <= 0 Then
            JS_sShowAlert("Không có gì để chọn cả.", "Thông báo")
            Exit Sub
        End If
        ' If SaveF fails, the error has already been shown and the form stays open.
        If SaveF() Then DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
