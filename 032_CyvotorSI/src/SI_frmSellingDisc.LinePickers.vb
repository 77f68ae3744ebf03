' Adds discount lines to the form's grids from pick dialogs and an Excel import. Each pick button
' opens a selection dialog, takes its RowID as a session ID and passes it to a loader. The loader
' runs a stored procedure with @SessionID and merges the returned rows into the matching table
' (detail, object or group), then rebinds that table to its grid. The Excel button instead
' replaces the detail table outright.
Imports Cyvotor.Libs

Partial Public Class SI_frmSellingDisc
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Returns True only when the row's InvUMID and VolUMID texts compare equal under the default
    ''' String.Compare, which is case-sensitive, so "PCS" against "pcs" gives False.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            If (String.Compare(CStr(.Item("InvUMID", _Row).Value), CStr(.Item("VolUMID", _Row).Value)) = 0) Then
                Return True
            Else
                Return False
            End If
        End With
    End Function

    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        Dim _SessionID As String = ""
        Dim _f As New ALL.AL_frmItemSelected
        With _f
            ' A cancelled dialog returns before CFILoad, so the grid is left unchanged.
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            _SessionID = .RowID
        End With
        CFILoad(_SessionID)
    End Sub
    Private Sub CFILoad(ByVal _SessionID As String)
        Dim _dt As New DataTable
        'Return a select query from @SessionID
        _dt = Data.JS_fReturnDataTable("SI_spSellingDiscDetail_CFI", _
                                 New String() {"@SessionID"}, _
                                 New Object() {_SessionID}, True)

        ' A Nothing or empty result leaves the grid as it is. Merge adds the new rows to those
        ' already in _dtDetail instead of replacing them, so repeated picks accumulate. Rows whose
        ' primary key matches an existing row update that row instead.
        If IsNothing(_dt) = False AndAlso _dt.Rows.Count > 0 Then
            _dtDetail.Merge(_dt)
            dgvDetail.DataSource = _dtDetail
            dgvDetail.EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
        End If
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Using _f As New Cyvotor.Libs.JS_frmImport(MenuID)
        With _f
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        End With

        ' The result replaces _dtDetail as a whole, so any rows picked earlier are dropped. The
        ' query is keyed by Common.JS_OutputName, not by a session ID.
        _dtDetail = Data.JS_fReturnDataTable("SI_spSellingDiscDetail_Imp", _
                                 New String() {"@OutputName"}, _
                                 New Object() {Common.JS_OutputName}, True)
        dgvDetail.DataSource = _dtDetail
        End Using
    End Sub

    Private Sub btnCFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFO.Click
        Dim _SessionID As String = ""
        Dim _f As New ALL.AL_frmObjectSelected
        With _f
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            _SessionID = .RowID
        End With

        CFOLoad(_SessionID)
    End Sub

    Private Sub CFOLoad(ByVal _SessionID As String)
        Dim _dt As New DataTable
        'Return a select query from @SessionID
        _dt = Data.JS_fReturnDataTable("SI_spSellingDiscObj_CFO", _
                                 New String() {"@SessionID"}, _
                                 New Object() {_SessionID}, True)

        ' Follows the same pattern as CFILoad, but for _dtObj and dgvObj.
        If IsNothing(_dt) = False AndAlso _dt.Rows.Count > 0 Then
            _dtObj.Merge(_dt)
            dgvObj.DataSource = _dtObj
            dgvObj.EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
        End If

    End Sub
    Private Sub btnCFG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFG.Click
        Dim _SessionID As String = ""
        Dim _f As New ALL.AL_frmItemGrpSelected
        With _f
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            _SessionID = .RowID
        End With
        CFGLoad(_SessionID)
    End Sub
    Private Sub CFGLoad(ByVal _SessionID As String)
        Dim _dt As New DataTable
        'Return a select query from @SessionID
        _dt = Data.JS_fReturnDataTable("SI_spSellingDiscGrp_CFG", _
                                 New String() {"@SessionID"}, _
                                 New Object() {_SessionID}, True)

        ' Follows the same pattern again, for the group table and its grid.
        If IsNothing(_dt) = False AndAlso _dt.Rows.Count > 0 Then
            _dtGrp.Merge(_dt)
            dgvGrp.DataSource = _dtGrp
            dgvGrp.EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
        End If
    End Sub
End Class
