' Shows a dialog for picking employees: a tree of the user's writable branches and their
' departments chooses which employees the HR_spEmployeeSelect call loads into the list grid. The
' user copies rows from that list into a separate selected table, and the selection survives
' changes of department. Confirming appends the selected employees to the caller-supplied Data
' table and closes the dialog with OK. Load must fill the list before the selected table is cloned
' from it, because rows are later copied between the two tables by column position.
Imports DevComponents.AdvTree
Imports Cyvotor.Libs
Imports JSD = Cyvotor.Libs.Data
Imports JSCm = Cyvotor.Libs.Common
Imports JSF = Cyvotor.Libs.Funs
Imports JSS = Cyvotor.Libs.Subs

Public Class HR_frmEmployeeSelect
    ''' <summary>
    ''' Holds the current result for the chosen branch and department; it is replaced on each
    ''' reload.
    ''' </summary>
    Dim _dtList As New DataTable
    ''' <summary>
    ''' Holds the employees picked so far, with the same columns as _dtList because it is cloned
    ''' from it in Me_Load.
    ''' </summary>
    Dim _dtDetail As New DataTable

    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' The caller must set this before confirming, because AddClick appends to it and writes
    ''' EmpRowID, EmployeeID and EmployeeName without checking that those columns exist.
    ''' </summary>
    Public Property Data As DataTable
    Public Property BranchID As String = "%"
    ''' <summary>
    ''' "%" is a LIKE wildcard, so MenuDLoad lists every department of a branch unless the caller
    ''' narrows this value before the form loads.
    ''' </summary>
    Public Property DepartmentID As String = "%"

#Region "Department"
    ''' <summary>
    ''' Builds one root node per branch with IsWrite=1 for the current user and fills it through
    ''' MenuDLoad. Node.Name holds the ID that the double-click handler reads back.
    ''' </summary>
    Private Sub MenuPLoad()
        With Me.tvDepartment
            .Nodes.Clear()
            Dim dtMNU As New DataTable
            Dim sSQL As String = "SELECT BranchID, BranchName " _
                             & "FROM AP_ftBranchList(@UserID) " _
                             & "WHERE (IsWrite=1) " _
                             & "ORDER BY BranchID"
            dtMNU = JSD.JS_fReturnDataTable(sSQL, _
                                        New String() {"@UserID"}, _
                                        New Object() {JSCm.JS_UserID}, False)
            For k As Int32 = 0 To dtMNU.Rows.Count - 1
                .BeginUpdate()
                Dim nodeParent As New Node
                With nodeParent
                    .Name = dtMNU.Rows(k)("BranchID")
                    .Text = dtMNU.Rows(k)("BranchName")
                    .Tooltip = dtMNU.Rows(k)("BranchID") & " - " & dtMNU.Rows(k)("BranchName")
                    .TagString = JSF.JS_fIsNull(dtMNU.Rows(k)("BranchID"), "")
                    .Style = stParent
                    .Image = My.Resources.Home2
                End With
                Me.tvDepartment.Nodes.Add(nodeParent)
                MenuDLoad(nodeParent)
                .EndUpdate()
            Next
            .ExpandAll()
        End With
    End Sub

    ''' <summary>
    ''' Adds the branch's departments as children, with Name set to DepartmentID and TagString set
    ''' to the parent BranchID.
    ''' </summary>
    Private Sub MenuDLoad(ByVal pNode As Node)
        Dim dtMNU As New DataTable
        With pNode
            .Nodes.Clear()
            Dim sSQL As String = "SELECT DepartmentID, DepartmentName, BranchID " _
                                & "FROM AP_tblDepartmentList " _
                                & "WHERE (BranchID=@BranchID) AND (DepartmentID LIKE @DepartmentID) " _
                                & "ORDER BY DepartmentID "
            dtMNU = JSD.JS_fReturnDataTable(sSQL, _
                                        New String() {"@BranchID", "@DepartmentID"}, _
                                        New Object() {pNode.Name, Me.DepartmentID}, False)
        End With
        For k As Int32 = 0 To dtMNU.Rows.Count - 1
            Me.tvDepartment.BeginUpdate()
            Dim nodeParent As New Node
            With nodeParent
                .Name = dtMNU.Rows(k)("DepartmentID")
                .TagString = JSF.JS_fIsNull(dtMNU.Rows(k)("BranchID"), "")
                .Text = dtMNU.Rows(k)("DepartmentID") & " - " & dtMNU.Rows(k)("DepartmentName")
                .Image = My.Resources.Up
                .Style = stChild
            End With
            pNode.Nodes.Add(nodeParent)
            Me.tvDepartment.EndUpdate()
        Next
        pNode.ExpandVisibility = Nothing
    End Sub

    Private Sub tvDepartment_NodeDoubleClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvDepartment.NodeDoubleClick
        ' A node with children or no parent is treated as a branch, so a branch with no
        ' departments still selects the whole branch. A leaf under a branch selects that single
        ' department.
        If e.Node.HasChildNodes = True OrElse e.Node.Parent Is Nothing Then
            Me.BranchID = e.Node.Name
            Me.DepartmentID = "%"
        Else
            Me.BranchID = e.Node.Parent.Name
            Me.DepartmentID = e.Node.Name
        End If
        ' Only _dtList is reloaded, so employees already picked in other departments stay in
        ' _dtDetail.
        EmployeeList()
    End Sub
