Imports Cyvotor.Libs

''' <summary>
''' Free text of one document (RowID is its MRowID), kept in AP_tblDocumentText: Sửa opens it for
''' editing, Lưu writes it (AP_spDocumentText_Save) and Khôi phục reads it back.
''' </summary>
Public Class AL_frmDocumentText
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DataLoad()
        Status = 1
    End Sub

    Private Sub DataLoad()
        Dim _DataTable As DataTable = Libs.Data.JS_fReturnDataTable("SELECT DocText FROM AP_tblDocumentText WHERE (MRowID=@MRowID)", New String() {"@MRowID"}, New Object() {RowID}, False)
        txtText.Text = ""
        If _DataTable.Rows.Count > 0 Then txtText.Text = Funs.JS_fIsNull(_DataTable.Rows(0)("DocText"), "")
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Libs.Data.JS_fExecuteNonQuery("AP_spDocumentText_Save", New String() {"@MRowID", "@TransID", "@DocText", "@UserID"}, New Object() {RowID, TransID, txtText.Text, Common.JS_UserID}, True) Then Status = 1
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
        Status = 1
    End Sub
End Class
