' Runs the database maintenance steps chosen by checkboxes when the action bar's edit button is
' clicked, through one JS_DataMaint instance. The form's load handler must run first, because it
' creates that instance and enables the edit button.
Namespace Cyvotor.ERP
Public Class AP_frmDataMaint

    Private _Maint As Cyvotor.Libs.JS_DataMaint

    ''' <summary>
    ''' Hides the edit button first, then runs each checked step in a fixed order: clear, log, data,
    ''' reindex, backup.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.EditVisible = False

        If chkClear.Checked Then
            JS_ActionBar1.Msg("Đang xóa dữ liệu tạm...")
            _Maint.DataClean()
        End If

        If chkLog.Checked Then
            JS_ActionBar1.Msg("Đang dọn dẹp và nén DataLog...")
            _Maint.ShrinkLog()
        End If

        If chkData.Checked Then
            JS_ActionBar1.Msg("Đang dọn dẹp và nén DataFile...")
            _Maint.ShrinkData()
        End If

        If chkIndex.Checked Then
            JS_ActionBar1.Msg("Đang ReIndex DataFile...")
            _Maint.DataIndex()
            ' The log is shrunk again after reindexing, even when chkLog already shrank it.
            _Maint.ShrinkLog()
        End If

        If chkBak.Checked Then
            JS_ActionBar1.Msg("Đang sao lưu dữ liệu...")
            _Maint.DataBackup()
        End If

        JS_ActionBar1.Msg("")
        ' Setting DialogResult closes the form when it was shown modally.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _Maint = New Cyvotor.Libs.JS_DataMaint

        Status = 1
        CanEdit = True

        txtFolder.Text = _Maint.DataFolder()
        JS_ActionBar1.EditEnable = True
    End Sub
End Class
End Namespace
