' Maintains a list of VIP customers, with a search grid and a detail panel that share one
' BindingSource, so moving in the grid moves the edit fields. The grid search fills a DataTable.
' The action bar's Add, Copy, Edit, Delete, Save, Undo and Print events change that table or call
' stored procedures. LockEdit returns the bar to View or NoData after each operation. Save runs a
' validation pass first and then a single transactional stored-procedure call.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports System.Data.SqlClient
Public Class RM_frmVIPList

    ''' <summary>
    ''' Holds the rows of the last search; Add, Copy and Delete work on this table, not on the grid.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' The one source bound to the grid, the edit controls and the action bar, so all three always
    ''' show the same current row.
    ''' </summary>
    Private WithEvents bds As New BindingSource


#Region "1. Initialize Grid, Find"

    Private Sub Grid()
        Dim JS_Col As New JS_GridCol(MenuID, dgvList)

        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True

            .CreatePanel()
            ' The grid search builds its query from this select and sorts by mobile number, so
            ' Grid must run before the first Find.
            .SQLSelect = "SELECT * FROM RM_tblVIPList"
            .SQLOrder = "VIPMobile"
        End With
    End Sub

    Private Sub Bind()
        Me.txtVIPRowID.DataBindings.Add("Text", bds, "VIPRowID", True)
        Me.txtVIPMobile.DataBindings.Add("Text", bds, "VIPMobile", True)
        Me.txtVIPName.DataBindings.Add("Text", bds, "VIPName", True)
        Me.txtVIPAddress.DataBindings.Add("Text", bds, "VIPAddress", True)
        Me.txtVIPEmail.DataBindings.Add("Text", bds, "VIPEmail", True)
        Me.txtVIPID.DataBindings.Add("Text", bds, "VIPID", True)
        Me.cmbVIPTypeID.DataBindings.Add("Text", bds, "VIPTypeID", True)
        Me.cldBirthday.DataBindings.Add("Value", bds, "Birthday", True)
    End Sub

    ' Khóa sửa
    Private Sub LockEdit()
        ' An empty source leaves nothing to edit, so the bar switches to NoData instead of View.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = JS_eStatus.View
        Else
            JS_ActionBar1.Status = JS_eStatus.NoData
        End If

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The type combo is filled before Bind so that the bound VIPTypeID text has a matching
        ' item.
        ComboAP.JS_sAPSystemList(Me.cmbVIPTypeID, "VIPTypeID", "")
        Grid()  ' Grid
        dgvList.Find()
        Bind()  ' Bind
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub
#End Region

#Region "3. Find Grid Finish"
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        _dt = JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' Clearing first makes the grid rebind even when bds is the same object as before; the
        ' change also raises DataSourceChanged, which calls LockEdit.
        Me.dgvList.DataSource = Nothing
        Me.dgvList.DataSource = bds
        LockEdit()  ' Khóa sửa
    End Sub

#End Region

#Region "4. Action Bar"

#Region " 4.1 Add "

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' Moves the current position to the index returned for the new last row, so the bound
        ' fields edit the blank row.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = JS_eStatus.AddNew
        Me.cmbVIPTypeID.SelectedIndex = 0
        Me.cldBirthday.Value = Today
        ' Every new record gets a fresh row ID before it is saved; the database call uses it as
        ' the key.
        Me.txtVIPRowID.Text = JS_NewID()
        Me.txtVIPMobile.Focus()
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SubItemClick
        Dim Row As DataRow = _dt.NewRow

        ' Copies every column of the current row into the new row, then replaces the ID below so
        ' the copy is a separate record.
        For i As Integer = 0 To _dt.Columns.Count - 1
            Row.Item(i) = CType(bds.Current, DataRowView).Row.Item(i)
        Next

        _dt.Rows.Add(Row)
        bds.Position = Libs.JS_fViewIndex(bds, Row)
        JS_ActionBar1.Status = JS_eStatus.AddNew
        Me.txtVIPRowID.Text = JS_NewID()
        Me.txtVIPMobile.Focus()
    End Sub
#End Region

#Region " 4.2 Delete "
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The position is read before the delete, because RemoveAt shifts the rows after it.
        Dim i As Integer = bds.Position
        Dim sVIPMobile As String = txtVIPMobile.Text

        If (JS_fExecuteNonQuery("RM_spVIPList_Del", New String() {"@VIPRowID"}, New Object() {txtVIPRowID.Text}, True)) Then
            bds.RemoveAt(i)
            _dt.AcceptChanges()

            ' If the deleted row was last, step back one; for example, deleting index 4 of 5
            ' leaves 4 rows, so the position becomes 3. Otherwise the row that moved into index i
            ' becomes current. At index 0 the source keeps its own position.
            If i = bds.Count Then
                bds.Position = i - 1
            ElseIf i > 0 Then
                bds.Position = i
            End If
            LockEdit()  ' Khóa sửa
            JS_sAuditLog(MenuID, "Delete", sVIPMobile, 0D) ' AuditLog
        End If
    End Sub
