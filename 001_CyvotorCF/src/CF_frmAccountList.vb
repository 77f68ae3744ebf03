Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

Public Class CF_frmAccountList
    ''' <summary>
    ''' Rows from the last search. Each FindClick replaces this table, but bds stays the same
    ''' object, so the bindings added once in Bind keep working.
    ''' </summary>
    Private _dt As New DataTable
    Private WithEvents bds As New BindingSource

    ''' <summary>
    ''' The grid is read-only and has no in-grid add or delete. SQLSelect and SQLOrder set here are
    ''' what the grid uses to build SQLResult, so Grid must run before the first Find.
    ''' </summary>
    Private Sub Grid()
        Dim Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False 'false luôn tạo Class cột mới
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM CF_tblAccountList"
            .SQLOrder = "AccountID"
        End With
    End Sub
    ''' <summary>
    ''' Bind runs once, after the first Find, so bds already exposes the table's columns. Adding a
    ''' second binding to the same control property would throw.
    ''' </summary>
    Private Sub Bind()
        txtAccountID.DataBindings.Add(New Binding("Text", bds, "AccountID", True))
        txtAccountName.DataBindings.Add(New Binding("Text", bds, "AccountName", True))
        cmbParentID.DataBindings.Add(New Binding("Text", bds, "ParentID", True))
        chkIsParent.DataBindings.Add(New Binding("Checked", bds, "IsParent", True))
        cmbOrglID.DataBindings.Add(New Binding("Text", bds, "OrglID", True))
        chkIsCash.DataBindings.Add(New Binding("Checked", bds, "IsCash", True))
        chkIsDebt.DataBindings.Add(New Binding("Checked", bds, "IsDebt", True))
        chkIsInv.DataBindings.Add(New Binding("Checked", bds, "IsInv", True))
        chkIsVAT.DataBindings.Add(New Binding("Checked", bds, "IsVAT", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    ''' <summary>
    ''' Status 1 means rows exist and 0 means the list is empty. Other handlers set 2 for adding and
    ''' 3 for editing. This call returns the bar to browsing after a save, delete or reload.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else : JS_ActionBar1.Status = 0
        End If
    End Sub

#Region "Commands"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExpandablePanel1.TitleText = Me.Text
        ' The parent combo is given the "(IsParent=1)" filter. Combos are filled before Grid, Find
        ' and Bind set up the list.
        ComboCF.JS_sCFAccountList(Me.cmbParentID, "(IsParent=1)", False, True)
        ComboCF.JS_sCFForgList(Me.cmbOrglID)
        Call Grid()
        dgvList.Find()
        Call Bind()
        ' Adds a Copy item with Ctrl+S under Add. Its clicks reach SubItemClick with Tag "Copy".
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Each search reloads the whole table from the grid's current SQL. It then re-points bds,
        ' the action bar and the grid at the new table.
        _dt = JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' Clearing the DataSource first forces a rebind to the same bds. Both assignments raise
        ' DataSourceChanged, which calls LockEdit.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        Call LockEdit()
        Call LoadParent()
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Appends an empty row. Its place in the binding view need not equal its table index, so
        ' JS_fViewIndex gives the position. Status 2 then makes BefSave test that the ID is new
        ' and makes SaveClick log "Add".
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        chkIsLocked.Checked = False
        txtAccountID.Focus()
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                If _dt.Rows.Count <= 0 Then Return
                If bds.Current Is Nothing Then Return
                ' Copies every column of the current row by index, AccountID included. In status
                ' 2, BefSave rejects an existing ID, so the copy saves only after its ID is
                ' changed.
                Dim myRow As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    myRow(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(myRow)
                bds.Position = Libs.JS_fViewIndex(bds, myRow)
                JS_ActionBar1.Status = 2
                chkIsLocked.Checked = False
                txtAccountID.Focus()
        End Select
    End Sub
    'Delete
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The server delete uses the ID in the text box. The row leaves the list only if that call
        ' reports success.
        Dim mSQL As String = "CF_spAccountList_Del"
        Dim mParameter(0) As SqlClient.SqlParameter
        mParameter(0) = New SqlClient.SqlParameter
        mParameter(0).ParameterName = "@AccountID"
        mParameter(0).Value = txtAccountID.Text
        ' Position and ID are read before RemoveAt. Afterwards the bound text box shows another
        ' row, and the audit entry would name the wrong account.
        Dim pos As Integer = bds.Position
        Dim mAccountID As String = txtAccountID.Text
        If JS_fExecuteNonQuery(mSQL, mParameter, True) Then
            bds.RemoveAt(pos)
            Call LockEdit()
            Call LoadParent()
            ' With 5 rows, deleting position 4 leaves Count 4, so the selection moves to 3.
            ' Deleting position 2 keeps 2, which is now the following row. At position 0, the
            ' BindingSource's own position stands.
            If pos = bds.Count Then
                bds.Position = pos - 1
            ElseIf pos > 0 Then
                bds.Position = pos
            End If
            Call JS_sAuditLog(Me.MenuID, "Delete", mAccountID, 0)
        End If
    End Sub
    'Edit 
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 means editing. StatusChanged then disables the ID box, so the key stays fixed
        ' and focus goes to the parent combo.
        JS_ActionBar1.Status = 3
        cmbParentID.Focus()
    End Sub
    'Checks
    Private Function BefSave() As Boolean
        ' An empty ID or name stops the save before any database lookup. ControlRequire is the
        ' last check.
        AP_Err.Clear()
        If JS_fErrorPro(txtAccountID, Status, "") _
            OrElse JS_fErrorPro(txtAccountName, Status, "") Then
            Return False
        End If
        ' The existence check runs only when adding; an edited account is expected to exist
        ' already.
        If Status = 2 AndAlso JS_fExistID(txtAccountID.Text, "CF_tblAccountList", "AccountID") Then
            AP_Err.SetError(txtAccountID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtAccountID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' The Add/Edit label is read from Status before LockEdit sets the bar back to 1 or 0.
        ' Calling LockEdit earlier would lose that distinction.
        If BefSave() = False Then Return
        If Save() = False Then Return
        Call JS_sAuditLog(Me.MenuID, IIf(Status = 2, "Add", "Edit"), txtAccountID.Text, 0)
        Call LockEdit()
        ' Rebuilds the tree so a new or re-parented account shows in it.
        Call LoadParent()
    End Sub
    'Save
    Private Function Save() As Boolean
        ' Sends the control values, not the bds row, to one stored procedure inside a transaction.
        ' The same procedure serves both add and edit, and the function returns True only after
        ' the commit.
        Dim tmpReturn As Boolean = False
        Dim mComm As New SqlClient.SqlCommand
        Dim mConnect As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim mTranx As SqlClient.SqlTransaction = Nothing
        Try
            mConnect.Open()
            mTranx = mConnect.BeginTransaction("A")
            With mComm
                .Connection = mConnect
                ' A timeout of 0 lets the command wait without limit.
                .CommandTimeout = 0
                .Transaction = mTranx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spAccountList_Save"
                .Parameters.AddWithValue("@AccountID", txtAccountID.Text)
                .Parameters.AddWithValue("@ParentID", cmbParentID.Text)
                .Parameters.AddWithValue("@AccountName", txtAccountName.Text)
                .Parameters.AddWithValue("@IsParent", chkIsParent.Checked)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@IsCash", chkIsCash.Checked)
                .Parameters.AddWithValue("@IsDebt", chkIsDebt.Checked)
                .Parameters.AddWithValue("@IsInv", chkIsInv.Checked)
                .Parameters.AddWithValue("@IsVAT", chkIsVAT.Checked)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            mTranx.Commit()
            ' EndEdit runs only after the commit, so the row's pending edit is accepted into the
            ' table only when the write succeeded.
            bds.EndEdit()
            tmpReturn = True
        Catch ex As Exception
            ' If Open or BeginTransaction failed, mTranx is still Nothing and Rollback throws. The
            ' inner Try absorbs that, so the original error is the one shown and Save returns
            ' False.
            Try : mTranx.Rollback() : Catch ex2 As Exception : End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection is always released.
            mConnect.Close() : mConnect.Dispose() : mComm.Dispose()
        End Try
        Return tmpReturn
    End Function
#End Region

    ''' <summary>
    ''' Undo discards unsaved rows and edits by reloading from the database, which also resets the
    ''' status.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        ' ID changes go through a separate dialog. It is offered only while browsing (status 1)
        ' and only when CanEdit holds.
        btnID.Enabled = (Status = 1 AndAlso CanEdit)
        If Status = 3 Then txtAccountID.Enabled = False
    End Sub
    Private Sub btnID_Click(sender As System.Object, e As System.EventArgs) Handles btnID.Click
        ' The dialog gets the current ID as both old and new value. On OK, the new value is
        ' written back into the text box.
        With New ALL.JS_frmCFIDChange()
            .MenuAllow = Me.MenuAllow
            .TransID = "AccountID"
            .CFName = Me.Text
            .ID1 = txtAccountID.Text
            .ID2 = txtAccountID.Text
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then _
                txtAccountID.Text = .ID2
        End With
    End Sub
    'DataSourceChanged
    Private Sub dgvList_DataSourceChanged(sender As Object, e As EventArgs) Handles dgvList.DataSourceChanged
        Call LockEdit()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mMenuRun As New JS_MenuRun()
        With mMenuRun
            .ReportID = Me.MenuID
            .ModuleID = "CF"
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(mMenuRun)
    End Sub
    Private Sub dgvList_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' Parent accounts get MistyRose. Other rows are reset to Color.Empty, so a row whose
        ' IsParent was cleared loses the tint.
        If Cyvotor.Libs.JS_fC01(dgvList("IsParent", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MistyRose
        Else
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If
    End Sub
    Private Sub cmbParentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbParentID.SelectedIndexChanged
        ' Shows column 1 of the selected parent row beside the combo.
        txtParentName.Text = cmbParentID.ColValue(1)
    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree under nodHome from _dt. Rows with an empty ParentID become top
    ''' nodes, and LoadChild adds their descendants.
    ''' </summary>
    Private Sub LoadParent()
        Dim dvFolder As New DataView()
        ' RowState is tested first through AndAlso, because reading a field of a deleted row
        ' throws. A null ParentID comes back as Nothing, which VB's string = treats as equal to
        ' "", so such rows count as top-level.
        Dim vFolder = From row In _dt _
                     Where row.RowState <> DataRowState.Deleted AndAlso row.Field(Of String)("ParentID") = "" _
                     Select row
        ' ToTable copies the matching rows into a separate table, which the loop reads.
        dvFolder = vFolder.AsDataView
        Dim dtFolder As New DataTable
        dtFolder = dvFolder.ToTable
        nodHome.Text = Me.Text
        nodHome.Nodes.Clear()
        ' BeginUpdate and EndUpdate stop the tree repainting once per added node.
        tvTree.BeginUpdate()
        For i As Integer = 0 To dtFolder.Rows.Count - 1
            Dim nodFolder As New DevComponents.AdvTree.Node
            With nodFolder
                ' The node Name holds the AccountID. LoadChild matches children on it, and a
                ' double click finds the row by it.
                .Name = dtFolder.Rows(i)("AccountID")
                .Text = dtFolder.Rows(i)("AccountID") & " - " & dtFolder.Rows(i)("AccountName")
                .Tooltip = .Text
            End With
            nodHome.Nodes.Add(nodFolder) : LoadChild(nodFolder)
        Next
        tvTree.EndUpdate()
        tvTree.ExpandAll()
    End Sub
    ''' <summary>
    ''' Adds every live row whose ParentID equals pNode.Name, then recurses into each. Only rows
    ''' linked to a top-level row by a ParentID chain appear; a chain that never reaches an empty
    ''' ParentID is left out.
    ''' </summary>
    Private Sub LoadChild(ByVal pNode As DevComponents.AdvTree.Node)
        Dim pvFolder As New DataView()
        Dim vFolder = From row In _dt _
                      Where row.RowState <> DataRowState.Deleted AndAlso row.Field(Of String)("ParentID") = pNode.Name _
                      Select row
        pvFolder = vFolder.AsDataView
        Dim pdtFolder As New DataTable
        pdtFolder = pvFolder.ToTable
        For i As Integer = 0 To pdtFolder.Rows.Count - 1
            Dim pNodeChild As New DevComponents.AdvTree.Node
            With pNodeChild
                .Name = pdtFolder.Rows(i)("AccountID")
                .Text = pdtFolder.Rows(i)("AccountID") & " - " & pdtFolder.Rows(i)("AccountName")
                .Tooltip = .Text
            End With
            pNode.Nodes.Add(pNodeChild) : LoadChild(pNodeChild)
            If pNodeChild.HasChildNodes Then
                pNodeChild.Style = styleParent
                pNodeChild.Image = My.Resources.Parent
            Else
                pNodeChild.Style = styleDetail
                pNodeChild.Image = My.Resources.Child
            End If
        Next

        ' Once its children are loaded, a node with children gets the parent style and image, and
        ' one without gets the detail style.
        If pNode.HasChildNodes Then
            pNode.Style = styleParent
            pNode.Image = My.Resources.Parent
        Else
            pNode.Style = styleDetail
            pNode.Image = My.Resources.Child
        End If

    End Sub

    Private Sub tvTree_NodeDoubleClick(sender As Object, e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvTree.NodeDoubleClick
        ' Find returns -1 when no row has that AccountID, and the selection then stays where it
        ' was.
        Dim jNo As Integer = -1
        jNo = bds.Find("AccountID", e.Node.Name)
        If jNo >= 0 Then bds.Position = jNo
    End Sub

End Class
