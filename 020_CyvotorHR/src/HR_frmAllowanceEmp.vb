Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
''' <summary>
''' The employees of a branch who get an allowance, chosen as HR_frmAllowanceJob chooses job titles; Date1 and
''' Date2 are entered per employee when the allowance asks for them (IsDate1, IsDate2).
''' </summary>
Public Class HR_frmAllowanceEmp
    ''' <summary>
    ''' All employees of the branch. They are shown in dgvList through bds, so the filter control
    ''' works on them.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' The employees chosen for the allowance, bound to dgvSelected. Rows loaded by SelectedLoad
    ''' carry Date1 and Date2 as well as the list's columns.
    ''' </summary>
    Private _dtDetail As New DataTable
    Private WithEvents bds As New BindingSource
    Property BranchID As String = ""
    Property AllowanceID As String
    Property IsDate1 As Boolean
    Property IsDate2 As Boolean
    ''' <summary>
    ''' Reads and writes the text box directly, so the name is only what the box shows.
    ''' </summary>
    Property AllowanceName() As String
        Get
            Return txtAllowanceName.Text
        End Get
        Set(ByVal value As String)
            txtAllowanceName.Text = value
        End Set
    End Property

#Region "ADD Rows"
    ''' <summary>
    ''' _Row is a dgvList row index, so with a filter applied it refers to the row the grid shows.
    ''' Columns are copied by name from _dtList, which leaves Date1 and Date2 empty on a newly added
    ''' employee.
    ''' </summary>
    Private Sub AddRow(ByVal _Row As Integer)
        Dim _Source As DataRow = CType(dgvList.Rows(_Row).DataBoundItem, DataRowView).Row
        ' An employee already chosen is not added twice.
        If JS_fFindInTable(_dtDetail, "EmpRowID", _Source("EmpRowID")) >= 0 Then Exit Sub
        Dim rNew As DataRow = _dtDetail.NewRow
        For Each _Col As DataColumn In _dtList.Columns
            rNew(_Col.ColumnName) = _Source(_Col.ColumnName)
        Next
        _dtDetail.Rows.Add(rNew)
        ' AcceptChanges marks the row Unchanged. SaveDetail sets every row Added anyway, so these
        ' row states do not decide what is staged.
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim lr As Integer = -1
        ' Several selected cells can share a row. lr skips a repeat of the row just added, and any
        ' other repeat is caught by AddRow's EmpRowID check.
        For i As Integer = dgvList.SelectedCells.Count - 1 To 0 Step -1
            If lr = dgvList.SelectedCells(i).RowIndex Then Continue For
            lr = dgvList.SelectedCells(i).RowIndex
            AddRow(lr)
        Next
    End Sub

    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        ' The rows the filter shows are added.
        For i As Integer = 0 To dgvList.Rows.Count - 1
            AddRow(i)
        Next
    End Sub
#End Region

#Region "Remove Rows"
    Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
        ' With every row removed, saving stages nothing for the allowance.
        _dtDetail.Rows.Clear()
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Rows are gathered first so that the selection is not read while rows are being removed.
        Dim _ListDel As New List(Of DataRow)
        For i As Integer = 0 To dgvSelected.SelectedCells.Count - 1
            Dim _Row As DataRow = CType(dgvSelected.Rows(dgvSelected.SelectedCells(i).RowIndex).DataBoundItem, DataRowView).Row
            If Not _ListDel.Contains(_Row) Then _ListDel.Add(_Row)
        Next
        For Each _Row As DataRow In _ListDel
            ' Rows.Remove takes the row out entirely instead of marking it Deleted, so nothing for
            ' it is sent to the staging procedure.
            _dtDetail.Rows.Remove(_Row)
        Next
        _dtDetail.AcceptChanges()
    End Sub
#End Region

#Region "Grid View"
    Private Sub GridList()
        Dim _gc As New JS_GridCol("HRAEMP", dgvList)
        With dgvList
            ' With AutoGenerateColumns off, only the columns already defined on the grid are shown
            ' when the data is bound.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
        JS_Fillter1.BindSource = bds
        JS_Fillter1.DataGrid = dgvList
    End Sub
    Private Sub GridSelected()
        Dim _gc As New JS_GridCol("HRAEMPD", dgvSelected)
        With dgvSelected
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            ' Only the dates the allowance asks for are shown and entered.
            For Each _Col As DataGridViewColumn In .Columns
                ' Only Date1 (when IsDate1) and Date2 (when IsDate2) are editable; every other
                ' column is read-only. For example, with IsDate1 True and IsDate2 False, Date1 is
                ' shown and editable while Date2 is hidden.
                _Col.ReadOnly = Not ((_Col.Name = "Date1" AndAlso IsDate1) OrElse (_Col.Name = "Date2" AndAlso IsDate2))
                If _Col.Name = "Date1" Then _Col.Visible = IsDate1
                If _Col.Name = "Date2" Then _Col.Visible = IsDate2
            Next
        End With
    End Sub
#End Region

#Region "Load"
    Private Sub ListLoad()
        ' Lists employees whose QuitID compares as a string at or below 'Q02' and whose job row is
        ' in the branch. Through the LEFT JOIN, employees with no job row have a NULL BranchID, so
        ' they appear only when BranchID is empty.
        Dim _sql As String = "SELECT E.EmpRowID, E.EmployeeID, E.EmployeeName FROM HR_tblEmployeeList E LEFT JOIN HR_tblEmployeeJob J ON J.RowID = E.JobRowID " & _
                             "WHERE (E.QuitID<='Q02') AND ((J.BranchID=@BranchID) OR (@BranchID='')) ORDER BY E.EmployeeID"
        _dtList = JS_fReturnDataTable(_sql, New String() {"@BranchID"}, New Object() {BranchID}, False)
        bds.DataSource = _dtList
        ' Clearing the data source first makes the grid rebind to the new table.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
    End Sub
    Private Sub SelectedLoad()
        Dim _sql As String = "SELECT E.EmpRowID, E.EmployeeID, E.EmployeeName, A.Date1, A.Date2 " & _
                            "FROM HR_tblAllowanceEmp A INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = A.EmpRowID " & _
                            "WHERE (A.AllowanceID=@AllowanceID) " & _
                            "ORDER BY E.EmployeeID"
        ' A new table replaces _dtDetail, so any unsaved choices are dropped. Undo relies on this.
        _dtDetail = JS_fReturnDataTable(_sql, New String() {"@AllowanceID"}, New Object() {AllowanceID}, False)
        dgvSelected.DataSource = Nothing
        dgvSelected.DataSource = _dtDetail
        ' Status returns to 1 after every load, including after Undo and Save. EditClick sets it
        ' to 3.
        Status = 1
    End Sub

    ''' <summary>
    ''' Grid setup runs before the loads, so the column rules are in place when the data is bound.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GridList()
        GridSelected()
        ListLoad()
        SelectedLoad()
    End Sub
#End Region

#Region "Actionbar"
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        SelectedLoad()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' As in HR_frmAllowanceJob: the chosen rows are staged under a new session, then saved.
        RowID = JS_NewID()
        ' Staging must succeed before HR_spAllowanceEmp_Save reads the rows that were stored under
        ' RowID.
        If Not SaveDetail() Then Exit Sub
        If Not JS_fExecuteNonQuery("HR_spAllowanceEmp_Save", New String() {"@AllowanceID", "@SessionID"}, New Object() {AllowanceID, RowID}, True) Then Exit Sub
        ' Reloading shows what was stored and resets the row states.
        SelectedLoad()
    End Sub
#End Region

#Region "SaveDetail"
    Private Function SaveDetail() As Boolean
        ' CommitEdit pushes a date still being typed into its row before the rows are read.
        dgvSelected.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dtDetail.Rows.Count - 1
            ' Every Unchanged row becomes Added and Modified rows stay as they are, so the whole
            ' chosen list is staged.
            If _dtDetail.Rows(i).RowState = DataRowState.Unchanged Then _dtDetail.Rows(i).SetAdded()
            _dtDetail.Rows(i).EndEdit()
        Next
        SaveDetail = False
        Dim _DA As New SqlClient.SqlDataAdapter
        Dim _Cmd As New SqlClient.SqlCommand
        Dim _Cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            _Cnn.Open()
            With _Cmd
                .Connection = _Cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spAllowanceEmpTmp_Save"
                .Parameters.AddWithValue("@SessionID", RowID)
                ' These three parameters are bound to columns of the same names, so each row sends
                ' its own employee and dates.
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@Date1", SqlDbType.DateTime, 8, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 8, "Date2")
            End With
            _DA.InsertCommand = _Cmd
            _DA.UpdateCommand = _Cmd
            Dim _Change As DataTable = _dtDetail.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' Update runs the staging command once for each row of the copy.
            If Not _Change Is Nothing Then _DA.Update(_Change)
            SaveDetail = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try
    End Function
#End Region
End Class
