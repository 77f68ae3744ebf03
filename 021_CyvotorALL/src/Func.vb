' Holds lookups that query the database through JS_fReturnDataTable and act on whether any rows
' come back. The two Boolean checks show a message and return True when a row is found, so callers
' can stop an edit or delete. The balance and period lookups return the first row's data, or a
' default when there is none. The functions share no state and can be called in any order.
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Public Module Func
    Public Function AP_fLockDebt(ByVal _MRowID As String) As Boolean
        Dim _IsLocked As Boolean = False
        Dim _DataTable As New DataTable
        ' The trailing flag is True where a procedure name is passed and False where raw SQL text
        ' is passed.
        _DataTable = JS_fReturnDataTable("GJ_spJournalEntry_Locked", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        If _DataTable.Rows.Count > 0 Then
            Call JS_sErrorList(_DataTable, "Chứng từ này đã có chứng từ tham chiếu đến, Anh/Chị không thể SỬA/XÓA được." & vbCrLf & "Danh sách chứng từ đã tham chiếu liên quan đến chứng từ này.")
            Return True
        End If
        Return False
    End Function
    Public Function AP_fHadDPR(ByVal _DebtID As String) As Boolean
        Dim _DataTable As New DataTable
        Dim _sSQL As String = "SELECT DebtID FROM DM_tblDebtList WHERE (IsHadDRP=1) AND (DebtID=@DebtID)"
        _DataTable = JS_fReturnDataTable(_sSQL, New String() {"@DebtID"}, New Object() {_DebtID}, False)
        If _DataTable.Rows.Count > 0 Then
            JS_sShowAlert("Chứng từ này đã có Đề xuất chi/Yêu cầu thu.", "Thông báo")
            Return True
        Else
            Return False
        End If
    End Function

    Public Function AP_fDebtObjBal(ByVal _ObjectID As String) As Decimal
        Dim _DataTable As New DataTable
        _DataTable = JS_fReturnDataTable("DM_spDebtObjBal", New String() {"@ObjectID"}, New Object() {_ObjectID}, True)
        If _DataTable.Rows.Count > 0 Then
            Return _DataTable.Rows(0)("BaseBal")
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The AP_tblPeriodList row (PeriodID, QuarterID, YearID) whose dates hold the date, payroll dates
    ''' with _IsHRM; Nothing when no period does. The period pickers read their periods from it.
    ''' </summary>
    Friend Function AP_fPeriodOf(ByVal _Date As Date, ByVal _IsHRM As Boolean) As DataRow
        ' With _IsHRM True the filter reads (@Date BETWEEN HRDate1 AND HRDate2); only the column
        ' pair is spliced into the text, and the date itself stays a parameter.
        Dim _sSQL As String = "SELECT PeriodID, QuarterID, YearID FROM AP_tblPeriodList WHERE (@Date BETWEEN " & If(_IsHRM, "HRDate1 AND HRDate2)", "Date1 AND Date2)")
        Dim _DataTable As DataTable = JS_fReturnDataTable(_sSQL, New String() {"@Date"}, New Object() {_Date}, False)
        If _DataTable.Rows.Count > 0 Then Return _DataTable.Rows(0)
        Return Nothing
    End Function
End Module
