' Maintains the cost list in CF_tblCostList through a read-only searchable grid, a set of bound
' edit controls and a parent/child tree. A search fills _dt, which is wrapped by bds. The grid,
' the action bar and the edit controls all work through bds, so they share one current row. New
' and copied rows go into _dt first. Save then writes the control values through a stored
' procedure inside a transaction, and Delete calls another procedure before removing the row from
' bds. The action bar Status marks the mode: LockEdit sets 0 when there are no rows and 1 when
' there are, adding sets 2 and editing sets 3.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

Public Class CF_frmCostList
    ''' <summary>
    ''' Replaced, never cleared, by each search or import, so bds, the action bar and the grid must
    ''' be pointed at the new table every time.
    ''' </summary>
    Private _dt As New DataTable
    Private WithEvents bds As New BindingSource

    'Generate GRID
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
            .SQLSelect = "SELECT * FROM CF_tblCostList"
            .SQLOrder = "CostID"
        End With
    End Sub
    ''' <summary>
    ''' Runs once at load, because adding a second binding for the same control property throws an
    ''' ArgumentException; the bindings follow bds.Position as the current row changes.
    ''' </summary>
    Private Sub Bind()
        txtCostID.DataBindings.Add(New Binding("Text", bds, "CostID", True))
        txtCostName.DataBindings.Add(New Binding("Text", bds, "CostName", True))
        cmbParentID.DataBindings.Add(New Binding("Text", bds, "ParentID", True))
        chkIsParent.DataBindings.Add(New Binding("Checked", bds, "IsParent", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    'Thiết lập trạng thái cho nút Edit
    Private Sub LockEdit()
        ' After the last row is deleted, Count is 0 and Status drops to 0.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else : JS_ActionBar1.Status = 0
        End If
    End Sub

#Region "Commands"
    'Thực hiện Form Load
    Private Sub CF_frmCost_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExpandablePanel1.TitleText = Me.Text
        ' The parent combo is filled only here, and only with rows where IsParent=1.
        ComboCF.JS_sCFCostList(Me.cmbParentID, "(IsParent=1)", False, True)
        ' Grid must set the query before Find is requested.
        Call Grid()
        dgvList.Find()
        Call Bind()
        'Tạo SubItem của nút Add
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
        JS_ActionBar1.SubMenuAdd("Add", "Nhận từ Excel", "XLS", DevComponents.DotNetBar.eShortcut.None)
    End Sub
    'Thực hiện Find
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' The grid DataSource is set to Nothing before bds is assigned again, so the grid rebinds
        ' even when bds is the same object as before.
        _dt = JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        Call LockEdit()
        Call LoadParent()
    End Sub
    'Add new
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Rows.Add() with no arguments appends a row whose fields hold column defaults.
        Dim newRow As DataRow = _dt.Rows.Add()
        ' The position moves to the blank row's place in the view to show it in the bound
        ' controls.
        bds.Position = Libs.JS_fViewIndex(bds, newRow)
        ' Status 2 makes BefSave check the key for duplicates and makes the audit log record
        ' "Add".
        JS_ActionBar1.Status = 2
        ' The new row has no IsLocked value, so the box is cleared by hand.
        chkIsLocked.Checked = False
        txtCostID.Focus()
    End Sub
    'Thực hiện copy
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        ' The Tag values match the keys passed to SubMenuAdd at load.
        Select Case Sender.Tag
            Case "Copy"
                If _dt.Rows.Count <= 0 OrElse bds.Current Is Nothing Then Return
                Dim srcRow As DataRow = CType(bds.Current, DataRowView).Row
                ' A deleted row's fields cannot be read, so it cannot be copied.
                If srcRow.RowState = DataRowState.Deleted Then Return
                Dim myRow As DataRow = _dt.NewRow
                ' Every column is copied, CostID included. The copy therefore fails BefSave's
                ' add-mode duplicate check until the key is changed.
                For i As Integer = 0 To _dt.Columns.Count - 1
                    myRow(i) = srcRow(i)
                Next
                _dt.Rows.Add(myRow)
                bds.Position = Libs.JS_fViewIndex(bds, myRow)
                JS_ActionBar1.Status = 2
                chkIsLocked.Checked = False
                txtCostID.Focus()
            Case "XLS"
                Using JS_frmImport As New Libs.JS_frmImport(Me.MenuID)
                If JS_frmImport.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' The import result replaces _dt in the same way a search does.
                    _dt = JS_fReturnDataTable("CF_spCostList_Imp", _
                                              New String() {"@CreatorID", "@OutputName"}, _
                                              New Object() {JS_UserID, JS_OutputName}, True)
                    bds.DataSource = _dt
                    JS_ActionBar1.BindingBar = bds
                    dgvList.DataSource = Nothing
                    dgvList.DataSource = bds
                    Call LockEdit()
                End If
                End Using
        End Select
    End Sub
    'Delete
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim mSQL As String = "CF_spCostList_Del"
        Dim mParameter(0) As SqlClient.SqlParameter
        mParameter(0) = New SqlClient.SqlParameter
        mParameter(0).ParameterName = "@CostID"
        mParameter(0).Value = txtCostID.Text
        ' Position and key are taken before RemoveAt, which moves the current row and changes the
        ' bound text.
        Dim pos As Integer = bds.Position
        Dim mCostID As String = txtCostID.Text
        If JS_fExecuteNonQuery(mSQL, mParameter, True) Then
            bds.RemoveAt(pos)
            Call LockEdit()
            Call LoadParent()
            ' With 5 rows, deleting position 4 leaves Count 4, so the cursor goes to 3. Deleting
            ' position 2 keeps 2, which is the row that followed.
            If pos = bds.Count Then
                bds.Position = pos - 1
            ElseIf pos > 0 Then
                bds.Position = pos
            End If
            ' Uses mCostID, because txtCostID now shows another row.
            Call JS_sAuditLog(Me.MenuID, "Delete", mCostID, 0)
        End If
    End Sub
    'Edit 
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' In mode 3, StatusChanged disables txtCostID so the key cannot change during an edit.
        JS_ActionBar1.Status = 3
        cmbParentID.Focus()
    End Sub
    'Checks
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' A True result from JS_fErrorPro means the field failed, so either field stops the save.
        If JS_fErrorPro(txtCostID, Status, "") _
            OrElse JS_fErrorPro(txtCostName, Status, "") Then
            Return False
        End If
        'Check trong trường hợp thêm mới 
        If Status = 2 AndAlso JS_fExistID(txtCostID.Text, "CF_tblCostList", "CostID") Then
            AP_Err.SetError(txtCostID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtCostID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    'Save Click
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Return
        If Save() = False Then Return
        ' Runs before LockEdit, because LockEdit resets Status to 0 or 1 and the Add/Edit choice
        ' would be lost.
        Call JS_sAuditLog(Me.MenuID, IIf(Status = 2, "Add", "Edit"), txtCostID.Text, 0)
        Call LockEdit()
        Call LoadParent()
    End Sub
    'Save
    Private Function Save() As Boolean
        Dim tmpReturn As Boolean = False
        Dim mComm As New SqlClient.SqlCommand
        Dim mConnect As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim mTranx As SqlClient.SqlTransaction = Nothing
        Try
            mConnect.Open()
            ' The transaction name "A" is only a label for this one command.
            mTranx = mConnect.BeginTransaction("A")
            With mComm
                .Connection = mConnect
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = mTranx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spCostList_Save"
                ' Values come from the controls, not from the bds row, and the same procedure
                ' serves both add and edit.
                .Parameters.AddWithValue("@CostID", txtCostID.Text)
                .Parameters.AddWithValue("@ParentID", cmbParentID.Text)
                .Parameters.AddWithValue("@CostName", txtCostName.Text)
                .Parameters.AddWithValue("@IsParent", chkIsParent.Checked)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            mTranx.Commit()
            ' EndEdit runs only after the commit, so a failed save leaves the pending edit in
            ' place for another try.
            bds.EndEdit()
            tmpReturn = True
        Catch ex As Exception
            ' If Open or BeginTransaction failed, mTranx is still Nothing and Rollback throws. The
            ' inner Try swallows that so the original message is shown.
            Try : mTranx.Rollback() : Catch ex2 As Exception : End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            mConnect.Close() : mConnect.Dispose() : mComm.Dispose()
        End Try
        Return tmpReturn
    End Function
#End Region

    'Thực hiện Undo
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo reruns the search, which reloads _dt from the database and drops unsaved rows and
        ' edits.
        dgvList.Find()
    End Sub

    'Khi status được chuyển đổi 
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        ' Changing the ID is offered only while browsing a row and only when CanEdit allows it.
        btnID.Enabled = (Status = 1 AndAlso CanEdit)
        If Status = 3 Then txtCostID.Enabled = False
    End Sub
    'Click On btnID
    Private Sub btnID_Click(sender As System.Object, e As System.EventArgs) Handles btnID.Click
        ' ID1 and ID2 both start as the current key. On OK, only the text box receives the new
        ' ID2.
        With New ALL.JS_frmCFIDChange()
            .MenuAllow = Me.MenuAllow
            .TransID = "CostID"
            .CFName = Me.Text
            .ID1 = txtCostID.Text
            .ID2 = txtCostID.Text
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then _
                txtCostID.Text = .ID2
        End With
    End Sub
    'DataSourceChanged
    Private Sub dgvList_DataSourceChanged(sender As Object, e As EventArgs) Handles dgvList.DataSourceChanged
        ' This also runs when FindClick briefly sets the DataSource to Nothing, so the Status
        ' follows each rebind.
        Call LockEdit()
    End Sub
    'In Report
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' The report reuses the grid's current query, so it prints the rows that were searched.
        Dim mMenuRun As New JS_MenuRun()
        With mMenuRun
            .ReportID = Me.MenuID
            .ModuleID = "CF"
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(mMenuRun)
    End Sub
    'Kiểm tra từng dòng khi prePaint
    Private Sub dgvList_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' Parent rows are shaded. The Else branch resets the color so a reused row does not keep
        ' an old shade.
        If Cyvotor.Libs.JS_fC01(dgvList("IsParent", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MistyRose
        Else
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If
    End Sub
    'Chọn từ combo ID
    Private Sub cmbParentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbParentID.SelectedIndexChanged
        ' Shows the value in column 1 of the selected combo item.
        txtParentName.Text = cmbParentID.ColValue(1)
    End Sub
    '<br>Thực hiện LoadtvTree from _dt
    Private Sub LoadParent()
        Dim dvFolder As New DataView()
        ' Deleted rows are skipped because reading their fields throws. A null ParentID reads as
        ' Nothing, which compares equal to "" in VB, so new rows with no parent appear as roots.
        Dim vFolder = From row In _dt _
                     Where row.RowState <> DataRowState.Deleted AndAlso row.Field(Of String)("ParentID") = "" _
                     Select row
        dvFolder = vFolder.AsDataView
        Dim dtFolder As New DataTable
        dtFolder = dvFolder.ToTable
        nodHome.Text = Me.Text
        ' The tree is rebuilt from scratch, between BeginUpdate and EndUpdate, after every search,
        ' delete or save.
        nodHome.Nodes.Clear()
        tvTree.BeginUpdate()
        For i As Integer = 0 To dtFolder.Rows.Count - 1
            Dim nodFolder As New DevComponents.AdvTree.Node
            With nodFolder
                .Name = dtFolder.Rows(i)("CostID")
                .Text = dtFolder.Rows(i)("CostID") & " - " & dtFolder.Rows(i)("CostName")
                .Tooltip = .Text
            End With
            ' Each root is added first and then filled by LoadChild, which descends through its
            ' children.
            nodHome.Nodes.Add(nodFolder) : LoadChild(nodFolder)
        Next
        tvTree.EndUpdate()
        tvTree.ExpandAll()
    End Sub
    '<br/>Thực hiện: Load child
    Private Sub LoadChild(ByVal pNode As DevComponents.AdvTree.Node)
        Dim pvFolder As New DataView()
        ' Children are rows whose ParentID equals the node's Name, which holds its CostID. Each
        ' child is filled recursively before its own style is chosen.
        Dim vFolder = From row In _dt _
                      Where row.RowState <> DataRowState.Deleted AndAlso row.Field(Of String)("ParentID") = pNode.Name _
                      Select row
        pvFolder = vFolder.AsDataView
        Dim pdtFolder As New DataTable
        pdtFolder = pvFolder.ToTable
        For i As Integer = 0 To pdtFolder.Rows.Count - 1
            Dim pNodeChild As New DevComponents.AdvTree.Node
            With pNodeChild
                .Name = pdtFolder.Rows(i)("CostID")
                .Text = pdtFolder.Rows(i)("CostID") & " - " & pdtFolder.Rows(i)("CostName")
                .Tooltip = .Text
            End With
            pNode.Nodes.Add(pNodeChild) : LoadChild(pNodeChild)
            ' Style and icon depend on whether this child received children of its own.
            If pNodeChild.HasChildNodes Then
                pNodeChild.Style = styleParent
                pNodeChild.Image = My.Resources.Parent
            Else
                pNodeChild.Style = styleDetail
                pNodeChild.Image = My.Resources.Child
            End If
        Next

        ' The node passed in is styled after its children are loaded, which is how root nodes get
        ' their style too.
        If pNode.HasChildNodes Then
            pNode.Style = styleParent
            pNode.Image = My.Resources.Parent
        Else
            pNode.Style = styleDetail
            pNode.Image = My.Resources.Child
        End If

    End Sub

    'Chuyển đến record thích hợp trong _dt khi Double Click 
    Private Sub tvTree_NodeDoubleClick(sender As Object, e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvTree.NodeDoubleClick
        Dim jNo As Integer = -1
        ' Find returns -1 when the key is not in the bound list, and then the position is left
        ' unchanged.
        jNo = bds.Find("CostID", e.Node.Name)
        If jNo >= 0 Then bds.Position = jNo
    End Sub

End Class
