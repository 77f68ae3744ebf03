Imports Cyvotor.Libs

''' <summary>
''' Open receipt or payment requests (TransID DR or DP) of an object in one currency
''' (CB_spPRRequestList_Load). Chọn writes the ticked requests under RowID (CB_spPRRequestList_Save) for
''' the voucher's CB_spPRVoucherDetail_PRQ, and RowSelected is the first ticked one.
''' </summary>
Public Class CB_frmReceiptVoucherDR
    Property ObjectID As String = ""
    Property OrglID As String = ""
    Private _dtList As New DataTable
    Private _RowSelected As DataRow

    Public ReadOnly Property RowSelected() As DataRow
        Get
            Return _RowSelected
        End Get
    End Property

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = Me.Text & ": " & ObjectID
        _dtList = Data.JS_fReturnDataTable("CB_spPRRequestList_Load", New String() {"@TransID", "@ObjectID", "@OrglID"}, New Object() {TransID, ObjectID, OrglID}, True)
        _dtList.Columns.Add("Selected", GetType(Boolean)).SetOrdinal(0)
        For Each _Row As DataRow In _dtList.Rows
            _Row("Selected") = False
        Next
        dgvList.DataSource = _dtList
        dgvList.ReadOnly = False
        For Each _Col As DataGridViewColumn In dgvList.Columns
            _Col.ReadOnly = Not _Col.Name.Equals("Selected")
        Next
        JS_ActionBar1.Status = 1
        JS_ActionBar1.CloseEnable = True
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        dgvList.EndEdit()
        Dim _Rows() As DataRow = _dtList.Select("Selected=True")
        If _Rows.Length = 0 Then Exit Sub
        For Each _Row As DataRow In _Rows
            If Not Data.JS_fExecuteNonQuery("CB_spPRRequestList_Save", New String() {"@SessionID", "@MRowID"}, New Object() {RowID, _Row("MRowID")}, True) Then Exit Sub
        Next
        _RowSelected = _Rows(0)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
