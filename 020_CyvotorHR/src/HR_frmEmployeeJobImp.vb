' A form for importing employee job history rows, checking them and saving them to the database.
' The Edit button opens the import dialog, then loads the imported rows into `_dt` and binds them
' to the grid. The Save button first checks every row with `BefSave`. `Save` then writes the added
' and changed rows through one stored procedure, and on success the grid is emptied. While rows
' are edited, choosing a department or job title copies related values into other columns of the
' same row.
Option Strict Off
Option Explicit On

Imports Cyvotor.Libs

Imports System.Data
Imports System.Data.SqlClient
Public Class HR_frmEmployeeJobImp
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Replaced on each import and bound to the grid. `Save` reads the row states of this table,
    ''' not the grid.
    ''' </summary>
    Dim _dt As New DataTable()
    ''' <summary>
    ''' Users can delete rows but not add them, so every row comes from an import. The department
    ''' and job title combo columns are filled here, before `CellValueChanged` reads their
    ''' `ColValue`.
    ''' </summary>
    Private Sub GridList()

        Dim ftpPath As JS_GridCol = New JS_GridCol("RZU2", dgvList)
        'Grid Setup
        With dgvList
            .AutoGenerateColumns = False
            .ReadOnly = False
            .AllowUserToDeleteRows = True
            .AllowUserToAddRows = False
        End With
        Dim dgvDepartmentID As JS_GridColComboEx = dgvList.Columns("DepartmentID")
        ComboAP.JS_sAPDepartmentList(dgvDepartmentID, "", True, True, False)

        Dim dgvJobTitleID As JS_GridColComboEx = dgvList.Columns("JobTitleID")
        ComboHR.JS_sHCJobTitleList(dgvJobTitleID, "", False)


    End Sub


    ''' <summary>
    ''' The Edit button acts as the import command. Cancelling the dialog leaves the current grid
    ''' and table untouched.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Using dlg As New JS_frmImport(Me.MenuID)
        If dlg.ShowDialog(Common.AP_MainForm) = Windows.Forms.DialogResult.OK Then
            _dt = Data.JS_fReturnDataTable("HR_spEmployeeJobHistory_Imp", New String() {"@OutputName"}, New Object() {Common.JS_OutputName}, True)
            ' Unbinding first detaches the grid from the old table before the new one is bound.
            dgvList.DataSource = Nothing
            dgvList.DataSource = _dt
            ' Save stays disabled when the import returned no rows.
            If dgvList.RowCount > 0 Then JS_ActionBar1.SaveEnable = True
        End If
        End Using
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CanEdit = True
        JS_ActionBar1.CanEdit = True
        JS_ActionBar1.Status = 1
        JS_ActionBar1.EditEnable = True
        GridList()
    End Sub

    ''' <summary>
    ''' Clears earlier errors and then checks every row, marking each failing cell instead of
    ''' stopping at the first one. Returns False if any cell failed.
    ''' </summary>
    Private Function BefSave() As Boolean
        Dim bOK As Boolean = True
        With dgvList
            .ErrorClear()

            For i As Integer = 0 To .RowCount - 1
                If Funs.JS_fIsNull(.Item("DepartmentID", i).Value, "").Equals("") Then
                    .Item("DepartmentID", i).ErrorText = "Ô này bắt buộc nhập."
                    bOK = False
                End If

                If Funs.JS_fIsNull(.Item("JobTitleID", i).Value, "").Equals("") Then
                    .Item("JobTitleID", i).ErrorText = "Ô này bắt buộc nhập."
                    bOK = False
                End If

                ' `AndAlso` skips the database check unless both `EmpRowID` and `BeginDate` are
                ' filled. Duplicates are checked only against stored data, not between rows in the
                ' grid.
                If Not Funs.JS_fIsNull(.Item("EmpRowID", i).Value, "").Equals("") AndAlso Not Funs.JS_fIsNull(.Item("BeginDate", i).Value, "").Equals("") AndAlso IsCheckDup(.Item("EmpRowID", i).Value, .Item("BeginDate", i).Value) = True Then
                    .Item("BeginDate", i).ErrorText = "Quyết định công tác ngày này bị trùng."
                    bOK = False
                End If
            Next
        End With
        Return bOK
    End Function
    ''' <summary>
    ''' Returns True when the duplicate procedure returns at least one row for this employee and
    ''' begin date.
    ''' </summary>
    Private Function IsCheckDup(ByVal _EmpRowID As String, ByVal _BeginDate As Date) As Boolean
        If Data.JS_fDataRowCount("HR_spEmployeeJobHistory_Dup", New String() {"@EmpRowID", "@BeginDate"}, New Object() {_EmpRowID, _BeginDate}, True) > 0 Then
            Return True
        End If
        Return False
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Because validation runs first, nothing is written if any row fails.
        If Not BefSave() Then Exit Sub
        If Not Save() Then Exit Sub

        Subs.JS_sAuditLog(Me.MenuID, "Import", "", 0D)
        Subs.JS_sShowAlert("Import danh sách Vị trí công việc thành công.", "Thông báo")
        ' Emptying the table clears the bound grid, so the saved rows cannot be sent a second
        ' time.
        _dt.Rows.Clear()

        JS_ActionBar1.SaveEnable = False
    End Sub
    Private Function Save() As Boolean
        Dim bOK As Boolean = False

        Dim cmd As New SqlCommand
        Dim cmdIns = New SqlCommand
        Dim sqlCNN As New SqlConnection(Common.AP_Code.CNN)
        Dim sqlDA As New SqlDataAdapter
        ' Commits any pending cell edit into `_dt` before the row states are read.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)

        ' Unchanged rows are marked Added so the adapter runs the insert command for them.
        ' Modified rows keep their state, and deleted rows are left out by `GetChanges`.
        For i As Integer = 0 To _dt.Rows.Count - 1
            If _dt.Rows(i).RowState = DataRowState.Deleted Then
            ElseIf _dt.Rows(i).RowState = DataRowState.Unchanged Then
                _dt.Rows(i).SetAdded()
                _dt.Rows(i).EndEdit()
            Else
                _dt.Rows(i).EndEdit()
            End If
        Next
        Try
            If sqlCNN.State <> ConnectionState.Open Then sqlCNN.Open()
            sqlDA.InsertCommand = cmd
            With sqlDA.InsertCommand
                .Connection = sqlCNN
                ' A timeout of 0 lets the command wait without limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HR_spEmployeeJobHistory_Save"
                ' Each mapped parameter takes its value from the named column of the row being
                ' sent.
                .Parameters.Add("@RowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@DepartmentID", SqlDbType.VarChar, 50, "DepartmentID")
                .Parameters.Add("@BranchID", SqlDbType.VarChar, 50, "BranchID")
                .Parameters.Add("@JobTitleID", SqlDbType.VarChar, 50, "JobTitleID")
                .Parameters.Add("@DecisionNo", SqlDbType.NVarChar, 100, "DecisionNo")
                .Parameters.Add("@DecisionDate", SqlDbType.DateTime, 50, "DecisionDate")
                .Parameters.Add("@BeginDate", SqlDbType.DateTime, 50, "BeginDate")
                .Parameters.Add("@SignerDate", SqlDbType.DateTime, 50, "BeginDate")
                .Parameters.AddWithValue("@Remarks", "")
                .Parameters.AddWithValue("@AutomaticText", "")
                ' The current user is recorded as signer, manager and creator on every row.
                .Parameters.AddWithValue("@SignerID", Common.JS_UserID)
                .Parameters.AddWithValue("@ManagerID", Common.JS_UserID)
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)

            End With
            ' Updates reuse the same save procedure, so Modified rows are saved the same way as
            ' Added ones.
            sqlDA.UpdateCommand = sqlDA.InsertCommand
            Dim sDataTable As DataTable
            ' Added (4) + Modified (16) = 20, the same as combining the two flags with Or, so rows
            ' in either state are selected.
            sDataTable = _dt.GetChanges(DataRowState.Added + DataRowState.Modified)
            ' `GetChanges` returns Nothing when no row matches. Then nothing is sent, but `bOK` is
            ' still set to True.
            If sDataTable Is Nothing = False Then
                sqlDA.Update(sDataTable)
            End If
            bOK = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Disposing the connection closes it on both the success and the error path.
            sqlCNN.Dispose()
        End Try
        Return bOK
    End Function

    ''' <summary>
    ''' Choosing a department copies its `BranchID`, and choosing a job title copies its name, into
    ''' the same row. With no selection, the earlier values stay.
    ''' </summary>
    Private Sub dgvList_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellValueChanged

        ' The header row raises this event with a column index of -1.
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvList
            If .CurrentCell Is Nothing Then Exit Sub
            Dim sName As String = .Columns(e.ColumnIndex).Name
            Select Case sName
                Case "DepartmentID", "JobTitleID"
                    Dim dgvCbo As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    Select Case sName
                        Case "DepartmentID"
                            If dgvCbo.SelectedIndex < 0 Then Exit Sub
                            .Item("BranchID", e.RowIndex).Value = dgvCbo.ColValue("BranchID")
                        Case "JobTitleID"
                            If dgvCbo.SelectedIndex < 0 Then Exit Sub
                            .Item("JobTitleName", e.RowIndex).Value = dgvCbo.ColValue("JobTitleName")
                    End Select
            End Select
        End With
    End Sub
End Class
