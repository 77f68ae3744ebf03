Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs

Namespace Cyvotor.ERP
''' <summary>
''' Adds (Status 2, on SelectedDate) or edits (Status 3, the row RowID) one to-do of the user.
''' </summary>
Public Class AP_frmTodoList
    ''' <summary>
    ''' Sets the date picker for a new to-do. When editing, DetailLoad overwrites the picker with
    ''' the stored date.
    ''' </summary>
    Public Property SelectedDate As Date = Today

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboAP.JS_sAPSystemList(cboToDoID, "TodoID")
        cldToDoDate.Value = SelectedDate
        If Status = 3 Then DetailLoad()
        btnOK.Enabled = IIf(Status = 3, CanEdit, CanAdd)
    End Sub

    Private Sub DetailLoad()
        Dim dt As DataTable = JS_fReturnDataTable("UT_spToDoList_Load", New String() {"@RowID"}, New Object() {RowID}, True)
        ' If no row matches RowID, the fields keep the values that Me_Load set.
        If dt.Rows.Count <= 0 Then Exit Sub
        With dt.Rows(0)
            cldToDoDate.Value = .Item("ToDoDate")
            cboToDoID.Text = JS_fIsNull(.Item("ToDoID"), "")
            txtSubject.Text = JS_fIsNull(.Item("Subject"), "")
            txtMemo.Text = JS_fIsNull(.Item("Memo"), "")
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        AP_Err.Clear()
        ' Subject is checked before the date; because of OrElse, the date is not checked when the
        ' subject fails.
        If JS_fErrorPro(txtSubject, 2, "") OrElse JS_fErrorPro(cldToDoDate, 2, "") Then Exit Sub
        ' Both statuses use the same procedure, with RowID passed in either case. The form closes
        ' with OK only when the call succeeds; otherwise it stays open.
        If JS_fExecuteNonQuery("UT_spToDoList_Save", _
                               New String() {"@RowID", "@Subject", "@Memo", "@ToDoDate", "@ToDoID", "@CreatorID"}, _
                               New Object() {RowID, txtSubject.Text, txtMemo.Text, cldToDoDate.Value, cboToDoID.Text, JS_UserID}, True) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
End Namespace
