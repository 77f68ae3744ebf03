' Shows a maintenance screen for a list of codes that can nest under a parent code, with a
' searchable grid, bound edit fields and a tree of the same rows. Data comes from the grid's
' search into `_dt`, then through `bds` to the grid, the edit controls, the action bar and the
' tree. Add, copy, edit, delete and save go through the action bar events; save and delete call
' stored procedures, then update `bds` and rebuild the tree from `_dt`. The Status value picks the
' mode: 2 for a new row, 3 for an edit, and 0 or 1 when idle, chosen by whether rows exist.
Imports Cyvotor.Libs

Public Class CF_frmACode1List
    Inherits Libs.JS_Form

    ''' <summary>
    ''' Rows from the last search; it is replaced on every search, and the tree is built from it,
    ''' including unsaved added rows.
    ''' </summary>
    Dim _dt As New DataTable
    ''' <summary>
    ''' Sits between `_dt` and the grid and controls; the bindings point at `bds`, so they survive
    ''' when `_dt` is replaced.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    Private Sub Grid()
        Dim dgcMenu As New Libs.JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()

            ' The select and order are kept on the grid, which builds `SQLResult` for searches and
            ' printing.
            .SQLSelect = "SELECT * FROM CF_tblACode1List"
            .SQLOrder = "ACode1ID"
        End With
    End Sub
    ''' <summary>
    ''' Must run only once, because adding a second binding for the same control property throws;
    ''' Load calls it after the first search so `bds` already has these columns.
    ''' </summary>
    Private Sub Bind()
        txtACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        txtACode1Name.DataBindings.Add(New Binding("Text", bds, "ACode1Name", True))
        cmbParentID.DataBindings.Add(New Binding("Text", bds, "ParentID", True))
        chkIsParent.DataBindings.Add(New Binding("Checked", bds, "IsParent", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub


    ''' <summary>
    ''' The parent combo is filled before the first search, and the grid is set up before `Find` so
    ''' the search uses the SQL set in `Grid`.
    ''' </summary>
    Private Sub CF_frmACode1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExpandablePanel1.TitleText = Me.Text
        Libs.ComboCF.JS_sCFACode1List(cmbParentID, "(IsParent=1)", False, True)
        Grid()
        dgvList.Find()
        Bind()
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = Libs.Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds

        dgvList.DataSource = Nothing
        ' Clearing the source first makes the grid reread `bds` even when it is the same object;
        ' this raises DataSourceChanged, which calls LockEdit.
        dgvList.DataSource = bds
        LockEdit()

        LoadParent()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Adds a blank row to `_dt` and makes it current through `bds`, so the bound fields edit
        ' it and Save treats it as new under Status 2.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        chkIsLocked.Checked = False
        txtACode1ID.Focus()
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        If Sender.Tag = "Copy" Then
            If _dt.Rows.Count <= 0 Then Exit Sub
            If bds.Current Is Nothing Then Exit Sub
            Dim drNew As DataRow
            drNew = _dt.NewRow()
            Dim Idx As Integer
            ' Copies every column by index, including `ACode1ID`, so the copy starts with a
            ' duplicate key that the existence check in BefSave rejects until it is changed.
            For Idx = 0 To _dt.Columns.Count - 1
                drNew.Item(Idx) = CType(bds.Current, DataRowView).Row.Item(Idx)
            Next
            _dt.Rows.Add(drNew)
            bds.Position = Libs.JS_fViewIndex(bds, drNew)
            JS_ActionBar1.Status = 2
            chkIsLocked.Checked = False
            txtACode1ID.Focus()
        End If
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim cmdDelete As String = "CF_spACode1List_Del"
        Dim prmDelete(0) As SqlClient.SqlParameter

        prmDelete(0) = New SqlClient.SqlParameter
        prmDelete(0).ParameterName = "@ACode1ID"
        prmDelete(0).Value = txtACode1ID.Text
        ' The position and ID are read before the call, because removing the row changes both
        ' `bds.Position` and the bound text.
        Dim iRow As Integer = bds.Position
        Dim sDeletedID As String = txtACode1ID.Text
        Dim bRunCom As Boolean
        bRunCom = Libs.Data.JS_fExecuteNonQuery(cmdDelete, prmDelete, True)
        If bRunCom = True Then
            bds.RemoveAt(iRow)
            LockEdit()
            LoadParent()
            ' If the last row was deleted, the selection moves up one; for example, deleting index
            ' 4 of 5 leaves 4 rows and selects index 3. Otherwise the row that moved into the same
            ' index is selected. Index 0 is left to `bds`.
            If iRow = bds.Count Then
                bds.Position = iRow - 1
            Else
                If iRow > 0 Then bds.Position = iRow
            End If
            Libs.Subs.JS_sAuditLog(MenuID, "Delete", sDeletedID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        cmbParentID.Focus()

    End Sub
    ''' <summary>
    ''' Returns False after the first required-field error, or, for a new row, when the ID already
    ''' exists in the table; otherwise it returns ControlRequire's result.
    ''' </summary>
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If Libs.Funs.JS_fErrorPro(txtACode1ID, Status, "") = True OrElse _
        Libs.Funs.JS_fErrorPro(txtACode1Name, Status, "") = True Then Return False
        If Status = 2 Then
            If Libs.Data.JS_fExistID(txtACode1ID.Text, "CF_tblACode1List", "ACode1ID") = True Then
                AP_Err.SetError(txtACode1ID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
                txtACode1ID.Focus()
                Return False
            End If
        End If
        BefSave = ControlRequire()
    End Function
    'Save
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then
            Exit Sub
        End If
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim tnTrans As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            ' The save runs in its own transaction with one stored procedure call, so a failure
            ' leaves the table unchanged.
            tnTrans = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = tnTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spACode1List_Save"

                .Parameters.AddWithValue("@ACode1ID", txtACode1ID.Text)
                .Parameters.AddWithValue("@ParentID", cmbParentID.Text)
                .Parameters.AddWithValue("@ACode1Name", txtACode1Name.Text)
                .Parameters.AddWithValue("@IsParent", chkIsParent.Checked)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)

                .ExecuteNonQuery()
            End With

            tnTrans.Commit()
            ' The edit is committed into `_dt` only after the database commit, so a failed save
            ' leaves the bound row in its edit state for Undo.
            bds.EndEdit()
            ' Status 2 means the row was added or copied; any other status is logged as an edit.
            Libs.Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtACode1ID.Text, 0)
            LockEdit()
            LoadParent()
        Catch ex As Exception
            Try
                ' The rollback has its own Try, because `tnTrans` is still Nothing if opening the
                ' connection failed; that error is swallowed and the original message is shown.
                tnTrans.Rollback()
            Catch ex1 As Exception

            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()

        End Try
    End Sub
    'Undo
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Searches again and rebuilds `_dt`, so unsaved added rows and edits are dropped.
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        ' In edit mode the ID is locked, because it is the key the save procedure receives.
        If Me.Status = 3 Then txtACode1ID.Enabled = False
    End Sub
    'Chi mo thanh Navigator khi co dong trong BindingSource
    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' The report gets the grid's current SQL, so it prints the same rows the search returned.
        Dim objMenu As New JS_MenuRun
        With objMenu
            .ReportID = MenuID
            .ModuleID = "CF"
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(objMenu)

    End Sub

    Private Sub dgvList_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        If Libs.Funs.JS_fC01(dgvList("IsParent", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MistyRose
        Else
            ' Color.Empty clears the row color back to the grid default; rows are repainted, so a
            ' color must be set in both cases.
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If

    End Sub

    Private Sub cmbParentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbParentID.SelectedIndexChanged
        ' Shows column 1 of the selected combo row next to the parent code.
        txtParentName.Text = cmbParentID.ColValue(1)

    End Sub

#Region "Load tree"

    ''' <summary>
    ''' Builds the tree: rows whose ParentID is empty become top-level nodes, and LoadChild adds
    ''' their descendants. A row whose ParentID matches no row never appears.
    ''' </summary>
    Private Sub LoadParent()
        Dim dv As New DataView
        ' The RowState test comes first because reading a field of a deleted row throws; AndAlso
        ' skips it. In VB, a null ParentID read as Nothing compares equal to "", so null and empty
        ' both count as top level.
        Dim dr = From row In _dt _
        Where row.RowState <> DataRowState.Deleted AndAlso row.Field(Of String)("ParentID") = "" _
        Select row

        dv = dr.AsDataView
        Dim dtParent As New DataTable
        dtParent = dv.ToTable

        nodHome.Text = Me.Text
        nodHome.Nodes.Clear()
        tvTree.BeginUpdate()
        Dim z As Integer
        Dim ctlParent As DevComponents.AdvTree.Node
        For z = 0 To dtParent.Rows.Count - 1
            ctlParent = New DevComponents.AdvTree.Node
            With ctlParent
                .Name = dtParent.Rows(z).Item("ACode1ID")
                .Text = dtParent.Rows(z).Item("ACode1ID") & " - " _
                        & dtParent.Rows(z).Item("ACode1Name")
                .Tooltip = .Text
            End With
            nodHome.Nodes.Add(ctlParent)
            LoadChild(ctlParent)
        Next
        tvTree.EndUpdate()
        tvTree.ExpandAll()
    End Sub

    ''' <summary>
    ''' Adds, recursively, the nodes for rows whose ParentID equals `pNode.Name`, which holds the
    ''' ACode1ID. It then styles each node as a parent or a detail by whether it got children.
    ''' </summary>
    Private Sub LoadChild(ByVal pNode As DevComponents.AdvTree.Node)
        Dim dv As New DataView
        Dim dr = From row In _dt _
        Where row.RowState <> DataRowState.Deleted AndAlso row.Field(Of String)("ParentID") = pNode.Name _
        Select row

        dv = dr.AsDataView
        Dim dtChild As New DataTable
        dtChild = dv.ToTable

        Dim y As Integer
        Dim nodChild As DevComponents.AdvTree.Node
        For y = 0 To dtChild.Rows.Count - 1
            nodChild = New DevComponents.AdvTree.Node
            With nodChild
                .Name = dtChild.Rows(y).Item("ACode1ID")
                .Text = dtChild.Rows(y).Item("ACode1ID") & " - " _
                        & dtChild.Rows(y).Item("ACode1Name")
                .Tooltip = .Text
            End With
            pNode.Nodes.Add(nodChild)
            LoadChild(nodChild)

            ' The child is styled after its own recursion, when HasChildNodes is known; its own
            ' LoadChild call already did this, and the result is the same.
            If nodChild.HasChildNodes Then
                nodChild.Style = styleParent
                nodChild.Image = My.Resources.Parent
            Else
                nodChild.Style = styleDetail
                nodChild.Image = My.Resources.Child
            End If
        Next
        ' This also styles top-level nodes, which LoadParent adds without a style.
        If pNode.HasChildNodes Then
            pNode.Style = styleParent
            pNode.Image = My.Resources.Parent
        Else
            pNode.Style = styleDetail
            pNode.Image = My.Resources.Child
        End If

    End Sub

    Private Sub tvTree_NodeDoubleClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvTree.NodeDoubleClick
        Dim Idx As Integer = -1
        ' The position is looked up in bds itself, so it follows the grid's current order.
        Idx = bds.Find("ACode1ID", e.Node.Name)

        If Idx >= 0 Then
            bds.Position = Idx
        End If
    End Sub

#End Region


End Class
