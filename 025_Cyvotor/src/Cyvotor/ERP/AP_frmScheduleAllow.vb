Namespace Cyvotor.ERP
Public Class AP_frmScheduleAllow
    Private _List As New AP_clsScheduleAllow

    Private Sub Grid()
        '0. Định nghĩa Grid
        Dim _Col As New Libs.JS_GridCol("SCHA", Me.dgvList)

        '1. Thiết lập định dạng trên Grid
        With Me.dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False 'Không cho dòng trống
            .AllowUserToDeleteRows = False 'Không cho phép xóa
            .ReadOnly = False
        End With
    End Sub

    Private Sub DataLoad()
        _List.DataLoad("%")

        '2. Đổ dữ liệu vào Grid
        Me.dgvList.DataSource = _List.DataList
        ' Every load, whether from Load, Save or Undo, returns the form to status 1; only Edit
        ' sets 3.
        Me.Status = 1
    End Sub

#Region " Forms Events "
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before saving, because the audit log records MenuID.
        Me.MenuID = "SCHA"

        Me.CanEdit = True

        ' Grid must run before DataLoad: with AutoGenerateColumns left on, binding the DataSource
        ' would add a column for every field of the list.
        Me.Grid() 'Tạo khuôn dạng Grid
        Me.DataLoad() 'Đổ Data vào Grid
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Me.Status = 3 'Chế độ sửa
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Reload and audit only after a successful save. A failed save leaves the edits in the
        ' grid.
        If _List.DataSave Then
            Me.DataLoad() 'Reload lại DataSource
            'Đăng ký nhật ký thao tác
            Libs.Subs.JS_sAuditLog(Me.MenuID, "Edit", "", 0D)
        End If
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        '--Không cho phép thêm dòng và xóa dòng trên Grid nếu ActionBar đang khóa
        Me.dgvList.AllowUserToAddRows = False 'Không cho dòng trống
        Me.dgvList.AllowUserToDeleteRows = False 'Không cho phép xóa
        Me.Bar1.Enabled = Not Me.CloseButton 'Khóa không cho lựa chọn trong Chế độ sửa
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo discards unsaved edits by reloading from the data source, not by reverting in
        ' memory.
        Me.DataLoad() 'Reload lai DataUI
    End Sub

    Private Sub btnSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSO.Click
        With Me.dgvList
            For i As Integer = 0 To .RowCount - 1
                ' Sets the column for every loaded user, including rows not visible on screen.
                ' Unchecking the button clears it for all users. AddRows is kept off so RowCount
                ' has no blank new row to write into.
                .Item("IsSO", i).Value = Me.btnSO.Checked
            Next
        End With
    End Sub

    Private Sub btnPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPO.Click
        With Me.dgvList
            For i As Integer = 0 To .RowCount - 1
                .Item("IsPO", i).Value = Me.btnPO.Checked
            Next
        End With
    End Sub

    Private Sub btnPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPP.Click
        With Me.dgvList
            For i As Integer = 0 To .RowCount - 1
                .Item("IsPP", i).Value = Me.btnPP.Checked
            Next
        End With
    End Sub

    Private Sub btnPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPM.Click
        With Me.dgvList
            For i As Integer = 0 To .RowCount - 1
                .Item("IsPM", i).Value = Me.btnPM.Checked
            Next
        End With
    End Sub

    Private Sub btnOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOM.Click
        With Me.dgvList
            For i As Integer = 0 To .RowCount - 1
                .Item("IsOM", i).Value = Me.btnOM.Checked
            Next
        End With
    End Sub

    Private Sub btnFM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFM.Click
        With Me.dgvList
            For i As Integer = 0 To .RowCount - 1
                .Item("IsFM", i).Value = Me.btnFM.Checked
            Next
        End With
    End Sub

    Private Sub btnHRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHRM.Click
        With Me.dgvList
            For i As Integer = 0 To .RowCount - 1
                .Item("IsHRM", i).Value = Me.btnHRM.Checked
            Next
        End With
    End Sub
#End Region

End Class
End Namespace
