' Dialog for choosing a period, confirmed with OK only after checks pass. On load, the period
' combo is filled. The Add button runs BefOK, which rejects the period if a journal entry with
' SystemID 'HRM' already exists for it, or if any department lacks a salary or cost account.
' PeriodID reads and writes the combo's text directly, so the caller reads the chosen period after
' OK.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Public Class GJ_frmJournalEntry_HRM

    Private _BranchID As String
    ''' <summary>
    ''' Thuộc tính chi nhánh làm việc
    ''' </summary>
    Public Property BranchID() As String
        Get
            Return _BranchID
        End Get
        Set(ByVal value As String)
            _BranchID = value
        End Set
    End Property

    ''' <summary>
    ''' Thuộc tính kỳ đã chọn
    ''' </summary>
    Public Property PeriodID() As String
        Get
            ' No backing field: the period is whatever text the combo currently shows.
            Return cmbPeriodID.Text
        End Get
        Set(ByVal value As String)
            cmbPeriodID.Text = value
        End Set
    End Property

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ComboAP.JS_sAPPeriodList(cmbPeriodID, "", True)
        Me.Status = 1
    End Sub

    Private Function BefOK() As Boolean
        AP_Err.Clear()
        ' A True result means the combo failed this check, so no query runs.
        If Funs.JS_fErrorPro(cmbPeriodID, 2, "") Then Return False

        Dim dt As New DataTable
        Dim strSQL As String

        strSQL = "SELECT DocumentID FROM GJ_tblJournalEntry WHERE (SystemID='HRM') AND (PeriodID=@PeriodID)"
        dt = Libs.Data.JS_fReturnDataTable(strSQL, _
                        New String() {"@PeriodID"}, _
                        New Object() {cmbPeriodID.Text}, False)
        ' Any matching row blocks posting, but only the first document number is shown; with two
        ' entries, only row 0 appears in the message.
        If dt.Rows.Count > 0 Then
            Subs.JS_sErrShow("Kỳ lương này đã hạch toán. Anh/Chị muốn hạch toán lại thì phải xóa phiếu hạch toán cũ." & vbCrLf & _
                             "Số phiếu hạch toán:" & dt.Rows(0)(0), _
                             "Thông báo lỗi ...")
            Return False
        End If
        ' Either account column being NULL is enough for a department to fail the check.
        strSQL = "SELECT DepartmentID FROM AP_tblDepartmentList WHERE (SalaryAcctID IS NULL) OR (CostAcctID IS NULL)"
        dt = Libs.Data.JS_fReturnDataTable(strSQL, False)
        If dt.Rows.Count > 0 Then
            Subs.JS_sErrShow("Một số mã Bộ phận chưa thiết lập tài khoản định khoản chi phi1 lương." & vbCrLf & _
                             "Anh/Chị vui lòng kiểm tra lại trong Danh mục phòng ban - bộ phận", _
                             "Thông báo lỗi ...")


            Return False
        End If
        Return True
    End Function

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        If Not BefOK() Then Exit Sub
        ' DialogResult becomes OK only when every check in BefOK passed.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
