Imports Cyvotor.Libs
Imports System.Data.SqlClient

''' <summary>
''' PITTable [PIT]: the personal income tax tables (HI_tblPITTable, which ComboHR.JS_sHIPITList
''' offers to each employee's salary) with their brackets: from Amount1 to Amount2 the rate PITRate.
''' The brackets are staged under RowID (HI_spPITTableDetailTmp_Save) and HI_spPITTable_Save makes
''' them the table's.
''' </summary>
Public Class HI_frmPITTable
    ''' <summary>
    ''' Rows of the table list behind bds: replaced on each find, and given a blank row on Add.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Brackets of the table shown; each LoadDetail replaces it, so unsaved bracket edits are lost
    ''' whenever it reloads.
    ''' </summary>
    Private _dtD As New DataTable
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
            .SQLSelect = "SELECT * FROM HI_tblPITTable"
            .SQLOrder = "PITID"
        End With
    End Sub
    Private Sub GridDetail()
        Dim Col As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .ReadOnly = False
        End With
        JS_GridBar1.DataGrid = dgvDetail
        JS_GridBar1.PKID = "RowID"
    End Sub
    ''' <summary>
    ''' The boxes follow the current row of bds, so moving in the list changes txtPITID, and its
    ''' TextChanged reloads the brackets.
    ''' </summary>
    Private Sub Bind()
        txtPITID.DataBindings.Add(New Binding("Text", bds, "PITID", True))
        txtPITName.DataBindings.Add(New Binding("Text", bds, "PITName", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    ''' <summary>
    ''' Status 1 when there is a row to view, 0 when the list is empty; Add sets 2 and Edit sets 3.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' The list is replaced, not merged; DataSource is cleared before rebinding so the grid
        ' takes up the new table.
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub LoadDetail(ByVal _PITID As String)
        ' The same table goes to the grid and to the grid bar, so both work on one set of rows.
        _dtD = Data.JS_fReturnDataTable("HI_spPITTableDetail_Load", New String() {"@PITID"}, New Object() {_PITID}, True)
        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
    End Sub

    Private Sub txtPITID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPITID.TextChanged
        ' The brackets being entered stay while adding or editing.
        If Status > 1 Then Exit Sub
        LoadDetail(txtPITID.Text)
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' Moves bds onto the row just added, so the bound boxes edit it.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        chkIsLocked.Checked = False
        LoadDetail("")
        ' A new table starts with one bracket; the bar's Tách dòng copies it into the next ones.
        _dtD.Rows.Add(Funs.JS_NewID(), 0, 0, 0)
        txtPITID.Focus()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        txtPITName.Focus()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position restored by index: with 3 rows, deleting index 2 leaves 2 rows and moves to
        ' index 1; deleting index 1 stays at 1, now the following row.
        Dim iRow As Integer = bds.Position
        ' Taken before RemoveAt moves the bindings to another row, so the audit log gets the
        ' deleted ID.
        Dim sDeletedID As String = txtPITID.Text
        If Data.JS_fExecuteNonQuery("HI_spPITTable_Del", New String() {"@PITID"}, New Object() {sDeletedID}, True) Then
            bds.RemoveAt(iRow)
            ' Drops the removed row from _dt instead of leaving it in a Deleted state.
            _dt.AcceptChanges()
            LockEdit()
            If iRow = bds.Count Then
                bds.Position = iRow - 1
            ElseIf iRow > 0 Then
                bds.Position = iRow
            End If
            Subs.JS_sAuditLog(MenuID, "Delete", sDeletedID, 0)
        End If
    End Sub

    ''' <summary>
    ''' Clears earlier error marks, requires ID and name, and only on Add (Status 2) rejects a PITID
    ''' already in HI_tblPITTable.
    ''' </summary>
    Private Function BefSave() As Boolean
        Common.AP_Err.Clear()
        If Funs.JS_fErrorPro(txtPITID, Status, "") OrElse Funs.JS_fErrorPro(txtPITName, Status, "") Then Return False
        If Status = 2 AndAlso Data.JS_fExistID(txtPITID.Text, "HI_tblPITTable", "PITID") Then
            Common.AP_Err.SetError(txtPITID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtPITID.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Stages every remaining bracket, not only changed ones: unchanged rows are marked Added so
    ''' GetChanges hands them to the adapter, while Deleted rows are left out.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        Dim bSaveDetail As Boolean = False
        ' Pushes a cell still being edited into _dtD before row states are read.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dtD.Rows.Count - 1
            If _dtD.Rows(i).RowState = DataRowState.Deleted Then Continue For
            If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()
            _dtD.Rows(i).EndEdit()
        Next
        Dim cmdisc As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim udp As New SqlDataAdapter
        Try
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            udp.InsertCommand = cmdisc
            With udp.InsertCommand
                .Connection = cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HI_spPITTableDetailTmp_Save"
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@Amount1", SqlDbType.Decimal, 20, "Amount1")
                .Parameters.Add("@Amount2", SqlDbType.Decimal, 20, "Amount2")
                .Parameters.Add("@PITRate", SqlDbType.Decimal, 20, "PITRate")
                ' One value for every row: the RowID SaveClick just generated, which
                ' HI_spPITTable_Save then receives as @SessionID.
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Modified rows go through the same staging procedure as added ones.
            udp.UpdateCommand = udp.InsertCommand
            Dim chg As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If chg IsNot Nothing Then udp.Update(chg)
            bSaveDetail = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
        End Try
        Return bSaveDetail
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh ID per save attempt keys this attempt's staged brackets; the header is saved
        ' only after BefSave passes and the staging succeeds.
        RowID = Funs.JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveDetail() Then Exit Sub
        If Data.JS_fExecuteNonQuery("HI_spPITTable_Save", New String() {"@PITID", "@PITName", "@IsLocked", "@CreatorID", "@SessionID"}, _
                                    New Object() {txtPITID.Text, txtPITName.Text, chkIsLocked.Checked, Common.JS_UserID, RowID}, True) Then
            bds.EndEdit()
            ' Status is still 2 or 3 here because LockEdit runs afterwards, so the log tells Add
            ' from Edit.
            Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtPITID.Text, 0)
            LockEdit()
            ' Brackets are reread from the database once LockEdit has returned Status to 1.
            LoadDetail(txtPITID.Text)
        End If
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reruns the search, replacing _dt and dropping the unsaved row or edits.
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' List and grid bar are enabled in opposite states; in Edit (3) the ID box is locked
        ' because the ID keys the table.
        dgvList.Enabled = Me.CloseButton
        JS_GridBar1.Enabled = Not Me.CloseButton
        If Me.Status = 3 Then txtPITID.Enabled = False
    End Sub
End Class
