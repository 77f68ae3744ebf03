''' <summary>
''' A dialog for picking employees. On load it fetches an employee list through a stored procedure
''' into _dtList and shows it through a filterable binding source. It keeps the picks in _dtDetail,
''' a schema clone of that list shown in the second grid. The Add, Add All, Remove and Remove All
''' buttons move rows between the two tables. The action bar's Add copies each picked row into the
''' caller's Data table, with item fields from the combo when IsItem is set, and closes the dialog
''' with OK.
''' </summary>
Public Class HT_frmEmployeeSelect
    Private _IsItem As Boolean
    Public Property IsItem() As Boolean
        Get
            Return _IsItem
        End Get
        Set(ByVal value As Boolean)
            _IsItem = value
        End Set
    End Property
    Private _iFillter As Byte
    Public Property iFillter() As Byte
        Get
            Return _iFillter
        End Get
        Set(ByVal value As Byte)
            _iFillter = value
        End Set
    End Property

    Private _DepartmentID As String
    Public Property DepartmentID() As String
        Get
            Return _DepartmentID
        End Get
        Set(ByVal value As String)
            _DepartmentID = value
        End Set
    End Property
    ''' <summary>
    ''' Replaced by each EmployeeList call; bds and the first grid read from it.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' Replaced at load by a clone of _dtList, so both tables have the same columns in the same
    ''' order. AddRow relies on this when it copies by column index.
    ''' </summary>
    Private _dtDetail As New DataTable
    ''' <summary>
    ''' JS_Fillter1 filters the list through this source, so grid row numbers follow the filtered
    ''' view, not _dtList.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Reads and writes the combo text directly, so the value is whatever the combo shows.
    ''' </summary>
    Public Property ItemID() As String
        Get
            Return cmbItemID.Text
        End Get
        Set(ByVal value As String)
            cmbItemID.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Set by the caller before the action bar's Add is clicked. It needs EmpRowID, EmployeeID and
    ''' EmployeeName columns, plus ItemID, ItemName and InvUMID when IsItem is set.
    ''' </summary>
    Private _Data As DataTable
    Public Property Data() As DataTable
        Get
            Return _Data
        End Get
        Set(ByVal value As DataTable)
            _Data = value
        End Set
    End Property

    Private Sub GridList()
        Dim _GridCol As New Libs.JS_GridCol("TPM1EMP", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
        JS_Fillter1.BindSource = bds
        JS_Fillter1.DataGrid = dgvList
    End Sub

    Private Sub GridSelected()
        Dim _GridCol As New Libs.JS_GridCol("TPM1EMP", dgvSelected)
        With dgvSelected
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CanEdit = True
        CanAdd = True


        GridList()
        GridSelected()
        EmployeeList()
        ' Must follow EmployeeList, because the clone takes its columns from the fetched table.
        _dtDetail = _dtList.Clone
        dgvSelected.DataSource = _dtDetail
        If IsItem = True Then Libs.DataLoad.JS_sItemList(cmbItemID, 0)
        pnlItem.Visible = IsItem

        ' DepartmentID narrows the list here on the client, since the query itself is always given
        ' "%" for the department.
        JS_Fillter1.FillterAdd("DepartmentID", DepartmentID)
    End Sub

    Private Sub EmployeeList()
        Dim KeyFind() As String = New String() {"@DepartmentID", "@UserID", "@iFillter"}
        ' The array is String(), so the Byte iFillter is stored as text, for example 2 becomes
        ' "2".
        Dim ValueFind() As Object = New String() {"%", Libs.JS_UserID, iFillter}
        _dtList = Libs.JS_fReturnDataTable("HT_spEmployeeSelect", KeyFind, ValueFind, True)
        bds.DataSource = _dtList
        dgvList.DataSource = bds
    End Sub

    '#########################################################
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Dim _i As Integer
        For _i = 0 To _dtDetail.Rows.Count - 1
            ' One new caller row is made for each picked row, in the order they appear in
            ' _dtDetail.
            Dim _drNew As DataRow = _Data.NewRow
            Libs.JS_sDataRow(_drNew)
            _drNew("EmpRowID") = _dtDetail.Rows(_i)("EmpRowID")
            _drNew("EmployeeID") = _dtDetail.Rows(_i)("EmployeeID")
            _drNew("EmployeeName") = _dtDetail.Rows(_i)("EmployeeName")
            If _Data.Columns.Contains("SalaryID") = True Then _drNew("SalaryID") = _dtDetail.Rows(_i)("SalaryID")
            ' When present, the three rate columns start at 1 instead of coming from the list.
            If _Data.Columns.Contains("SkilledRate") = True Then _drNew("SkilledRate") = 1
            If _Data.Columns.Contains("BonusRate") = True Then _drNew("BonusRate") = 1
            If _Data.Columns.Contains("AbcRate") = True Then _drNew("AbcRate") = 1
            If IsItem = True Then
                _drNew("ItemID") = cmbItemID.Text
                _drNew("ItemName") = cmbItemID.ColValue("ItemName")
                _drNew("InvUMID") = cmbItemID.ColValue("InvUMID")
            End If

            _Data.Rows.Add(_drNew)
        Next
        ' The added rows are marked unchanged, so the caller will not see them as Added rows.
        _Data.AcceptChanges()

        ' Setting DialogResult closes a modal dialog and returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    '#########################################################
    Private Sub AddRow(ByVal _Row As Integer)
        ' This is _dtList, since EmployeeList bound bds to it.
        Dim _dt As DataTable = bds.DataSource
        ' Maps a grid row in the filtered view back to its row in the table. For example, if the
        ' filter shows only table rows 3 and 7, grid row 1 gives index 7.
        Dim _Index As Integer =
            _dt.Rows.IndexOf(CType(dgvList.Rows(_Row).DataBoundItem, DataRowView).Row)
        ' An employee already picked is skipped, matched by EmpRowID.
        If Libs.JS_fFindInTable(_dtDetail, "EmpRowID", _dtList.Rows(_Index)("EmpRowID").ToString) >= 0 Then Exit Sub
        Dim _NewRow As DataRow = _dtDetail.NewRow
        Dim _i As Integer
        ' Copies by position, which is valid only because _dtDetail is a clone of _dtList.
        For _i = 0 To _dtDetail.Columns.Count - 1
            _NewRow(_i) = _dtList.Rows(_Index)(_i)
        Next
        _dtDetail.Rows.Add(_NewRow)
        _dtDetail.AcceptChanges()
    End Sub

    '#########################################################
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If dgvList.SelectedCells.Count <= 0 Then Exit Sub
        Dim _Row As Integer = -1
        Dim _i As Integer
        ' Only cells in column 0 count, so a row with several selected cells is added once. An
        ' employee already in the selected list is not added again.
        For _i = dgvList.SelectedCells.Count - 1 To 0 Step -1
            If dgvList.SelectedCells(_i).ColumnIndex <> 0 Then
                GoTo next_
            End If
            If _Row = dgvList.SelectedCells(_i).RowIndex Then GoTo next_
            _Row = dgvList.SelectedCells(_i).RowIndex
            AddRow(_Row)
next_:
        Next
    End Sub

    '#########################################################
    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        ' With no filter, the picks are replaced by the whole list in one merge; clearing first
        ' means no duplicate check is needed. With a filter, only visible rows are added, and
        ' AddRow skips those already picked.
        If bds.Filter = "" Then
            _dtDetail.Rows.Clear()
            _dtDetail.Merge(_dtList, True, MissingSchemaAction.Ignore)
            _dtDetail.AcceptChanges()
        Else
            Dim _i As Integer
            For _i = 0 To dgvList.Rows.Count - 1
                AddRow(_i)
            Next
        End If
    End Sub

    '#########################################################
    Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
        _dtDetail.Rows.Clear()
        _dtDetail.AcceptChanges()
    End Sub

    '#########################################################
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If dgvSelected.SelectedCells.Count <= 0 Then Exit Sub
        Dim _Index As Integer = -1
        Dim _key As New Collections.ObjectModel.Collection(Of String)
        Dim _i As Integer
        ' Keys are collected before any removal, since removing rows changes the grid and its
        ' selection. Each selected cell's value is tried as an EmployeeID.
        For _i = 0 To dgvSelected.SelectedCells.Count - 1
            _key.Add(dgvSelected.SelectedCells(_i).Value.ToString)
        Next
        For _i = 0 To _key.Count - 1
            _Index = Libs.JS_fFindInTable(_dtDetail, "EmployeeID", _key(_i))
            ' A key whose row was already removed is not found and is skipped.
            If _Index >= 0 Then _dtDetail.Rows.RemoveAt(_Index)
        Next
        _dtDetail.AcceptChanges()
    End Sub

    '#########################################################
    Private Sub dgvSelected_RowsAdded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvSelected.RowsAdded, dgvSelected.SelectionChanged
        ' Choosing stays disabled while nothing is selected.
        ' Mono adds a bound list's rows without RowsAdded; the selection it then moves is seen here.
        JS_ActionBar1.AddEnable = IIf(dgvSelected.RowCount > 0, True, False)
    End Sub

    '#########################################################
    Private Sub dgvSelected_RowsRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvSelected.RowsRemoved
        ' Keeps the action bar's Add enabled only while at least one employee is picked.
        JS_ActionBar1.AddEnable = IIf(dgvSelected.RowCount > 0, True, False)
    End Sub
End Class
