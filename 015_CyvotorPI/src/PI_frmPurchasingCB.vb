Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs

''' <summary>
''' Payment from a purchasing document (RowID = its MRowID): shows the document (LoadSP) and saves the
''' voucher date, cash account, memo and amount through SaveSP, which writes the payment (or, for
''' DP, the payment request) for it. Each dialog sets LoadSP, SaveSP and whether a cash account is asked.
''' </summary>
Public Class PI_frmPurchasingCB
    Protected LoadSP As String = ""
    Protected SaveSP As String = ""
    Protected IsCash As Boolean = True
    Public Property iData As Byte = 1

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboCF.JS_sCFCashAcctList(cmbCashAcctID, "", True, True, True)
        cmbCashAcctID.Visible = IsCash : JS_Label3.Visible = IsCash
        ' If LoadSP returns no rows, the fields keep their designer values, but the date is still
        ' set to today below.
        Dim _dt As DataTable = JS_fReturnDataTable(LoadSP, New String() {"@MRowID"}, New Object() {RowID}, True)
        If _dt.Rows.Count > 0 Then
            With _dt.Rows(0)
                txtDocumentID.Text = JS_fIsNull(.Item("DocumentID"), "")
                txtObjectName.Text = JS_fIsNull(.Item("ObjectName"), "")
                txtMemoVN.Text = JS_fIsNull(.Item("MemoVN"), "")
                nudAmount.Value = JS_fIsNull(.Item("Amount"), 0)
            End With
        End If
        cldDocumentDate.Value = Today
        JS_ActionBar1.Status = 2
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        AP_Err.Clear()
        ' Or evaluates both sides, so the memo and the cash account are both checked in one pass.
        ' AndAlso skips the cash account check when IsCash is False.
        If JS_fErrorPro(txtMemoVN, Status, "") Or (IsCash AndAlso JS_fErrorPro(cmbCashAcctID, Status, "")) Then Exit Sub
        ' A zero or negative amount is refused with an error on the amount field.
        If nudAmount.Value <= 0 Then AP_Err.SetError(nudAmount, "Ô này bắt buộc nhập.") : Exit Sub
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then Exit Sub
        ' The audit entry and the OK result happen only after Save succeeds. If Save fails, the
        ' dialog stays open with its values.
        If Save() Then
            JS_sAuditLog(MenuID, "Add", txtDocumentID.Text, nudAmount.Value)
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Function Save() As Boolean
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                ' A CommandTimeout of 0 lets the procedure run without a time limit.
                .Connection = cnn : .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                .CommandText = SaveSP
                .Parameters.AddWithValue("@MRowID", RowID)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@CashAcctID", cmbCashAcctID.Text)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@Amount", nudAmount.Value)
                .Parameters.AddWithValue("@iData", iData)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            ' Any exception from opening the connection or running SaveSP is shown to the user,
            ' and Save returns False.
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on both the success path and the failure path, so the connection and
            ' command are released either way.
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return False
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo closes the dialog with Cancel and saves nothing.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
