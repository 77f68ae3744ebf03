' A maintenance form for retail list records: a searchable read-only grid of RM_tblRetailList
' rows, with text boxes and a check box bound to the selected row through one shared
' BindingSource. Searching fills _dt from the grid's SQL, and _dt becomes the source for both the
' grid and the edit controls. Add and Copy append rows to _dt locally, and nothing reaches the
' database until Save runs the save procedure in a transaction. Undo simply re-runs the search, so
' any unsaved local rows are thrown away. Delete calls the delete procedure and then removes the
' row locally.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports D = System.Data
Imports System.Data.SqlClient

Public Class RM_frmRetailList

    ''' <summary>
    ''' Holds the rows from the last search plus any rows added locally; every handler reads and
    ''' writes it through bds.
    ''' </summary>
    Private _dt As New D.DataTable
    Private WithEvents bds As New BindingSource

    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill
        Dim objGridCol As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM RM_tblRetailList"
            .SQLOrder = "RetailID"
        End With
        
    End Sub
    ''' <summary>
    ''' Must run after the first Find, because Find gives bds the columns these bindings name.
    ''' </summary>
    Private Sub Bind()
        Me.txtRetailID.DataBindings.Add(New Binding("Text", bds, "RetailID", True))
        Me.txtRetailName.DataBindings.Add(New Binding("Text", bds, "RetailName", True))
        Me.chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub

    Private Sub LockEdit()
        ' Status becomes 1 when any row is bound and 0 when none is.
        If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        Grid()
        dgvList.Find()
        Bind()
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub

    Private Sub dgvList_FindClick(sender As Object, e As EventArgs) Handles dgvList.FindClick
        ' The search bar builds dgvList.SQLResult from the SQLSelect and SQLOrder set in Grid.
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' Clearing the source first makes the grid rebind even though bds is the same object each
        ' time.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        LockEdit()
        ' When JS_IsWelvoTro is False, add, delete and edit are switched off after every search,
        ' not only the first.
        If Common.JS_IsWelvoTro = False Then
            CanAdd = False
            CanDel = False
            CanEdit = False
        End If
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' The new row's position in the view may not match its table index, so the position is
        ' looked up rather than assumed to be the last one.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        chkIsLocked.Checked = False
        txtRetailID.Focus()
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        If Sender.Tag = "Copy" Then
            If _dt.Rows.Count <= 0 Then Exit Sub
            If bds.Current Is Nothing Then Exit Sub
            ' A deleted DataRow throws when its fields are read, so such rows are skipped before
            ' any column is copied.
            Dim drSrc As D.DataRow = CType(bds.Current, D.DataRowView).Row
            If drSrc.RowState = DataRowState.Deleted Then Exit Sub
            Dim dr As D.DataRow = _dt.NewRow
            ' Every column is copied, RetailID included, so the copy starts with its source's key.
            For i As Integer = 0 To _dt.Columns.Count - 1
                dr(i) = drSrc(i)
            Next
            _dt.Rows.Add(dr)
            bds.Position = Libs.JS_fViewIndex(bds, dr)
            JS_ActionBar1.Status = 2
            chkIsLocked.Checked = False
            txtRetailID.Focus()
        End If
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim SQL As String = "RM_spRetailList_Del"
        Dim prm(0) As SqlParameter

        prm(0) = New SqlParameter
        prm(0).ParameterName = "@RetailID"
        prm(0).Value = Me.txtRetailID.Text

        Dim iPos As Integer = bds.Position

        ' The row is removed locally only when the procedure reports success; otherwise the list
        ' is left as it was.
        If Data.JS_fExecuteNonQuery(SQL, prm, True) Then
            bds.RemoveAt(iPos)
            LockEdit()
            ' Keeps a valid current row after removal. For example, deleting position 2 of three
            ' rows leaves a count of 2, equal to iPos, so the position moves to 1.
            If iPos = bds.Count Then bds.Position = iPos - 1 Else If iPos > 0 Then bds.Position = iPos
            Subs.JS_sAuditLog(MenuID, "Delete", CStr(prm(0).Value), 0D)
        End If

    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        txtRetailName.Focus()
    End Sub
    Private Function BefSave() As Boolean
        If Funs.JS_fErrorPro(txtRetailID, Status, "") _
            OrElse Funs.JS_fErrorPro(txtRetailName, Status, "") Then Return False

        ' The duplicate-key check runs only for new rows; an edit keeps its existing RetailID,
        ' which StatusChanged disables at status 3.
        If Status = JS_eStatus.AddNew _
             AndAlso Data.JS_fExistID(txtRetailID.Text, "RM_tblRetailList", "RetailID") Then
            Common.AP_Err.SetError(txtRetailID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtRetailID.Focus()
            Return False
        End If
        Return True
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Exit Sub
        Dim cmd As New SqlCommand, cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim trans As SqlTransaction = Nothing
        Try
            cnn.Open()
            trans = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' A timeout of 0 makes the command wait without limit.
                .CommandTimeout = 0
                .Transaction = trans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_spRetailList_Save"
                .Parameters.AddWithValue("@RetailID", Me.txtRetailID.Text)
                .Parameters.AddWithValue("@RetailName", txtRetailName.Text)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .ExecuteNonQuery()
            End With
            trans.Commit()

            ' The bound row is committed locally only after the database commit succeeds, so a
            ' failed save leaves the edit pending.
            bds.EndEdit()

            Subs.JS_sAuditLog(MenuID, IIf(Status = JS_eStatus.AddNew, "Add", "Edit"), Me.txtRetailID.Text, 0D)
            ' Resets Status from the add or edit value back to 1 or 0.
            LockEdit()

        Catch ex As Exception
            ' trans is Nothing if Open or BeginTransaction failed, so any error from Rollback is
            ' swallowed and the original message is shown instead.
            Try
                trans.Rollback()
            Catch ex1 As Exception

            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Sub
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try

    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reloads from the database, dropping any unsaved added or copied rows.
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = MyBase.CloseButton
        btnSetup.Enabled = Me.Status = JS_eStatus.Normal
        ' Status 3 is the value set by EditClick, so the key cannot change while editing.
        If Status = 3 Then txtRetailID.Enabled = False
    End Sub

    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim objMenu As New Cyvotor.Libs.JS_MenuRun
        With objMenu
            .ReportID = Me.MenuID
            .ModuleID = "RM"
            .SQL = "SELECT * FROM dbo.RM_tblRetailList"
            .CanPrt = Me.CanPrt
        End With
        FR.MenuFR.JS_MenuFR(objMenu)
    End Sub
    Private Sub dgvList_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' Rows whose IsLocked value gives 1 through JS_fC01 are painted light gray.
        If Funs.JS_fC01(dgvList("IsLocked", e.RowIndex).Value) = 1 Then dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
    End Sub

    Private Sub btnSetup_Click(sender As Object, e As EventArgs) Handles btnSetup.Click
        With New RM_frmRetailSetup
            ' The setup dialog receives the key of the row bound when the button is clicked.
            .RetailID = txtRetailID.Text
            .MenuAllow = MenuAllow
            .ShowDialog(Me)
        End With
    End Sub
End Class
