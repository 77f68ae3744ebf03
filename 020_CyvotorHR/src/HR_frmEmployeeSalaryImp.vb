' Imports employee salary settings into a grid, lets the user review and correct them, and saves
' them through stored procedures. After the import dialog returns OK, a procedure loads the
' imported rows into _dt, which is bound to dgvList. On Save, BefSave flags missing fields and
' effective dates already decided for an employee. Save then marks each remaining row as Added and
' sends it through HR_spEmployeeSalary_Save. Only after a successful save is an audit entry
' written, the table cleared and saving disabled until the next import.
Imports Cyvotor.Libs
Public Class HR_frmEmployeeSalaryImp
    Dim _Trans As New JS_Trans("HRES")
    ''' <summary>
    ''' Shared by the import handler, which replaces it; by Save, which reads row states; and by
    ''' SaveClick, which clears it.
    ''' </summary>
    Dim _dt As New DataTable

  

#Region "Danh sách"
    Private Sub GridList()
        Dim GridLib As New JS_GridCol("RZU3", dgvList)

        With dgvList
            .AutoGenerateColumns = False
            .ReadOnly = False
            ' Rows can be deleted but not added, and Save skips rows in the Deleted state.
            .AllowUserToDeleteRows = True
            .AllowUserToAddRows = False
        End With

        ' CType requires SalaryID to be a JS_GridColComboEx column, otherwise an
        ' InvalidCastException is thrown when the grid is set up.
        JS_sHCSalaryList(CType(dgvList.Columns("SalaryID"), JS_GridColComboEx), "", False)

    End Sub
