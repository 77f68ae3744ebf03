Imports Cyvotor.Libs
''' <summary>
''' Lot picker of the confirmation screens: the lots of one item held in one store on the date, the
''' chosen one handed back by RowSelected.
''' </summary>
Public Class IM_frmItemLotGet
    ''' <summary>
    ''' These filter values are handed to IM_spItemLot_Get in Me_Load and read only once there, so
    ''' they must be set before the form is shown, as dgvDetail_CellClick does.
    ''' </summary>
    Public Property ObjectID As String = ""
    Public Property ImpDate As Date = Today
    Public Property ItemID As String = ""
    Public Property StoreID As String = ""

    ''' <summary>
    ''' The DataRow behind the grid's current row, or Nothing when no row is current; the caller
    ''' reads LotID and ItemLot from it after OK.
    ''' </summary>
    Public ReadOnly Property RowSelected As DataRow
        Get
            If dgvList.CurrentRow Is Nothing Then Return Nothing
            Return CType(dgvList.CurrentRow.DataBoundItem, DataRowView).Row
        End Get
    End Property

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _Col As New JS_GridCol("IMLG", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .CreatePanel()
        End With
        dgvList.DataSource = Data.JS_fReturnDataTable("IM_spItemLot_Get", {"@ObjectID", "@ImpDate", "@ItemID", "@StoreID"}, {ObjectID, ImpDate, ItemID, StoreID}, True)
    End Sub

    ''' <summary>
    ''' Also wired to the grid's double-click; OK is set only when a row is current, so the dialog
    ''' never closes with OK and no row.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click, dgvList.DoubleClick
        If RowSelected Is Nothing Then Exit Sub
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
