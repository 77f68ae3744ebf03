' Manages the insurance card, work accident, vacation, pause and resignation tabs of the employee
' form, each keyed by the employee row ID in txtEmpRowID. Each list tab has a load method that
' fills a DataTable field from the database and binds it to its grid; the card, accident and pause
' loads also set which action bar buttons are enabled. Add, Edit and double-click open a detail
' dialog with Status 2, 3 or 1, and Add and Edit reload the tab after the dialog closes. The
' resignation fields are unlocked by an edit button, then either saved in one transaction or
' reverted from _dtList.
Imports System.Data.SqlClient
Imports Cyvotor.Libs

Partial Public Class HR_frmEmployeeList
    Inherits Cyvotor.Libs.JS_Form

#Region "BHYT"
    Private Sub BHYT()
        ' Reloads the health insurance cards of the employee in txtEmpRowID, then the bar as TNLD does.
        _dtBHYT = SubTable("HR_spEmployeeInsurCard_Load")
        Me.dgvBHYT.DataSource = _dtBHYT
        SubBar(JS_ActionBarBHYT, dgvBHYT)
    End Sub

    ''' <summary>
    ''' The new record gets a fresh ID from JS_NewID before the dialog opens, and the grid is
    ''' reloaded after ShowDialog returns whether or not anything was saved.
    ''' </summary>
    Private Sub JS_ActionBarBHYT_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarBHYT.AddClick
        With New HR_frmEmployeeInsurCard
            .MenuID = MenuID
            .MenuAllow = MenuAllow
            .RowID = JS_NewID()
            .EmpRowID = Me.txtEmpRowID.Text
            .EmployeeID = Me.txtEmployeeID.Text
            .EmployeeName = Me.txtEmployeeName.Text
            .Status = 2
            .ShowDialog()
        End With
        BHYT()
    End Sub

    ''' <summary>
    ''' Deletes the card on the current row by its RowID column; with no current cell, as on an
    ''' empty grid, nothing is sent, and the grid is reloaded only if JS_fExecuteNonQuery reports
    ''' success.
    ''' </summary>
    Private Sub JS_ActionBarBHYT_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarBHYT.DeleteClick
        If Me.dgvBHYT.CurrentCell Is Nothing Then Return

        Dim _strSQL As String = "HR_spEmployeeInsurCard_Del"
        Dim _sParameter(0) As SqlParameter
        _sParameter(0) = New System.Data.SqlClient.SqlParameter
        _sParameter(0).ParameterName = "@RowID"
        _sParameter(0).Value = Me.dgvBHYT.Item("RowID", Me.dgvBHYT.CurrentCell.RowIndex).Value
        If JS_fExecuteNonQuery(_strSQL, _sParameter, True) Then BHYT()
    End Sub

    ''' <summary>
    ''' Opens the same dialog as Add but with the selected row's RowID and Status 3; the row comes
    ''' from CurrentCell, not from where the mouse is.
    ''' </summary>
    Private Sub JS_ActionBarBHYT_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarBHYT.EditClick
        If Me.dgvBHYT.CurrentCell Is Nothing Then Return

        With New HR_frmEmployeeInsurCard
            .MenuID = MenuID
            .MenuAllow = MenuAllow
            .RowID = Me.dgvBHYT.Item("RowID", Me.dgvBHYT.CurrentCell.RowIndex).Value
            .EmpRowID = Me.txtEmpRowID.Text
            .EmployeeID = Me.txtEmployeeID.Text
            .EmployeeName = Me.txtEmployeeName.Text
            .Status = 3
            .ShowDialog()
        End With
        BHYT()
    End Sub

    Private Sub dgvBHYT_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBHYT.CellDoubleClick
        If Me.dgvBHYT.CurrentCell Is Nothing Then Return
        ' A click on a column or row header gives a RowIndex or ColumnIndex of -1, which the RowID
        ' lookup below cannot use, so those clicks are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return

        ' The dialog opens with Status 1 and, unlike Add and Edit, the grid is not reloaded
        ' afterwards.
        With New HR_frmEmployeeInsurCard
            .MenuID = MenuID
            .MenuAllow = MenuAllow
            .RowID = Me.dgvBHYT.Item("RowID", e.RowIndex).Value
            .EmpRowID = Me.txtEmpRowID.Text
            .EmployeeID = Me.txtEmployeeID.Text
            .EmployeeName = Me.txtEmployeeName.Text
            .Status = 1
            .ShowDialog()
        End With
    End Sub
#End Region

#Region "TNLD"
    Private Sub GridAccid()
        ' The column layout comes from the "HRETNLD" key; the grid is then read-only with no add
        ' or delete rows, so users change accident records through the dialogs rather than in the
        ' grid cells.
        Dim _GridCol As New JS_GridCol("HRETNLD", Me.dgvAccid)
        With Me.dgvAccid
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub

    Private Sub TNLD()
        _dtAccid = JS_fReturnDataTable("HR_spEmployeeInsurAccid_Load", New String() {"@EmpRowID"}, New Object() {Me.txtEmpRowID.Text}, True)
        Me.dgvAccid.DataSource = _dtAccid
        ' Add needs the form's Status to be 1 as well as CanAdd. Edit needs at least one row, and
        ' Delete and Print are tied to Edit, so with 0 rows all three are off whatever CanDel or
        ' CanPrt hold, and with 3 rows but CanEdit False they are off too.
        JS_ActionBarAccid.AddEnable = IIf(Me.Status = 1, CanAdd, False)
        JS_ActionBarAccid.EditEnable = IIf(Me.dgvAccid.RowCount > 0, CanEdit, False)
        JS_ActionBarAccid.DelEnable = JS_ActionBarAccid.EditEnable AndAlso CanDel
        JS_ActionBarAccid.PrintEnable = JS_ActionBarAccid.EditEnable AndAlso CanPrt
    End Sub

    Private Sub JS_ActionBarAccid_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarAccid.AddClick
        With New HR_frmEmployeeInsurAccid
            .MenuID = MenuID
            .MenuAllow = MenuAllow
            .RowID = JS_NewID()
            .EmpRowID = Me.txtEmpRowID.Text
            .EmployeeID = Me.txtEmployeeID.Text
            .EmployeeName = Me.txtEmployeeName.Text
            .Status = 2
            .ShowDialog()
        End With
        TNLD()
    End Sub

    Private Sub JS_ActionBarAccid_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarAccid.DeleteClick
        If Me.dgvAccid.CurrentCell Is Nothing Then Return

        ' Same flow as the card delete: the current row's RowID goes to the delete procedure and
        ' the accident grid reloads only on success.
        Dim _strSQL As String = "HR_spEmployeeInsurAccid_Del"
        Dim _sParameter(0) As SqlParameter
        _sParameter(0) = New System.Data.SqlClient.SqlParameter
        _sParameter(0).ParameterName = "@RowID"
        _sParameter(0).Value = Me.dgvAccid.Item("RowID", Me.dgvAccid.CurrentCell.RowIndex).Value
        If JS_fExecuteNonQuery(_strSQL, _sParameter, True) Then TNLD()
    End Sub

    Private Sub JS_ActionBarAccid_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarAccid.EditClick
        If Me.dgvAccid.CurrentCell Is Nothing Then Return

        With New HR_frmEmployeeInsurAccid
            .MenuID = MenuID
            .MenuAllow = MenuAllow
            .RowID = Me.dgvAccid.Item("RowID", Me.dgvAccid.CurrentCell.RowIndex).Value
            .EmpRowID = Me.txtEmpRowID.Text
            .EmployeeID = Me.txtEmployeeID.Text
            .EmployeeName = Me.txtEmployeeName.Text
            .Status = 3
            .ShowDialog()
        End With
        TNLD()
    End Sub

    Private Sub dgvAccid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAccid.CellDoubleClick
        If Me.dgvAccid.CurrentCell Is Nothing Then Return
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return

        With New HR_frmEmployeeInsurAccid
            .MenuID = MenuID
            .MenuAllow = MenuAllow
            .RowID = Me.dgvAccid.Item("RowID", e.RowIndex).Value
            .EmpRowID = Me.txtEmpRowID.Text
            .EmployeeID = Me.txtEmployeeID.Text
            .EmployeeName = Me.txtEmployeeName.Text
            .Status = 1
            .ShowDialog()
        End With
    End Sub
#End Region

#Region "Vacation"
    Private Sub GridVL()
        ' Unlike the other grids, this one hides zero values and gets a summary bar; CreatePanel
        ' is called after IsUseSummaryBar is switched on.
        Dim _GridCol As New JS_GridCol("HREVL", Me.dgvVL)
        With Me.dgvVL
            .IsHideZero = True
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSummaryBar = True
            .CreatePanel()
            .ReadOnly = True
        End With
    End Sub

    Private Sub Vacation()
        Dim _Param(0) As SqlParameter
        _Param(0) = New SqlParameter
        _Param(0).ParameterName = "@EmpRowID"
        _Param(0).Value = Me.txtEmpRowID.Text
        _dtVL = JS_fReturnDataTable("HR_spEmployeeVLMaster_Load", _Param, True)
        ' Clearing DataSource first drops the old binding, so the grid rebinds to the newly loaded
        ' table.
        Me.dgvVL.DataSource = Nothing
        Me.dgvVL.DataSource = _dtVL
    End Sub
#End Region

#Region "Pause"
    Private Sub GridPause()
        Dim _GridCol As New JS_GridCol("HREP", Me.dgvPause)
        With Me.dgvPause
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub

    Private Sub Pause()
        ' Rows are sorted by Date1 ascending and, within equal Date1, by Date2 descending; the
        ' employee row ID is passed as a parameter rather than joined into the text.
        Dim _Sql_ As String = "SELECT * FROM HR_tblEmployeePause WHERE (EmpRowID=@EmpRowID) ORDER BY Date1, Date2 DESC"
        _dtPause = JS_fReturnDataTable(_Sql_, New String() {"@EmpRowID"}, New Object() {Me.txtEmpRowID.Text}, False)
        Me.dgvPause.DataSource = Nothing
        Me.dgvPause.DataSource = _dtPause
        ' Same enabling rules as the accident tab: Add needs Status 1, and Delete and Print follow
        ' Edit, which needs at least one row.
        JS_ActionBarPause.AddEnable = IIf(Me.Status = 1, CanAdd, False)
        JS_ActionBarPause.EditEnable = IIf(Me.dgvPause.RowCount > 0, CanEdit, False)
        JS_ActionBarPause.DelEnable = JS_ActionBarPause.EditEnable AndAlso CanDel
        JS_ActionBarPause.PrintEnable = JS_ActionBarPause.EditEnable AndAlso CanPrt
    End Sub

    Private Sub JS_ActionBarPause_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarPause.AddClick
        With New HR_frmEmployeePause
            ' The pause dialog and the delete audit entry both use MenuID with "P" appended, so a
            ' MenuID of "HR05" becomes "HR05P" for pause actions.
            .MenuID = MenuID & "P"
            .MenuAllow = MenuAllow
            .RowID = JS_NewID()
            .EmpRowID = Me.txtEmpRowID.Text
            .EmployeeID = Me.txtEmployeeID.Text
            .EmployeeName = Me.txtEmployeeName.Text
            .Status = 2
            .ShowDialog()
        End With
        Pause()
    End Sub

    Private Sub JS_ActionBarPause_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarPause.DeleteClick
        If Me.dgvPause.CurrentCell Is Nothing Then Return

        Dim _strSQL As String = "HR_spEmployeePause_Del"
        Dim _sParameter(0) As SqlParameter
        _sParameter(0) = New System.Data.SqlClient.SqlParameter
        _sParameter(0).ParameterName = "@RowID"
        _sParameter(0).Value = Me.dgvPause.Item("RowID", Me.dgvPause.CurrentCell.RowIndex).Value
        ' The audit entry is written only after the delete succeeds, and before the grid is
        ' reloaded.
        If JS_fExecuteNonQuery(_strSQL, _sParameter, True) Then
            JS_sAuditLog(MenuID & "P", "Delete", Me.txtEmployeeID.Text, 0D)
            Pause()
        End If
    End Sub

    Private Sub JS_ActionBarPause_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarPause.EditClick
        If Me.dgvPause.CurrentCell Is Nothing Then Return

        With New HR_frmEmployeePause
            .MenuID = MenuID & "P"
            .MenuAllow = MenuAllow
            .RowID = Me.dgvPause.Item("RowID", Me.dgvPause.CurrentCell.RowIndex).Value
            .EmpRowID = Me.txtEmpRowID.Text
            .EmployeeID = Me.txtEmployeeID.Text
            .EmployeeName = Me.txtEmployeeName.Text
            .Status = 3
            .ShowDialog()
        End With
        Pause()
    End Sub

    Private Sub dgvPause_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPause.CellDoubleClick
        If Me.dgvPause.CurrentCell Is Nothing Then Return
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return

        With New HR_frmEmployeePause
            .MenuID = MenuID & "P"
            .MenuAllow = MenuAllow
            .RowID = Me.dgvPause.Item("RowID", e.RowIndex).Value
            .EmpRowID = Me.txtEmpRowID.Text
            .EmployeeID = Me.txtEmployeeID.Text
            .EmployeeName = Me.txtEmployeeName.Text
            .Status = 1
            .ShowDialog()
        End With
    End Sub
#End Region

#Region "Xu ly nghi viec"
    ''' <summary>
    ''' Switches the resignation fields between editing and read mode: Save and Undo follow _Enable,
    ''' while Edit takes the opposite and also needs CanEdit and Status 1. Example: _Enable False,
    ''' CanEdit True and Status 1 enable Edit; with Status 2, Edit stays disabled.
    ''' </summary>
    Private Sub QuitStatus(ByVal _Enable As Boolean)
        Me.cmbQuitID.Enabled = _Enable
        Me.cldQuitDate.Enabled = _Enable
        Me.cldQuitedDate.Enabled = _Enable
        Me.txtQuitedNo.Enabled = _Enable
        Me.txtQuitedText.Enabled = _Enable
        Me.btnQuitID.Enabled = _Enable
        Me.btnQEdit.Enabled = (Not _Enable AndAlso CanEdit) And Me.Status = 1
        Me.btnQSave.Enabled = _Enable
        Me.btnQUndo.Enabled = _Enable
    End Sub

    Private Sub btnQEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQEdit.Click
        QuitStatus(True)
    End Sub

    Private Sub btnQUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQUndo.Click
        QuitStatus(False)
        ' CancelEdit discards the binding source's pending edit, then RejectChanges rolls every
        ' row of _dtList back to its state at the last AcceptChanges, not only the resignation
        ' fields.
        bds.CancelEdit()
        _dtList.RejectChanges()
    End Sub

    Private Sub btnQSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQSave.Click
        ' The fields are locked and the _dtList changes accepted only when the save commits; on
        ' failure the fields stay editable so the user can retry or undo.
        If QuitSave(Me.txtEmpRowID.Text) Then
            QuitStatus(False)
            _dtList.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Saves the resignation fields in one transaction and returns True only after the commit.
    ''' </summary>
    Private Function QuitSave(ByVal _EmpRowID As String) As Boolean
        Dim _bOK As Boolean = False
        Dim _Cmd As New SqlCommand
        Dim _Cnn As New SqlConnection(AP_Code.CNN())
        Dim _Tran As SqlTransaction = Nothing
        ' _JobRowID is filled before the connection opens, so it keeps the new ID even if the save
        ' fails.
        If _JobRowID = "" Then _JobRowID = JS_NewID()
        Try
            _Cnn.Open()
            _Tran = _Cnn.BeginTransaction("A")
            With _Cmd
                .Connection = _Cnn
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = _Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spEmployeeList_QSave"
                .Parameters.AddWithValue("@EmpRowID", _EmpRowID)
                ' QuitID is sent as the combo box's displayed text, and both dates as the calendar
                ' controls' values.
                .Parameters.AddWithValue("@QuitID", Me.cmbQuitID.Text)
                .Parameters.AddWithValue("@QuitDate", Me.cldQuitDate.Value)
                .Parameters.AddWithValue("@QuitedDate", Me.cldQuitedDate.Value)
                .Parameters.AddWithValue("@QuitedNo", Me.txtQuitedNo.Text)
                .Parameters.AddWithValue("@QuitedText", Me.txtQuitedText.Text)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            _Tran.Commit()
            _bOK = True
        Catch ex As Exception
            ' If Open or BeginTransaction threw, _Tran is still Nothing and Rollback raises an
            ' exception, which this inner handler swallows so that the original error is the one
            ' shown.
            Try
                _Tran.Rollback()
            Catch ex2 As Exception

            End Try
            ' After the error is shown, _bOK is still False, so the caller leaves the fields in
            ' edit mode.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Close and Dispose run on every path, including when the connection never opened.
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try
        Return _bOK
    End Function
#End Region

End Class
