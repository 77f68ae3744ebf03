Imports Cyvotor.Libs

''' <summary>
''' Approval state of one document for one user: DataLoad reads the approvals given so far
''' (AP_spApprovedLog_Load) and the user's rights and levels on the document (AP_spApprovedLog_Get);
''' Save approves (iAppSave 1) or revokes (0) it with the remarks (AP_spApprovedLog_Save).
''' </summary>
Public Class AP_clsApprovedLog
    ''' <summary>
    ''' MRowID and TransID pick the document and are sent to all three stored procedures, so set
    ''' them before calling DataLoad or Save.
    ''' </summary>
    Property MRowID As String = ""
    Property TransID As String = ""
    Property BranchID As String = ""
    Property UserID As String = ""
    ''' <summary>
    ''' Amount and BranchID go only to AP_spApprovedLog_Get, so the levels, MaxAmount and IsOver it
    ''' returns can differ with the amount; Save sends neither.
    ''' </summary>
    Property Amount As Decimal = 0
    Property Remarks As String = ""
    Property DataList As New DataTable
    Property iAppStatus As Byte = 0
    Property iAppSave As Byte = 0
    Property IsAllowAP As Boolean = False
    Property IsAllowRL As Boolean = False
    Property iLevel As Byte = 0
    Property iLevelSave As Byte = 0
    Property MaxAmount As Decimal = 0
    Property IsOver As Boolean = False

    Public Sub DataLoad()
        DataList = Data.JS_fReturnDataTable("AP_spApprovedLog_Load", New String() {"@MRowID", "@TransID"}, New Object() {MRowID, TransID}, True)
        Dim _DataTable As DataTable = Data.JS_fReturnDataTable("AP_spApprovedLog_Get", New String() {"@MRowID", "@TransID", "@BranchID", "@UserID", "@Amount"}, New Object() {MRowID, TransID, BranchID, UserID, Amount}, True)
        ' When Get returns no row, the approval fields keep what they already held: the defaults
        ' on a new object, or the results of an earlier load. DataList has already been replaced
        ' by then.
        If _DataTable.Rows.Count <= 0 Then Exit Sub
        With _DataTable.Rows(0)
            iAppStatus = Funs.JS_fIsNull(.Item("iAppStatus"), 0)
            iAppSave = Funs.JS_fIsNull(.Item("iAppSave"), 0)
            ' A flag is True only when JS_fC01 yields exactly 1.
            IsAllowAP = Funs.JS_fC01(.Item("IsAllowAP")) = 1
            IsAllowRL = Funs.JS_fC01(.Item("IsAllowRL")) = 1
            iLevel = Funs.JS_fIsNull(.Item("iLevel"), 0)
            iLevelSave = Funs.JS_fIsNull(.Item("iLevelSave"), 0)
            MaxAmount = Funs.JS_fIsNull(.Item("MaxAmount"), 0)
            IsOver = Funs.JS_fC01(.Item("IsOver")) = 1
        End With
    End Sub

    ''' <summary>
    ''' Returns the result of JS_fExecuteNonQuery as it is. DataList and the flags are not
    ''' refreshed, so call DataLoad again to read the new state.
    ''' </summary>
    Public Function Save() As Boolean
        Return Data.JS_fExecuteNonQuery("AP_spApprovedLog_Save", New String() {"@MRowID", "@TransID", "@UserID", "@iAppSave", "@Remarks"}, New Object() {MRowID, TransID, UserID, iAppSave, Remarks}, True)
    End Function
End Class