#End Region

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Using _frm As New JS_frmImport(MenuID)
        If _frm.ShowDialog(AP_MainForm) = Windows.Forms.DialogResult.OK Then
            ' The result replaces _dt entirely, so any unsaved rows from an earlier import are
            ' dropped. Save becomes enabled only when at least one row came back.
            _dt = JS_fReturnDataTable("HR_spEmployeeSalary_Imp", New String() {"@OutputName"}, New Object() {JS_OutputName}, True)
            dgvList.DataSource = _dt
            If dgvList.RowCount > 0 Then
                JS_ActionBar1.SaveEnable = True
            End If
        End If
        End Using

    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These flags make the action bar's edit button, which starts the import, available as
        ' soon as the form opens.
        CanEdit = True
        JS_ActionBar1.CanEdit = True
        JS_ActionBar1.Status = 1
        JS_ActionBar1.EditEnable = True

        GridList()

    End Sub

    ''' <summary>
    ''' Every row is checked without stopping at the first error, so all problem cells are marked at
    ''' once, and any single failure makes the result False.
    ''' </summary>
    Private Function BefSave() As Boolean
        BefSave = True
        With dgvList
            .ErrorClear()
            For _R As Integer = 0 To .RowCount - 1
                ' A value that JS_fIsNull maps to an empty string is treated as missing.
                If JS_fIsNull(.Item("SalaryID", _R).Value, "").Equals("") Then
                    .Item("SalaryID", _R).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If
                If JS_fIsNull(.Item("OrglID", _R).Value, "").Equals("") Then
                    .Item("OrglID", _R).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If
                If JS_fIsNull(.Item("PITID", _R).Value, "").Equals("") Then
                    .Item("PITID", _R).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If
                ' OrElse stops a DBNull value from being compared with 0. A rate of exactly 0 is
                ' rejected as if it were empty.
                If IsDBNull(.Item("SalaryRate", _R).Value) OrElse .Item("SalaryRate", _R).Value = 0 Then
                    .Item("SalaryRate", _R).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If
                ''Kiểm tra nếu trùng ngày quyết định của cùng 1 nhân viên     
                If Not IsDBNull(.Item("EmpRowID", _R).Value) AndAlso Not IsDBNull(.Item("EffectDate", _R).Value) _
                    AndAlso IsCheckDup(CStr(.Item("EmpRowID", _R).Value), CDate(.Item("EffectDate", _R).Value)) Then
                    ' The check runs only when both EmpRowID and EffectDate are present and calls
                    ' the database once per row. The error is also copied to the row so it shows
                    ' in the row header.
                    .Item("EffectDate", _R).ErrorText = "Quyết định lương ngày này bị trùng."
                    .Rows.Item(_R).ErrorText = .Item("EffectDate", _R).ErrorText
                    BefSave = False
                End If
            Next
        End With
    End Function
    ''' <summary>
    ''' True when HR_spEmployeeSalary_Dup returns at least one row for this employee and date.
    ''' </summary>
    Private Function IsCheckDup(ByVal _EmpRowID As String, ByVal _EffectDate As Date) As Boolean
        If JS_fDataRowCount("HR_spEmployeeSalary_Dup", New String() {"@EmpRowID", "@EffectDate"}, _
                             New Object() {_EmpRowID, _EffectDate}, True) > 0 Then
            Return True
        End If
        Return False
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' The order matters, because the audit log, success alert and clearing happen only after
        ' validation and the database write both succeed.
        If Not BefSave() Then Exit Sub
        If Not Save() Then Exit Sub
        JS_sAuditLog(MenuID, "Import", "", 0D)
        JS_sShowAlert("Import danh sách Thiết lập mức lương thành công.", "Thông báo")
        _dt.Rows.Clear()
        JS_ActionBar1.SaveEnable = False

    End Sub

    Private Function Save() As Boolean
        Save = False
        Dim _InsertEmp As New SqlClient.SqlCommand
        Dim _EmpCurrent As New SqlClient.SqlCommand
        Dim Cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim da As New SqlClient.SqlDataAdapter
        ' Commits a pending cell edit so the value being typed reaches _dt before row states are
        ' read.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For _R As Integer = 0 To _dt.Rows.Count - 1
            If _dt.Rows(_R).RowState = DataRowState.Deleted Then
                Continue For
            Else

                ' Rows filled from the procedure come back Unchanged, which GetChanges would
                ' ignore. SetAdded makes the adapter run its insert command for them.
                If _dt.Rows(_R).RowState = DataRowState.Unchanged Then
                    _dt.Rows(_R).SetAdded()
                End If
                _dt.Rows(_R).EndEdit()
            End If
        Next
        Try
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            da.InsertCommand = _InsertEmp
            With da.InsertCommand
                .Connection = Cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HR_spEmployeeSalary_Save"
                ' Each parameter is bound to a source column, so the adapter fills it from every
                ' row it sends.
                .Parameters.Add("@RowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@DecisionNo", SqlDbType.NVarChar, 100, "DecisionNo")
                ' EffectDate supplies @DecisionDate, @EffectDate and @SignerDate alike.
                .Parameters.Add("@DecisionDate", SqlDbType.DateTime, 50, "EffectDate")
               
                .Parameters.Add("@SalaryID", SqlDbType.VarChar, 50, "SalaryID")
                .Parameters.Add("@OrglID", SqlDbType.VarChar, 50, "OrglID")
                ' These fixed values are sent unchanged with every row.
                .Parameters.AddWithValue("@SalaryScaleID1", "")
                .Parameters.AddWithValue("@SalaryScaleID2", "")
                .Parameters.AddWithValue("@ScaleNo1", 0)
                .Parameters.AddWithValue("@ScaleNo2", 0)
                .Parameters.Add("@DayStd", SqlDbType.Decimal, 50, "DayStd")
                .Parameters.Add("@WorkHour", SqlDbType.Decimal, 50, "WorkHour")
                .Parameters.Add("@InsurSalary", SqlDbType.Decimal, 50, "InsurSalary")
                .Parameters.Add("@BasicSalary", SqlDbType.Decimal, 50, "BasicSalary")
                .Parameters.Add("@BonusSalary", SqlDbType.Decimal, 50, "BonusSalary")
                .Parameters.Add("@SalaryRate", SqlDbType.Decimal, 50, "SalaryRate")
                .Parameters.Add("@IncreaseDue", SqlDbType.Int, 50, "IncreaseDue")
                .Parameters.Add("@iInsurSocial", SqlDbType.Int, 50, "iInsurSocial")
                .Parameters.Add("@iInsurHealth", SqlDbType.Int, 50, "iInsurHealth")
                .Parameters.Add("@iInsurJobless", SqlDbType.Int, 50, "iInsurJobless")
                .Parameters.Add("@iUnionFee", SqlDbType.Int, 50, "iUnionFee")
                .Parameters.Add("@iPIT", SqlDbType.Int, 50, "iPIT")
                .Parameters.Add("@IsJobTrial", SqlDbType.Bit, 50, "IsJobTrial")
                .Parameters.Add("@PITID", SqlDbType.VarChar, 10, "PITID")
                .Parameters.Add("@EffectDate", SqlDbType.DateTime, 10, "EffectDate")
                .Parameters.AddWithValue("@Remarks", "")
                .Parameters.AddWithValue("@SignerID", JS_UserID)
                .Parameters.Add("@SignerDate", SqlDbType.DateTime, 50, "EffectDate")
                .Parameters.AddWithValue("@AutomaticText", "")
                ' Sends 1 when _Trans.IsApp is True, otherwise 2.
                .Parameters.AddWithValue("@iApp", IIf(_Trans.IsApp, 1, 2))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@Selected", 1)
            End With
            ' Edited rows still in the Modified state go through the same save procedure as added
            ' ones.
            da.UpdateCommand = da.InsertCommand
            ' GetChanges returns Nothing when no row is Added or Modified, so Update runs only
            ' when something is left to send.
            Dim _choice As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If _choice IsNot Nothing Then da.Update(_choice)

            Save = True
        Catch ex As Exception
            ' The error is shown and the function returns False, so SaveClick skips the audit log
            ' and keeps the rows for another attempt.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on failure, so the connection is released either way.
            Cnn.Dispose()

        End Try
    End Function

    Private Sub dgvList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellValueChanged
        ' A negative column index means the event did not come from a data column.
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvList
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "DepartmentID", "JobTitleID"
                    Dim col As JS_GridColComboEx = CType(.Columns(e.ColumnIndex), JS_GridColComboEx)
                    Select Case _ColName
                        Case "DepartmentID"
                            ' With no selected item there is nothing to copy, so the BranchID cell
                            ' keeps its value.
                            If col.SelectedIndex < 0 Then Exit Select
                            .Item("BranchID", e.RowIndex).Value = col.ColValue("BranchID")
                        Case "JobTitleID"
                            If col.SelectedIndex < 0 Then Exit Select
                            .Item("JobTitleName", e.RowIndex).Value = col.ColValue("JobTitleName")
                    End Select

            End Select
        End With
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Adding rows stays switched off whatever status the action bar moves to, because rows
        ' come only from the import.
        dgvList.AllowUserToAddRows = False
    End Sub
End Class
