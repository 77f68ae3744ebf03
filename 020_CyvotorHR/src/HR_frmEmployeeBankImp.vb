' Imports employee bank accounts. When the user confirms the import dialog, a stored procedure
' fills the shared DataTable that the grid shows. Saving checks the required columns, marks loaded
' rows as new and sends them through a save procedure. Save depends on a prior load into _dt and
' is enabled only when that load yields grid rows.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Cyvotor.Libs
Public Class HR_frmEmployeeBankImp
    Private _Trans As New JS_Trans("HRES")
#Region " Init Form "
    Private Sub GridList()
        Dim col As New JS_GridCol("RZU6", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            ' The grid stays editable and allows row deletion so the user can correct or drop
            ' imported rows; Save skips deleted rows.
            .ReadOnly = False
            .AllowUserToDeleteRows = True
            .AllowUserToAddRows = False
        End With
    End Sub
#End Region
#Region " Events JS_ActionBar "
    ''' <summary>
    ''' Shared by the load, validation and save steps; each import replaces it, dropping unsaved
    ''' rows.
    ''' </summary>
    Private _dt As New DataTable
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Using frm As New Libs.JS_frmImport(MenuID)
        If frm.ShowDialog(Libs.AP_MainForm) = DialogResult.OK Then
            _dt = Libs.JS_fReturnDataTable("HR_spEmployeeBank_Imp", New String() {"@OutputName"}, New Object() {JS_OutputName}, True)
            dgvList.DataSource = _dt
            If dgvList.RowCount > 0 Then
                Me.JS_ActionBar1.SaveEnable = True
            End If
        End If
        End Using
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CanEdit = True
        Me.JS_ActionBar1.CanEdit = True
        Me.JS_ActionBar1.Status = 1
        Me.JS_ActionBar1.EditEnable = True
        GridList()
    End Sub
    ''' <summary>
    ''' Checks every row rather than stopping at the first, so each empty BankID or BankNo cell gets
    ''' its own error text; null counts as empty.
    ''' </summary>
    Private Function BefSave() As Boolean
        BefSave = True
        With Me.dgvList
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                If Libs.JS_fIsNull(.Item("BankID", i).Value, "").Equals("") Then
                    .Item("BankID", i).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If
                If Libs.JS_fIsNull(.Item("BankNo", i).Value, "").Equals("") Then
                    .Item("BankNo", i).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If
            Next
        End With
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then
            Exit Sub
        End If
        If Me.Save = False Then
            Exit Sub
        End If
        ' Reached only when validation and the database save both succeeded.
        Libs.JS_sAuditLog(MenuID, "Import", "", 0D)
        Libs.JS_sShowAlert("Import danh sách Tài khoản ngân hàng thành công.", "Thông báo")
        ' Emptying the table clears the grid, so the same rows cannot be saved twice.
        _dt.Rows.Clear()
        Me.JS_ActionBar1.SaveEnable = False
    End Sub
    Private Function Save() As Boolean
        Save = False
        Dim cls As New System.Data.SqlClient.SqlCommand
        Dim oCmd As New SqlCommand
        Dim oConn As New SqlConnection(Libs.AP_Code.CNN)
        Dim da As New SqlDataAdapter

        ' Commits the cell being edited so its value reaches _dt before row states are read.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dt.Rows.Count - 1
            If _dt.Rows(i).RowState = DataRowState.Deleted Then
            Else
                If _dt.Rows(i).RowState = DataRowState.Unchanged Then
                    ' An Unchanged row would be left out by GetChanges; marking it Added turns it
                    ' into an insert.
                    _dt.Rows(i).SetAdded()
                End If
                _dt.Rows(i).EndEdit()
            End If
        Next

        Try
            If oConn.State <> ConnectionState.Open Then oConn.Open()

            da.InsertCommand = cls
            With da.InsertCommand
                .Connection = oConn
                ' A timeout of 0 means the command waits without limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HR_spEmployeeBank_Save"
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 15, "EmpRowID")
                .Parameters.Add("@BankID", SqlDbType.NVarChar, 15, "BankID")
                .Parameters.Add("@BankNo", SqlDbType.NVarChar, 20, "BankNo")
            End With
            ' Edited rows go through the same save procedure as new ones.
            da.UpdateCommand = da.InsertCommand
            Dim dtNew As DataTable
            ' Deleted rows are excluded, and no DeleteCommand is set.
            dtNew = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dtNew IsNot Nothing Then
                da.Update(dtNew)
            End If
            Save = True
        Catch ex As Exception
            ' Save stays False, so SaveClick stops before the audit log.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            oConn.Close()
        End Try
    End Function
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        Me.dgvList.AllowUserToAddRows = False
    End Sub

#End Region
End Class
