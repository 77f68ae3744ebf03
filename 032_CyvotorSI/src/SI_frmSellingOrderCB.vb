Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common

''' <summary>
''' Money received against a sales document (btnCB): the deposit of an order (SI_frmSellingOrder /
''' SI_frmSellingOrderCZ) or the cash of a delivery (SI_frmSellingItem / CZ, TransID "SI"). RowID is the
''' document's MRowID; lists what was already received (SI_spSellingOrderCB_Load) and saves a new receipt
''' (SI_spSellingOrderCB_Save), which the database turns into the receipt voucher.
''' </summary>
Public Class SI_frmSellingOrderCB

    Private Sub LoadList()
        dgvList.DataSource = JS_fReturnDataTable("SI_spSellingOrderCB_Load", New String() {"@TransID", "@MRowID"}, New Object() {TransID, RowID}, True)
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CanEdit = True : CanAdd = True
        If TransID.Equals("") Then TransID = "SO"
        cldDocumentDate.Value = Today
        LoadList()
        Status = 2
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If nudBaseAmt.Value <= 0 Then Subs.JS_sShowAlert("Số tiền cọc phải lớn hơn 0.", "Thông báo") : nudBaseAmt.Focus() : Exit Sub
        If Not JS_fExecuteNonQuery("SI_spSellingOrderCB_Save", New String() {"@TransID", "@MRowID", "@DocumentDate", "@BaseAmt", "@MemoVN", "@CreatorID"}, _
                                   New Object() {TransID, RowID, cldDocumentDate.Value, nudBaseAmt.Value, txtMemoVN.Text, JS_UserID}) Then Exit Sub
        nudBaseAmt.Value = 0 : txtMemoVN.Text = ""
        LoadList()
    End Sub
End Class
