''' <summary>
''' Checks whether a document number is already taken by running AP_spDocumentDup with TransID,
''' MRowID and DocumentID. When rows come back, it shows them in a JS_frmErrorList dialog owned by
''' AP_MainForm and then returns True.
''' </summary>
Public Class JS_Document_Dup

    Public Property TransID As String
    Public Property MRowID As String
    Public Property DocumentID As String
    Sub New()

    End Sub
    Sub New(ByVal _RowID As String, ByVal _Tran As String, ByVal _DocID As String)
        TransID = _Tran
        MRowID = _RowID
        DocumentID = _DocID
    End Sub

    Function IsDup(Optional ByVal _Msg As String = "Số chứng từ bị trùng, Anh/Chị vui lòng kiểm tra lại") As Boolean
        Dim blnOk As Boolean = False
        Dim myDT As New DataTable
        Dim arrPn() As String = {"@TransID", "@MRowID", "@DocumentID"}
        Dim arrPv() As Object = {TransID, MRowID, DocumentID}
        myDT = JS_fReturnDataTable("AP_spDocumentDup", arrPn, arrPv, True)
        ' No rows means no duplicate, so the dialog is skipped.
        If myDT.Rows.Count <= 0 Then Return False
        blnOk = True
        With New JS_frmErrorList
            If _Msg <> "" Then .Text = _Msg
            .Data = myDT
            .ShowDialog(AP_MainForm)
        End With
        Return blnOk
    End Function


End Class
