Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

Public Class CF_frmNationList
    ''' <summary>
    ''' Swapped for a new table on each FindClick. Add and Copy always append to the current one.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Shared by the grid, the editors bound in Bind and the action bar, so they all follow one
    ''' Position.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    Private Sub Grid()
        Dim Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' These settings form the query that Find loads and PrintClick reuses through
            ' SQLResult.
            .SQLSelect = "SELECT * FROM CF_tblNationList"
            .SQLOrder = "NationID"
        End With
    End Sub
    Private Sub Bind()
        ' Bound once at load. Reloads only change bds.DataSource, so NationID, NationName and
        ' IsLocked must remain in every loaded table.
        txtNationID.DataBindings.Add(New Binding("Text", bds, "NationID", True))
        txtNationName.DataBindings.Add(New Binding("Text", bds, "NationName", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    Private Sub LockEdit()
        ' Any rows give status 1 and an empty list gives 0. This is how add (2) and edit (3) are
        ' ended.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else : JS_ActionBar1.Status = 0
        End If
    End Sub

#Region "Commands"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Grid()
        ' Grid supplies the query before Find, and Bind waits until the table with the bound
        ' columns is loaded.
        dgvList.Find()
        Call Bind()
        ' The "Copy" tag registered here is the case SubItemClick handles.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' Setting Nothing before bds makes the grid rebind to the same source and raises
        ' DataSourceChanged.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        Call LockEdit()
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' The new row's position is found by lookup, since the view's order may differ from the
        ' table's.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' The blank row has no IsLocked value, so the box is cleared explicitly.
        chkIsLocked.Checked = False
        txtNationID.Focus()
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                ' An empty list or a missing current row makes Copy a no-op.
                If _dt.Rows.Count <= 0 Then Return
                If bds.Current Is Nothing Then Return
                Dim myRow As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    ' Copies every column, the NationID too. BefSave then reports the duplicate in
                    ' add mode until a new code is entered.
                    myRow(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(myRow)
                bds.Position = Libs.JS_fViewIndex(bds, myRow)
                JS_ActionBar1.Status = 2
                chkIsLocked.Checked = False
                txtNationID.Focus()
        End Select
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim mSQL As String = "CF_spNationList_Del"
        Dim mParameter(0) As SqlClient.SqlParameter
        mParameter(0) = New SqlClient.SqlParameter
        mParameter(0).ParameterName = "@NationID"
        mParameter(0).Value = txtNationID.Text
        ' Captured before RemoveAt, because the ID box shows another record afterwards and the
        ' audit needs the deleted ID.
        Dim pos As Integer = bds.Position
        Dim mID As String = txtNationID.Text
        If JS_fExecuteNonQuery(mSQL, mParameter, True) Then
            bds.RemoveAt(pos)
            Call LockEdit()
            ' With 4 rows, removing pos 3 leaves Count 3 and position moves to 2. Removing pos 1
            ' keeps index 1, now the following row. Pos 0 needs no change.
            If pos = bds.Count Then
                bds.Position = pos - 1
            ElseIf pos > 0 Then
                bds.Position = pos
            End If
            Call JS_sAuditLog(Me.MenuID, "Delete", mID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        ' Focus goes to the name, since StatusChanged disables the ID box for status 3.
        txtNationName.Focus()
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' OrElse skips the name check when the ID check already failed, so each attempt marks at
        ' most one of these two boxes.
        If JS_fErrorPro(txtNationID, Status, "") _
            OrElse JS_fErrorPro(txtNationName, Status, "") Then
            Return False
        End If
        ' The existence check runs only in add mode, since an edited nation's ID already exists.
        If Status = 2 AndAlso JS_fExistID(txtNationID.Text, "CF_tblNationList", "NationID") Then
            AP_Err.SetError(txtNationID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtNationID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Return
        If Save() = False Then Return
        ' The mode is read for the audit before LockEdit returns the bar to browsing.
        Call JS_sAuditLog(Me.MenuID, IIf(Status = 2, "Add", "Edit"), txtNationID.Text, 0)
        Call LockEdit()
    End Sub
    Private Function Save() As Boolean
        Dim tmpReturn As Boolean = False
        Dim mComm As New SqlClient.SqlCommand
        Dim mConnect As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim mTranx As SqlClient.SqlTransaction = Nothing
        Try
            mConnect.Open()
            ' The procedure runs inside this transaction, so a failure leaves nothing committed.
            mTranx = mConnect.BeginTransaction("A")
            With mComm
                .Connection = mConnect
                .CommandTimeout = 0
                .Transaction = mTranx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spNationList_Save"
                .Parameters.AddWithValue("@NationID", txtNationID.Text)
                .Parameters.AddWithValue("@NationName", txtNationName.Text)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            mTranx.Commit()
            ' EndEdit runs only after Commit, so on failure the bound row still holds its pending
            ' change.
            bds.EndEdit()
            tmpReturn = True
        Catch ex As Exception
            ' When Open fails, mTranx is Nothing. The inner Try hides that and any rollback error
            ' so the original message is shown.
            Try : mTranx.Rollback() : Catch ex2 As Exception : End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            mConnect.Close() : mConnect.Dispose() : mComm.Dispose()
        End Try
        Return tmpReturn
    End Function
#End Region

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo reloads the list through Find instead of reverting rows, so unsaved work
        ' disappears.
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' In status 3 the ID box is disabled so the key of an existing nation cannot be changed.
        dgvList.Enabled = Me.CloseButton
        If Status = 3 Then txtNationID.Enabled = False
    End Sub
    Private Sub dgvList_DataSourceChanged(sender As Object, e As EventArgs) Handles dgvList.DataSourceChanged
        ' Brings the bar's status in line with the row count after each rebind.
        Call LockEdit()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mMenuRun As New JS_MenuRun()
        With mMenuRun
            .ReportID = Me.MenuID
            .ModuleID = "CF"
            ' Reuses the grid's query so the printed list matches the screen.
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(mMenuRun)
    End Sub
    Private Sub dgvList_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' Rows whose IsLocked cell gives 1 through JS_fC01 are grey. Otherwise Color.Empty clears
        ' any grey left from an earlier paint.
        If JS_fC01(dgvList("IsLocked", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
        Else
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If
    End Sub
End Class
