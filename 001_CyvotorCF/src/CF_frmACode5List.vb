Option Explicit On
Imports Cyvotor.Libs
Imports Cyvotor.Dock
Imports Cyvotor.ALL
Imports System.Data
Imports Cyvotor.FR

''' <summary>
''' Maintains CF_tblACode5List as a grid plus a tree built from ParentID. _dt holds the search
''' result; bds wraps it for the grid, the bound boxes and the action bar, and the tree is rebuilt
''' from it after each search, save and delete. Add and Copy append a row with Status 2, and Edit
''' switches to Status 3. Save posts the boxes to CF_spACode5List_Save in one transaction, and
''' Delete calls CF_spACode5List_Del and then removes the current row. Load needs Grid before Find,
''' since Grid sets the table and order that Find uses.
''' </summary>
Public Class CF_frmACode5List
    Inherits Cyvotor.Libs.JS_Form
    ''' <summary>
    ''' Swapped for a new table on each FindClick. Add, Copy, Delete and the tree queries act on
    ''' whichever table is current.
    ''' </summary>
    Dim _dt As New DataTable
    ''' <summary>
    ''' Shared by the grid, the edit boxes and the action bar. Position selects the row the boxes
    ''' show and the row Delete removes.
    ''' </summary>
    Private WithEvents bds As New BindingSource


    ''' <summary>
    ''' A read-only, searchable list, so edits happen only in the bound boxes. Find builds its query
    ''' from SQLSelect and SQLOrder.
    ''' </summary>
    Private Sub Grid()
        Dim _Grid As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM CF_tblACode5List"
            .SQLOrder = "ACode5ID"
        End With
    End Sub

    Private Sub Bind()
        txtACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))
        txtACode5Name.DataBindings.Add(New Binding("Text", bds, "ACode5Name", True))
        cmbParentID.DataBindings.Add(New Binding("Text", bds, "ParentID", True))
        chkIsParent.DataBindings.Add(New Binding("Checked", bds, "IsParent", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub

    ''' <summary>
    ''' Sets Status 1 if bds has rows, else 0. Used after loads, saves and deletes to leave add or
    ''' edit mode.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub CF_frmACode5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExpandablePanel1.TitleText = Me.Text
        ' The combo offers only rows with IsParent=1 as parents.
        ComboCF.JS_sCFACode5List(cmbParentID, "(IsParent=1)", False, True)
        Grid()
        dgvList.Find()
        Bind()
        ' Adds a Copy item under Add, and SubItemClick tests its tag "Copy".
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub

    ''' <summary>
    ''' A fresh table comes from the grid's current query, so added rows that were not saved are
    ''' lost. The grid's DataSource is set to Nothing first to force a rebind to the same bds.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        LockEdit()
        LoadParent()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The new row's place in bds is found through JS_fViewIndex, not assumed from its table
        ' index.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        chkIsLocked.Checked = False
        txtACode5ID.Focus()
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        ' Late-bound Sender. Only the Copy sub item is acted on.
        If Sender.Tag = "Copy" Then
            If _dt.Rows.Count <= 0 Then Exit Sub
            If bds.Current Is Nothing Then Exit Sub

            ' Copies all columns of the current row, the ID among them. With Status 2, BefSave
            ' checks that ID against the table, so it needs changing before the copy can be saved.
            Dim _Row = _dt.NewRow
            For i = 0 To _dt.Columns.Count - 1
                _Row(i) = CType(bds.Current, DataRowView).Row(i)
            Next
            _dt.Rows.Add(_Row)

            bds.Position = Libs.JS_fViewIndex(bds, _Row)
            JS_ActionBar1.Status = 2
            chkIsLocked.Checked = False
            txtACode5ID.Focus()
        End If
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim sSQLDelete = "CF_spACode5List_Del"
        Dim _Para(0) As SqlClient.SqlParameter
        _Para(0) = New SqlClient.SqlParameter
        With _Para(0)
            .ParameterName = "@ACode5ID"
            .Value = txtACode5ID.Text
        End With
        ' The ID and position are saved first, so the log entry and reselection apply to the row
        ' that was current.
        Dim sDeletedID As String = txtACode5ID.Text
        Dim index As Integer = 0
        index = bds.Position
        If JS_fExecuteNonQuery(sSQLDelete, _Para, True) = True Then
            ' A stored row removed here stays in _dt marked Deleted, which is why LoadParent and
            ' LoadChild exclude Deleted rows.
            bds.RemoveAt(index)
            LockEdit()
            LoadParent()
            ' With 5 rows, removing position 4 leaves Count 4 and moves to 3. Removing position 2
            ' stays at 2, now the next row. Removing position 0 sets nothing.
            If index = bds.Count Then
                bds.Position = index - 1

            ElseIf index > 0 Then
                bds.Position = index
            End If
            JS_sAuditLog(MenuID, "Delete", sDeletedID, 0D)
        End If
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 leads StatusChanged to disable the ID box, so only the name, the parent and the
        ' flags are editable.
        JS_ActionBar1.Status = 3
        cmbParentID.Focus()
    End Sub

    ''' <summary>
    ''' Checks the required ID and name. Only in add mode (Status 2) is the ID searched for in
    ''' CF_tblACode5List, with an error on the ID box if found. ControlRequire decides the rest.
    ''' </summary>
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(txtACode5ID, Status, "") OrElse JS_fErrorPro(txtACode5Name, Status, "") Then Return False
        If Status = 2 AndAlso JS_fExistID(txtACode5ID.Text, "CF_tblACode5List", "ACode5ID") = True Then
            AP_Err.SetError(txtACode5ID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtACode5ID.Focus()
            Return False
        End If
        BefSave = ControlRequire()
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Exit Sub
        ' Add and edit both use one procedure. Status affects only the audit log's action.
        Dim _cmd As New SqlClient.SqlCommand
        Dim _cnn As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim _tran As SqlClient.SqlTransaction = Nothing
        Try
            _cnn.Open()
            _tran = _cnn.BeginTransaction("A")
            With _cmd
                .Connection = _cnn
                ' CommandTimeout 0 places no time limit on the call. The transaction makes a
                ' failed save roll back.
                .CommandTimeout = 0
                .Transaction = _tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spACode5List_Save"
                .Parameters.AddWithValue("@ACode5ID", txtACode5ID.Text)
                .Parameters.AddWithValue("@ParentID", cmbParentID.Text)
                .Parameters.AddWithValue("@ACode5Name", txtACode5Name.Text)
                .Parameters.AddWithValue("@IsParent", chkIsParent.Checked)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            _tran.Commit()
            ' The row's bound edit is ended only after a successful commit. On failure the row
            ' stays in edit.
            bds.EndEdit()
            ' Status is read before LockEdit resets it, so the log gets "Add" or "Edit".
            JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtACode5ID.Text, 0D)
            LockEdit()
            LoadParent()
        Catch ex As Exception
            Try
                ' _tran is Nothing if the connection or the transaction never opened. The
                ' swallowed rollback error keeps the original exception's message as the one
                ' shown.
                _tran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cnn.Close()
            _cnn.Dispose()
            _cmd.Dispose()
        End Try
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Re-runs the grid search, which discards local unsaved changes.
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The grid is enabled only when CloseButton is true. Edit mode locks the ID box so the
        ' stored key reaches Save unchanged.
        dgvList.Enabled = CloseButton
        If Status = 3 Then txtACode5ID.Enabled = False
    End Sub

    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Sends the grid's current SQL so the report lists the same filtered rows.
        MenuFR.JS_MenuFR(New JS_MenuRun() With {.ReportID = MenuID, .ModuleID = "CF", .SQL = dgvList.SQLResult, .CanPrt = CanPrt})
    End Sub

#Region "Function Control"

    Private Sub dgvList_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' Rows whose IsParent, converted by JS_fC01, equals 1 are tinted MistyRose. Other rows are
        ' reset so a row that stops being a parent loses the tint.
        If JS_fC01(dgvList.Item("IsParent", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MistyRose
        Else
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If
    End Sub

    Private Sub cmbParentID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbParentID.SelectedIndexChanged
        ' Fills the parent name from column index 1 of the chosen combo row.
        txtParentName.Text = cmbParentID.ColValue(1)
    End Sub

#End Region

#Region "Treeview"

    ''' <summary>
    ''' Rows with an empty or null ParentID become root nodes. Field(Of String) yields Nothing for
    ''' DBNull, and VB's = treats Nothing as "". The matches are copied by ToTable, and the tree is
    ''' cleared and refilled between BeginUpdate and EndUpdate.
    ''' </summary>
    Private Sub LoadParent()
        Dim dvdt As New DataView
        Dim nparent = From row In _dt
                  Where (row.RowState <> DataRowState.Deleted AndAlso row.Field(Of String)("ParentID") = "")
                  Select row
        dvdt = nparent.AsDataView
        Dim dtpa As New DataTable
        dtpa = dvdt.ToTable
        nodHome.Text = Me.Text
        nodHome.Nodes.Clear()

        tvTree.BeginUpdate()
        For i As Integer = 0 To dtpa.Rows.Count - 1
            Dim pnod As New DevComponents.AdvTree.Node
            With pnod
                .Name = dtpa.Rows(i).Item("ACode5ID")
                .Text = dtpa.Rows(i).Item("ACode5ID") & " - " & dtpa.Rows(i).Item("ACode5Name")
                .Tooltip = .Text
            End With
            nodHome.Nodes.Add(pnod)
            LoadChild(pnod)
        Next
        tvTree.EndUpdate()
        tvTree.ExpandAll()

    End Sub

    ''' <summary>
    ''' Depth first, adds under the node every row whose ParentID equals the node's Name, which is
    ''' the row's ID. Rows A (no parent), B (under A) and C (under B) produce Home &gt; A &gt; B
    ''' &gt; C. A and B get the parent style and image, and C the detail ones.
    ''' </summary>
    Private Sub LoadChild(ByVal pNode As DevComponents.AdvTree.Node)
        Dim n_pNode = pNode
        Dim dvdt As New DataView
        Dim nparent = From row In _dt
                  Where (row.RowState <> DataRowState.Deleted AndAlso row.Field(Of String)("ParentID") = n_pNode.Name)
                  Select row
        dvdt = nparent.AsDataView
        Dim dtpa As New DataTable
        dtpa = dvdt.ToTable

        For i As Integer = 0 To dtpa.Rows.Count - 1
            Dim nn As New DevComponents.AdvTree.Node
            With nn
                .Name = dtpa.Rows(i).Item("ACode5ID")
                .Text = dtpa.Rows(i).Item("ACode5ID") & " - " & dtpa.Rows(i).Item("ACode5Name")
                .Tooltip = .Text
            End With
            pNode.Nodes.Add(nn)
            LoadChild(nn)
            If nn.HasChildNodes Then
                nn.Style = styleParent
                nn.Image = My.Resources.Parent
            Else
                nn.Style = styleDetail
                nn.Image = My.Resources.Child
            End If

        Next
        If pNode.HasChildNodes Then
            pNode.Style = styleParent
            pNode.Image = My.Resources.Parent
        Else
            pNode.Style = styleDetail
            pNode.Image = My.Resources.Child
        End If

    End Sub

    Private Sub tvTree_NodeDoubleClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvTree.NodeDoubleClick
        Dim r As Integer = -1
        ' Looks up the node's ID in bds. A result of -1 leaves the current position unchanged.
        r = bds.Find("ACode5ID", e.Node.Name)
        If r < 0 Then Exit Sub
        bds.Position = r
    End Sub

#End Region

End Class
