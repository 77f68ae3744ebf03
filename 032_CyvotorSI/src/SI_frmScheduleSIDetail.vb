' The form loads one scheduled order line by RowID through a stored procedure, shows its fields,
' and lets the user change only the two schedule dates. Load and Undo both call DataLoad, so Undo
' discards edits by reloading from the database. Save first runs BefSave, which marks invalid
' dates on AP_Err. The save procedure runs only if those checks pass, and success closes the
' dialog with OK.
Option Explicit On
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Public Class SI_frmScheduleSIDetail
    Private Sub DataLoad()
        Dim _DT As New DataTable
        _DT = Libs.Data.JS_fReturnDataTable("SI_spScheduleSI_Get", New String() {"@RowID"}, New Object() {RowID}, True)

        ' If no row matches, the controls keep their earlier values.
        If _DT.Rows.Count > 0 Then
            txtSOID.Text = _DT.Rows(0).Item("SOID")
            cldSODate.Text = _DT.Rows(0).Item("SODate")
            txtItemID.Text = _DT.Rows(0).Item("ItemID")
            txtInvUMID.Text = _DT.Rows(0).Item("InvUMID")
            txtVolUMID.Text = _DT.Rows(0).Item("VolUMID")
            txtItemName.Text = _DT.Rows(0).Item("ItemName")
            nudInvQty.Text = _DT.Rows(0).Item("InvQty")
            nudVolQty.Text = _DT.Rows(0).Item("VolQty")
            cldDate1.Text = _DT.Rows(0).Item("Date1")
            cldDate2.Text = _DT.Rows(0).Item("Date2")
        End If


        ' This runs after every load, including Undo, so Status returns to 1 even when no row was
        ' found.
        Status = 1


    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CanEdit = True
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Exit Sub
        If Save() = True Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub

    Private Function Save() As Boolean
        ' Only RowID and the two dates are sent; the other shown fields are never written back.
        Return Libs.Data.JS_fExecuteNonQuery("SI_spScheduleSI_Save", New String() {"@RowID", "@Date1", "@Date2"}, New Object() {RowID, cldDate1.Value, cldDate2.Value}, True)

    End Function

    Private Function BefSave() As Boolean
        ' Old markers are cleared so only the current failures show.
        AP_Err.Clear()

        BefSave = True

        ' DateDiff counts whole days from Date1 to Date2: Date1 on the 10th and Date2 on the 8th
        ' gives -2 and is rejected, while the same day gives 0 and passes.
        If DateDiff(DateInterval.Day, cldDate1.Value, cldDate2.Value) < 0 Then
            AP_Err.SetError(cldDate1, "Từ ngày phải <= Đến ngày")
            AP_Err.SetError(cldDate2, "Từ ngày phải <= Đến ngày")
            BefSave = False

        End If

        ' The start date may fall on the order date but not before it.
        If DateDiff(DateInterval.Day, cldSODate.Value, cldDate1.Value) < 0 Then
            ' With the order on the 5th and Date1 on the 4th, the count is -1, so only Date1 is
            ' flagged.
            AP_Err.SetError(cldDate1, "Lịch giao hàng phải >= Ngày Đơn hàng")
            BefSave = False

        End If

    End Function
End Class