#End Region

    Private Sub GridList()
        Dim cls As New JS_GridCol("TPM1EMP", Me.dgvList)
        With Me.dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With

        ' Filtering is done on bds rather than on the grid, and btnAddAll checks bds.Filter to
        ' decide how to copy.
        Me.JS_Fillter1.BindSource = bds
        Me.JS_Fillter1.DataGrid = Me.dgvList
    End Sub

    Private Sub GridSelected()
        Dim cls As New JS_GridCol("TPM1EMP", Me.dgvSelected)
        With Me.dgvSelected
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CanEdit = True
        Me.CanAdd = True

        MenuPLoad()
        GridList()
        GridSelected()

        ' EmployeeList must run before Clone, or _dtDetail would get no columns and AddRow would
        ' copy nothing.
        EmployeeList()
        _dtDetail = _dtList.Clone
        Me.dgvSelected.DataSource = _dtDetail
    End Sub

#Region "Class"

#Region "Department"

#Region "Data"

    Private Sub EmployeeList()
        Dim sParam As String() = New String() {"@BranchID", "@DepartmentID", "@UserID"}
        Dim sValue As String() = New String() {Me.BranchID, Me.DepartmentID, JSCm.JS_UserID}

        _dtList = JSD.JS_fReturnDataTable("HR_spEmployeeSelect", sParam, sValue, True)
        bds.DataSource = _dtList
        Me.dgvList.DataSource = bds
    End Sub

#End Region

#Region "Control"

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        For k As Int32 = 0 To _dtDetail.Rows.Count - 1
            ' JS_sDataRow prepares the new row first; the columns copied after it overwrite
            ' whatever it set.
            Dim dr As DataRow = _Data.NewRow
            JSS.JS_sDataRow(dr)
            With dr
                .Item("EmpRowID") = _dtDetail.Rows(k).Item("EmpRowID")
                .Item("EmployeeID") = _dtDetail.Rows(k).Item("EmployeeID")
                .Item("EmployeeName") = _dtDetail.Rows(k).Item("EmployeeName")
                ' Only the optional columns that the caller's table actually has are copied, so
                ' callers with narrower tables still work.
                If _Data.Columns.Contains("BranchID") = True Then
                    .Item("BranchID") = _dtDetail.Rows(k).Item("BranchID")
                End If
                If _Data.Columns.Contains("DepartmentID") = True Then
                    .Item("DepartmentID") = _dtDetail.Rows(k).Item("DepartmentID")
                End If
                If _Data.Columns.Contains("JobTitleID") = True Then
                    .Item("JobTitleID") = _dtDetail.Rows(k).Item("JobTitleID")
                End If
                If _Data.Columns.Contains("ManagerID") = True Then
                    .Item("ManagerID") = _dtDetail.Rows(k).Item("ManagerID")
                End If
                If _Data.Columns.Contains("JoinDate") = True Then
                    .Item("JoinDate") = _dtDetail.Rows(k).Item("JoinDate")
                End If
                If _Data.Columns.Contains("BirthDay") = True Then
                    .Item("BirthDay") = _dtDetail.Rows(k).Item("BirthDay")
                End If
                If _Data.Columns.Contains("SalaryID") = True Then
                    .Item("SalaryID") = _dtDetail.Rows(k).Item("SalaryID")
                End If
            End With
            _Data.Rows.Add(dr)
        Next
        ' AcceptChanges marks the appended rows as Unchanged, so the caller will not see them with
        ' the Added row state.
        _Data.AcceptChanges()
        ' Setting DialogResult on a modally shown form closes it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#End Region