#End Region

#Region " 4.3 Edit"
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = JS_eStatus.Edit
        Me.txtVIPName.Focus()
    End Sub
#End Region

#Region " 4.4 Save "
    Private Function BefSave() As Boolean
        If JS_fErrorPro(Me.txtVIPMobile, Status, "") OrElse _
           JS_fErrorPro(Me.cmbVIPTypeID, Status, "") OrElse _
           JS_fErrorPro(Me.txtVIPName, Status, "") Then
            Return False
        ElseIf Status = JS_eStatus.AddNew AndAlso JS_fExistID(Me.txtVIPMobile.Text, "RM_tblVIPList", "VIPRowID") Then
            AP_Err.SetError(txtVIPMobile, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtVIPMobile.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Exit Sub  ' Kiểm tra trước khi lưu
        If Save() Then
            ' The audit text is chosen before LockEdit, because LockEdit resets Status to View and
            ' the Add or Edit mode would be lost.
            JS_sAuditLog(MenuID, IIf(Status = JS_eStatus.AddNew, "Add", "Edit"), txtVIPMobile.Text, 0D) ' AuditLog
            LockEdit()  ' Khóa sửa
        End If
    End Sub

    ' Save
    Private Function Save() As Boolean
        Save = False
        Dim Com As New SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN)

        Dim Tran As SqlTransaction = Nothing

        Try
            Cnn.Open()
            ' The save runs inside a transaction, so a failed procedure call leaves nothing
            ' committed.
            Tran = Cnn.BeginTransaction("A")
            With Com
                .Connection = Cnn
                .CommandTimeout = 0
                .Transaction = Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_spVIPList_Save"

                .Parameters.AddWithValue("@VIPRowID", Me.txtVIPRowID.Text)
                .Parameters.AddWithValue("@VIPMobile", Me.txtVIPMobile.Text)
                .Parameters.AddWithValue("@VIPName", Me.txtVIPName.Text)
                .Parameters.AddWithValue("@Birthday", Me.cldBirthday.Value)
                .Parameters.AddWithValue("@VIPAddress", Me.txtVIPAddress.Text)
                .Parameters.AddWithValue("@VIPEmail", Me.txtVIPEmail.Text)
                .Parameters.AddWithValue("@VIPID", Me.txtVIPID.Text)
                .Parameters.AddWithValue("@VIPTypeID", Me.cmbVIPTypeID.Text)

                .Parameters.AddWithValue("@BranchID", JS_BranchID)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)

                .ExecuteNonQuery()
            End With
            Tran.Commit()
            ' The pending row edit is committed to the bound table only after the database commit
            ' succeeds.
            bds.EndEdit()
            Save = True

        Catch ex As Exception
            Try
                ' Wrapped because Tran is still Nothing if Open failed; that error is swallowed so
                ' the original message is the one shown.
                Tran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            Com.Dispose()
        End Try
    End Function
#End Region

#Region " 4.5 Undo "
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo re-runs the grid search rather than rejecting changes row by row, so unsaved added
        ' or copied rows are dropped.
        dgvList.Find()
    End Sub
#End Region

#Region " 4.6 StatusChanged "
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The grid is enabled or disabled to match CloseButton, which blocks moving to another row
        ' during an edit.
        dgvList.Enabled = CloseButton

        If Status = JS_eStatus.Edit Then
            ' The mobile number cannot be changed on an existing record.
            Me.txtVIPMobile.Enabled = False
        End If
    End Sub
#End Region

#Region "5. DataGrid_DataSourceChanged"
    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()  ' Khóa Edit
    End Sub
#End Region

#Region " 4.7 Print "
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Dim JS_MenuRun As New JS_MenuRun

        With JS_MenuRun
            .ReportID = MenuID
            .ModuleID = "RM"
            ' The report uses the grid's last query, so it prints the same rows the user searched.
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(JS_MenuRun)
    End Sub
#End Region

#End Region

#Region "Others Control"
    Private Sub cmbVIPTypeID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVIPTypeID.SelectedIndexChanged
        ' Shows the second column of the selected type entry as its name.
        txtVIPTypeName.Text = cmbVIPTypeID.ColValue(1)
    End Sub
#End Region
End Class
