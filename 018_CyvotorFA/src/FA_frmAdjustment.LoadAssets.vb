' Fetches a session's adjustment detail rows, using the offset accounts of the selected profile,
' and merges them into the detail table shown in the grid.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.FM_Modules
Imports fx_Base = Cyvotor.Libs.AppFunc
Imports fx_Data = Cyvotor.Libs.Data
Imports fx_Extend = Cyvotor.Libs.fExtend
Imports fx_FA = Cyvotor.FA.FA_fAppFunc

Partial Public Class FA_frmAdjustment
    Inherits Libs.JS_Form

#Region "=== Var Defines ==="
#End Region
#Region "=== Load data"
    Private Sub LoadFAB(ByVal _SessionID As String)
        Dim dt As New DataTable
        dt = fx_Data.JS_fReturnDataTable("FA_spAdjustmentDetail_Get", _
                                         New String() {"@SessionID", "@OffFAAcctID", "@OffDepAcctID"}, _
                                         New Object() {_SessionID, cmbProfileID.ColValue("AcctID1"), _
                                                       cmbProfileID.ColValue("AcctID2")}, _
                                         True)
        ' Merging with preserveChanges True keeps pending edits on rows already in _dtD, and
        ' MissingSchemaAction.Ignore drops any returned columns that _dtD lacks.
        _dtD.Merge(dt, True, MissingSchemaAction.Ignore)
        ' Clearing the binding first makes the grid re-read _dtD even though the same table object
        ' is assigned back.
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtD
    End Sub
#End Region
End Class
