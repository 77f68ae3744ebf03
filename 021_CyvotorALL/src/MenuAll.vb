' Routes menu requests to the ERP and FR dispatchers held in delegate fields, filling in a
' JS_MenuRun first. JS_TransOpen takes a missing MenuID from the journal entry's TransID, then
' looks up the menu's ModuleID and invokes MenuERPRun only when that menu exists. Menu ID PN is
' sent instead to JS_OpenPN, which finds a verified production norm and opens it under module PM.
' The delegates must be assigned before any call, or the calls do nothing.
Imports Cyvotor.ERP
Imports Cyvotor.FR
Imports Cyvotor.Dock
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Public Module MenuAll
    ''' <summary>
    ''' The main program's menu dispatcher (Cyvotor.ERP.MenuERP), handed in when it starts: this part
    ''' is below the main program and cannot reference it.
    ''' </summary>
    Public MenuERPRun As Action(Of JS_MenuRun), MenuERPId As Action(Of String), MenuFRRun As Action(Of JS_MenuRun)
    Sub JS_MenuFR(ByVal _FR As Cyvotor.Libs.JS_MenuRun)
        MenuFRRun?.Invoke(_FR)
    End Sub
    Sub JS_TransOpen(ByVal _FR As JS_MenuRun)
        ' PN returns before On Error and before the wait message, so errors raised in JS_OpenPN
        ' are not caught here.
        If _FR.MenuID.Equals("PN") Then Call JS_OpenPN(_FR) : Exit Sub
        On Error GoTo ErrProc
        JS_sWait(True, "Đang thực hiện...")
        _FR.IsThrilldown = True
        Dim _DataTable As New DataTable()
        Dim _sSQL As String
        If _FR.MenuID.Equals("") Then
            _sSQL = "SELECT TransID FROM  GJ_tblJournalEntry WHERE (MRowID=@MRowID)"
            _DataTable = JS_fReturnDataTable(_sSQL, New String() {"@MRowID"}, New Object() {_FR.RowID}, False)
            ' With no journal row, the jump skips dispatch; Err.Number is still 0, so only the
            ' wait message is cleared.
            If _DataTable.Rows.Count > 0 Then _FR.MenuID = _DataTable.Rows(0)(0) Else GoTo ErrProc
        End If
        _sSQL = "SELECT ModuleID FROM AP_tblMenuList WHERE (MenuID=@MenuID)"
        _DataTable = JS_fReturnDataTable(_sSQL, New String() {"@MenuID"}, New Object() {_FR.MenuID}, False)
        If _DataTable.Rows.Count > 0 Then
            _FR.ModuleID = _DataTable.Rows(0)(0)
            MenuERPRun?.Invoke(_FR)
        End If
ErrProc:
        JS_sWait(False, "")
        If Err.Number <> 0 Then JS_sErrShow(Err.Description, "Thông báo lỗi ...")
    End Sub
    Sub JS_OpenPN(ByVal _FR As JS_MenuRun)
        Dim _sKeys As String() = {"@MRowID", "@FItemID", "@FColorID", "@FItemSize"}
        Dim _DataTable As New DataTable()
        Dim _sValues As Object() = {"", _FR.ItemID, _FR.ColorID, _FR.ItemSize1}
        _DataTable = JS_fReturnDataTable("PM_spProductionNorm_Verified", _sKeys, _sValues, True)
        If _DataTable.Rows.Count > 0 Then
            _FR.IsThrilldown = True
            _FR.ModuleID = "PM"
            _FR.RowID = _DataTable.Rows(0)("MRowID")
            _FR.EntryID = _DataTable.Rows(0)("MRowID")
            MenuERPRun?.Invoke(_FR)
        End If
    End Sub
    Sub JS_MenuERP(ByVal _MenuID As String)
        JS_sWait(True, "Đang thực hiện...")
        MenuERPId?.Invoke(_MenuID)
        JS_sWait(False, "")
    End Sub
End Module