#End Region

    Private Sub AddRow(ByVal _Row As Int32)
        Dim dt As DataTable = CType(bds.DataSource, DataTable)
        ' The grid index is mapped back through the DataRowView because sorting or filtering
        ' changes row positions. For example, with a filter showing two rows, grid row 1 might be
        ' table row 7.
        Dim rClick As Int32 = dt.Rows.IndexOf(CType(CType(dgvList.Rows(_Row).DataBoundItem, DataRowView).Row, DataRow))
        ' An employee already in the selection is skipped, which makes repeated calls for the same
        ' row harmless.
        If JSD.JS_fFindInTable(_dtDetail, "EmployeeID", _dtList.Rows(rClick).Item("EmployeeID")) >= 0 Then Exit Sub
        Dim dr As DataRow = _dtDetail.NewRow
        For k As Int32 = 0 To _dtDetail.Columns.Count - 1
            ' Values are copied by position, which relies on _dtList keeping the column order that
            ' _dtDetail was cloned from.
            dr.Item(k) = _dtList.Rows(rClick).Item(k)
        Next
        _dtDetail.Rows.Add(dr)
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Me.dgvList.SelectedCells.Count <= 0 Then Exit Sub
        Dim _Row As Int32 = -1
        ' Only cells in column 0 count, so a row is added only if its first cell is selected.
        ' Skipping a repeat of the last row index avoids redundant calls, and AddRow rejects any
        ' other duplicates.
        For k As Int32 = Me.dgvList.SelectedCells.Count - 1 To 0 Step -1
            If Me.dgvList.SelectedCells(k).ColumnIndex <> 0 Then Continue For
            If _Row = Me.dgvList.SelectedCells(k).RowIndex Then Continue For
            _Row = Me.dgvList.SelectedCells(k).RowIndex
            AddRow(_Row)
        Next
    End Sub

    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        ' In VB an unset (Nothing) filter also compares equal to "", so an unfiltered list takes
        ' the fast path.
        If Me.bds.Filter = "" Then
            ' Clearing first makes the selection equal to the whole current list, which drops
            ' employees picked earlier from other departments.
            _dtDetail.Rows.Clear()
            _dtDetail.Merge(_dtList, True, MissingSchemaAction.Ignore)
            _dtDetail.AcceptChanges()
        Else
            ' With a filter active, only the rows visible in the grid are added, each checked
            ' against duplicates by AddRow.
            For k As Int32 = 0 To Me.dgvList.Rows.Count - 1
                AddRow(k)
            Next
        End If
    End Sub

    Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
        _dtDetail.Rows.Clear()
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If Me.dgvSelected.SelectedCells.Count <= 0 Then Exit Sub
        Dim idx As Int32 = -1
        Dim lsID As Collections.ObjectModel.Collection(Of String) = New Collections.ObjectModel.Collection(Of String)()
        ' The values are collected before any row is removed, because removing rows changes
        ' SelectedCells. Any selected cell supplies the EmployeeID of its row, and each value is
        ' looked up as an EmployeeID.
        For k As Int32 = 0 To Me.dgvSelected.SelectedCells.Count - 1
            lsID.Add(CType(Me.dgvSelected.Rows(Me.dgvSelected.SelectedCells(k).RowIndex).DataBoundItem, DataRowView).Row.Item("EmployeeID").ToString())
        Next
        ' When several cells of one row are selected, the same ID appears several times. The first
        ' lookup removes the row, and the later lookups return a negative index and are skipped.
        For k As Int32 = 0 To lsID.Count - 1
            idx = JSD.JS_fFindInTable(_dtDetail, "EmployeeID", lsID(k))
            If idx >= 0 Then
                _dtDetail.Rows.RemoveAt(idx)
            End If
        Next
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub dgvSelected_RowsAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSelected.RowsAdded, dgvSelected.SelectionChanged
        ' Confirm stays enabled only while at least one employee is selected.
        ' Mono adds a bound list's rows without RowsAdded; the selection it then moves is seen here.
        JS_ActionBar1.AddEnable = IIf(Me.dgvSelected.RowCount > 0, True, False)
    End Sub
    Private Sub dgvSelected_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvSelected.RowsRemoved
        ' Removals update the Confirm state in the same way as additions, so emptying the
        ' selection disables it.
        JS_ActionBar1.AddEnable = IIf(Me.dgvSelected.RowCount > 0, True, False)
    End Sub

#End Region
End Class
