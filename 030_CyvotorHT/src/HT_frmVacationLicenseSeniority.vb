Imports Cyvotor.Libs
Imports System.Data.SqlClient

''' <summary>
''' Vacation License Seniority [TVS]: for each job title, the leave days added after a number of
''' years of seniority. The rows of the chosen title come from HT_spVacationLicenseSeniority_Load;
''' saving stages them under RowID (HT_spVacationLicenseSeniorityTmp_Save) and
''' HT_spVacationLicenseSeniority_Save makes them the title's rows. Copy hands the title's rows to
''' other titles (HT_frmVacationLicenseSeniority_Copy).
''' </summary>
Public Class HT_frmVacationLicenseSeniority
    ''' <summary>
    ''' Job titles of the last search, shown in the upper grid through bds.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Seniority rows of the current title. Each LoadDetail replaces this table, dgvDetail edits it
    ''' in place, and SaveDetail sends it.
    ''' </summary>
    Private _dtD As New DataTable
    ''' <summary>
    ''' Its position picks the title, and PositionChanged reloads the detail for that title.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    Private Sub Grid()
        Dim aFld As New JS_GridCol("HCJ", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM HC_tblJobTitleList"
            .SQLOrder = "JobTitleID"
        End With
    End Sub
    ''' <summary>
    ''' The detail grid is editable but has no new-row line. It is handed to JS_GridBar1 with RowID
    ''' as its key.
    ''' </summary>
    Private Sub GridDetail()
        Dim aFld As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .ReadOnly = False
        End With
        JS_GridBar1.DataGrid = dgvDetail
        JS_GridBar1.PKID = "RowID"
    End Sub

    ''' <summary>
    ''' Returns an empty string when the list is empty, when the position is out of range, or when
    ''' the cell is null. LoadDetail then asks for the rows of an empty title, and Copy does
    ''' nothing.
    ''' </summary>
    Private ReadOnly Property JobTitleID As String
        Get
            If bds.Position < 0 OrElse bds.Position >= bds.Count Then Return ""
            Return Funs.JS_fIsNull(CType(bds.Current, DataRowView)("JobTitleID"), "")
        End Get
    End Property

    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        GridDetail()
        dgvList.Find()
    End Sub

    ''' <summary>
    ''' A new title list resets the status and reloads the detail for whichever title is now
    ''' current.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        LockEdit()
        LoadDetail()
    End Sub

    Private Sub bds_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bds.PositionChanged
        ' Unsaved rows stay while adding or editing.
        If Status > 1 Then Exit Sub
        LoadDetail()
    End Sub

    Private Sub LoadDetail()
        ' Each call builds a fresh table, so rows typed but not saved are dropped.
        _dtD = JS_fReturnDataTable("HT_spVacationLicenseSeniority_Load", New String() {"@JobTitleID"}, New Object() {JobTitleID}, True)
        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 is editing. The reload makes sure the edits start from the stored rows of the
        ' current title.
        JS_ActionBar1.Status = 3
        LoadDetail()
        dgvDetail.Focus()
    End Sub

    ''' <summary>
    ''' Stages the whole set of rows the title should have, not only the edits. For example, with
    ''' three loaded rows where one is edited, one is deleted and one is left alone, plus one new
    ''' row: the untouched row is marked Added, the deleted one is skipped, and three rows are
    ''' staged.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        Dim bSaveDetail As Boolean = False
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dtD.Rows.Count - 1
            ' Deleted rows are skipped, so they are not part of the staged set.
            If _dtD.Rows(i).RowState = DataRowState.Deleted Then Continue For
            ' SetAdded only works on Unchanged rows, which is why the state is checked first. Rows
            ' already Added or Modified keep their state and are picked up by GetChanges as they
            ' are.
            If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()
            _dtD.Rows(i).EndEdit()
        Next

        Dim cmdisc As New SqlCommand
        Dim cnDept As New SqlConnection(AP_Code.CNN)
        Dim udpDept As New SqlDataAdapter
        Try
            If cnDept.State <> ConnectionState.Open Then cnDept.Open()
            udpDept.InsertCommand = cmdisc
            With udpDept.InsertCommand
                .Connection = cnDept
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HT_spVacationLicenseSeniorityTmp_Save"
                ' Each row's RowID, Seniority and DayAdd columns feed the call through their
                ' source columns. @SessionID is the one batch id shared by every row of this save.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@Seniority", SqlDbType.Decimal, 20, "Seniority")
                .Parameters.Add("@DayAdd", SqlDbType.Decimal, 20, "DayAdd")
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Modified rows go through the same staging call as added ones, so both kinds land in
            ' the same staged set.
            udpDept.UpdateCommand = udpDept.InsertCommand

            ' GetChanges returns Nothing when no row is left; then nothing is staged, but the
            ' result is still True and the final save still runs.
            Dim chgDept As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If chgDept IsNot Nothing Then udpDept.Update(chgDept)
            bSaveDetail = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnDept.Close()
        End Try
        Return bSaveDetail
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A new id for each save keeps this batch's staged rows apart from any other. SaveDetail
        ' and the final procedure must receive the same value.
        RowID = JS_NewID()
        ' If staging fails, the final save is not run and the form stays in edit mode.
        If SaveDetail() = False Then Exit Sub
        If JS_fExecuteNonQuery("HT_spVacationLicenseSeniority_Save", New String() {"@JobTitleID", "@CreatorID", "@SessionID"}, _
                               New Object() {JobTitleID, JS_UserID, RowID}, True) Then
            JS_sAuditLog(MenuID, "Edit", JobTitleID)
            LockEdit()
            ' Reloading shows the rows as they were stored.
            LoadDetail()
        End If
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Leaving edit mode and reloading throws away the unsaved rows.
        LockEdit()
        LoadDetail()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The title list and Copy follow CloseButton, and the detail grid bar takes the opposite
        ' state. So titles cannot be switched while the detail bar is usable, and Copy also needs
        ' edit rights.
        dgvList.Enabled = Me.CloseButton
        JS_GridBar1.Enabled = Not Me.CloseButton
        btnCopy.Enabled = Me.CloseButton AndAlso CanEdit
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' Copying needs a selected source title.
        If JobTitleID = "" Then Exit Sub
        With New HT_frmVacationLicenseSeniority_Copy
            .MenuAllow = MenuAllow
            .JobTitleID1 = JobTitleID
            .ShowDialog(Me)
        End With
    End Sub
End Class
