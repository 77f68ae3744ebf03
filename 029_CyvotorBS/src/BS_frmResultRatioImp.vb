Imports Cyvotor.Libs

''' <summary>
''' Imports the results of a period from Excel, on the pattern of the UT import screens: JS_frmImport
''' loads the sheet, BS_spResultRatioImp_Load returns the rows read and BS_spResultRatioImp_Save
''' stores them as the branch's results of the period.
''' </summary>
Public Class BS_frmResultRatioImp
    Private _dt As New DataTable

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dgvCol As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
        ComboAP.JS_sAPPeriodList(cmbPeriodID)
        ComboAP.JS_sAPBranchList(cmbBranchID)
        cmbPeriodID.Text = Common.JS_PeriodID
        cmbBranchID.Text = Common.JS_BranchID
        CanAdd = True
        Status = 0
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Using frm As New JS_frmImport(MenuID)
        If frm.ShowDialog(Common.AP_MainForm) <> DialogResult.OK Then Exit Sub
        End Using
        _dt = Data.JS_fReturnDataTable("BS_spResultRatioImp_Load", New String() {"@OutputName"}, New Object() {Common.JS_OutputName}, True)
        dgvList.DataSource = _dt
        ' Save is offered only when the sheet gave rows.
        Status = IIf(_dt.Rows.Count > 0, 1, 0)
        JS_ActionBar1.SaveEnable = (Status = 1)
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        AP_Err.Clear()
        If _dt.Rows.Count <= 0 Then
            Subs.JS_sShowAlert("Không có gì để Import cả.", "Thông báo")
            Exit Sub
        End If
        If Funs.JS_fErrorPro(cmbPeriodID, 2, "") OrElse Funs.JS_fErrorPro(cmbBranchID, 2, "") Then Exit Sub
        Dim _Name As String() = {"@PeriodID", "@BranchID", "@CreatorID", "@OutputName"}
        Dim _Value As Object() = {cmbPeriodID.Text, cmbBranchID.Text, Common.JS_UserID, Common.JS_OutputName}
        If Data.JS_fExecuteNonQuery("BS_spResultRatioImp_Save", _Name, _Value, True) Then
            _dt.Rows.Clear()
            Status = 0
            Subs.JS_sAuditLog(MenuID, "Add", cmbPeriodID.Text, 0)
            Subs.JS_sShowAlert("Đã nhận kết quả thực hiện chỉ tiêu thành công.", "Thông báo")
        End If
    End Sub
End Class
