' A form for linking a parent job (TTCP) to child jobs, each with a Ratio. On load it builds the
' grid and the tree columns, then fills the tree. The top-level rows come from _JobMap.DataGetP,
' and each node's children are added recursively through DataGetC. Clicking a node puts its JobID
' into txtJobIDP and loads that parent's child rows into dgvDetail. Save, Delete and Undo each
' copy txtJobIDP into _JobMap.JobIDP, act on the data, then rebuild the whole tree and reload the
' grid for the same parent.
Option Explicit On
Imports Cyvotor.Libs
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Public Class MZ_frmJobMap
    'Private
    Private _dtDetail As DataTable
    ''' <summary>
    ''' A single instance serves every load, save and delete. JobIDP must be set from txtJobIDP
    ''' before DataLoad, DataSave or DataDel, and DataList is the grid's DataSource.
    ''' </summary>
    Private _JobMap As New MZ_clsJobMap
    ''' <summary>
    ''' Counts ChildNode calls during one tree build and caps the recursion. It is reset only in
    ''' ParentNode.
    ''' </summary>
    Private iLevel As Integer
    Private _RightAlignFileSizeStyle As New DevComponents.DotNetBar.ElementStyle
    'Bắt sự kiện khi Form Load
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridDetail()
        IniTree()
        ParentNode()
        Status = 0
    End Sub
    Private Sub GridDetail()
        Dim _GridCol As New JS_GridCol(MyBase.MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveDown
        End With

        ' Fills the JobIDC combo column with the job list; dgvDetail_CellValueChanged reads
        ' JobName from this combo.
        Call Cyvotor.Libs.ComboCF.JS_sCFJobList(CType(dgvDetail.Columns("JobIDC"), JS_GridColComboEx), "", True)
    End Sub
    Private Sub LoadJob(ByVal _JobP As DevComponents.AdvTree.Node)
        ' With no node, the fields are cleared and DataLoad still runs, using an empty JobIDP.
        If _JobP Is Nothing Then
            txtJobIDP.Text = ""
            txtJobName.Text = ""
            Status = 0
        Else
            txtJobIDP.Text = CStr(_JobP.TagString)
            ' Cells(1) is the JobName cell that ParentNode and ChildNode add after the node's own
            ' text cell.
            txtJobName.Text = _JobP.Cells(1).Text
            Status = 1
        End If
        _JobMap.JobIDP = CStr(txtJobIDP.Text)
        _JobMap.DataLoad()
        dgvDetail.DataSource = _JobMap.DataList
    End Sub
    Private Sub LoadMap(ByVal _JobP As String)
        With _JobMap
            ' The parent id is read from txtJobIDP, not from the parameter.
            .JobIDP = CStr(txtJobIDP.Text)
            .DataLoad()
            dgvDetail.DataSource = .DataList
            Status = 1
        End With
    End Sub
    Private Function BefSave() As Boolean
        BefSave = True

        With dgvDetail
            ' Old error marks are cleared first, so only the errors from this pass remain. Every
            ' row is checked instead of stopping at the first error.
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                ' Rows with no child job are skipped, so the blank trailing row added by RowAdd
                ' never blocks a save.
                If Cyvotor.Libs.Funs.JS_fIsNull(.Item("JobIDC", i).Value, "").Equals("") Then
                    Continue For
                End If

                ' A null Ratio counts as 0 and is flagged as required.
                If Cyvotor.Libs.Funs.JS_fIsNull(.Item("Ratio", i).Value, 0) = 0 Then
                    .Item("Ratio", i).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If

                ' String.Equals(Object) matches only when the cell holds a String with the same
                ' text as the parent id.
                If txtJobIDP.Text.Equals(.Item("JobIDC", i).Value) Then
                    .Item("JobIDC", i).ErrorText = "Mã TTCP con không được trùng mã TTCP cha."
                    BefSave = False
                End If
            Next
        End With
    End Function


    Private Sub IniTree()
        Dim Col As New DevComponents.AdvTree.ColumnHeader
        With Col
            .Name = "JobID"
            .Text = "TTCP"
            .Width.Absolute = 100
            .Width.AutoSize = True
        End With
        Dim Col1 As New DevComponents.AdvTree.ColumnHeader
        With Col1
            .Name = "JobName"
            .Text = "Tên TTCP"
            .Width.Absolute = 200
            .Width.AutoSize = True
        End With
        With tvJob
            .Columns.Add(Col)
            .Columns.Add(Col1)
            .ExpandButtonType = DevComponents.AdvTree.eExpandButtonType.Rectangle
            .MultiSelect = False
            .AllowExternalDrop = False
            .DragDropEnabled = False
        End With
        With _RightAlignFileSizeStyle
            .TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        End With
    End Sub

    Private Sub ParentNode()
        iLevel = 0
        Dim dt As New DataTable
        ' Top-level nodes take JobID as their Name. Child nodes take RowID instead.
        dt = _JobMap.DataGetP
        tvJob.Nodes.Clear()
        tvJob.BeginUpdate()
        For Each row As DataRow In dt.Rows
            Dim Node1 As New Node
            With Node1
                .Name = CStr(row("JobID"))
                .Text = CStr(row("JobID"))
                .Cells.Add(New DevComponents.AdvTree.Cell(CStr(row("JobName"))))
                .TagString = CStr(row("JobID"))
            End With
            Me.tvJob.Nodes.Add(Node1)
            ChildNode(Node1)
            ' Style and image are set after ChildNode returns, because HasChildNodes is only known
            ' once the recursion has added any children.
            If Node1.HasChildNodes Then
                Node1.Style = stlParent
                Node1.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
                Node1.Image = Me.ImageList1.Images(0)
            Else
                Node1.Style = stlChild
                Node1.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Hidden
                Node1.Image = Me.ImageList1.Images(1)
            End If
        Next
        tvJob.EndUpdate()

        tvJob.ExpandAll()

    End Sub

    Private Sub ChildNode(ByVal _PNode As DevComponents.AdvTree.Node)
        ' iLevel grows on every call and is never reduced, so it counts total calls rather than
        ' depth. Calls 1 to 501 see 0 to 500 and go on; the 502nd sees 501 and adds nothing. Any
        ' later nodes, even in other branches, are left without children.
        If iLevel > 500 Then Exit Sub
        iLevel += 1
        Dim dt As New DataTable
        ' Each child's TagString holds its JobID, so the next level and LoadJob both look it up by
        ' that id.
        dt = _JobMap.DataGetC(_PNode.TagString)
        If dt.Rows.Count <= 0 Then
            Exit Sub
        End If

        tvJob.BeginUpdate()
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim Node1 As New Node
            With Node1
                .Name = CStr(dt.Rows(i)("RowID"))
                .Text = CStr(dt.Rows(i)("JobID"))
                .TagString = CStr(dt.Rows(i)("JobID"))
                .Cells.Add(New DevComponents.AdvTree.Cell(CStr(dt.Rows(i)("JobName"))))
            End With
            _PNode.Nodes.Add(Node1)
            ChildNode(Node1)
            If Node1.HasChildNodes Then
                Node1.Style = stlParent
                Node1.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
                Node1.Image = Me.ImageList1.Images(0)
            Else
                Node1.Style = stlChild
                Node1.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Hidden
                Node1.Image = Me.ImageList1.Images(1)
            End If

        Next
        tvJob.EndUpdate()
    End Sub
   
    'Sự kiện click Group
    Private Sub tvJob_NodeClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvJob.NodeClick
        LoadJob(e.Node)
    End Sub

    'Grid
    Private Sub dgvDetail_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged

        ' A negative column index means a header cell, which holds no value to handle.
        If e.ColumnIndex < 0 Then
            Exit Sub
        Else
            With dgvDetail
                If .ReadOnly Then Exit Sub
                If .CurrentCell Is Nothing Then Exit Sub
                Dim sFieldName As String = CStr(.Columns(e.ColumnIndex).Name)

                Select Case sFieldName
                    Case "JobIDC"
                        With CType(.Columns(e.ColumnIndex), JS_GridColComboEx)
                            ' With no combo row selected there is no JobName to copy.
                            If .SelectedIndex < 0 Then Exit Sub
                            dgvDetail.Item("JobName", e.RowIndex).Value = .ColValue("JobName")
                        End With
                End Select
            End With
        End If
    End Sub
    Private Sub dgvDetail_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        With dgvDetail
            If .ReadOnly Then Exit Sub
            ' A new row is appended only when the cell just validated is in the last row and that
            ' row already has a child job. This keeps exactly one blank row at the end.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("JobIDC", e.RowIndex).Value, "").Equals("") Then Exit Sub

            RowAdd()
        End With
    End Sub

    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        With dgvDetail
            'Nếu là ReadOnly thì Exit Sub
            If .ReadOnly Then Exit Sub
            ' Click and Enter add a first row only when the grid is empty, so the user has a row
            ' to type into.
            If .RowCount >= 1 Then Exit Sub

            RowAdd()
        End With
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        With dgvDetail
            If .ReadOnly Then Exit Sub
            If .RowCount >= 1 Then Exit Sub
            RowAdd()
        End With
    End Sub

    Private Sub RowAdd()
        With _JobMap
            JS_sDataAddRow(.DataList)
            ' The new row is the last one in DataList. Setting Ratio to 1 by default lets it pass
            ' the Ratio check in BefSave.
            With .DataList.Rows(.DataList.Rows.Count - 1)
                .Item("Ratio") = 1
            End With
        End With
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        With _JobMap
            .JobIDP = CStr(txtJobIDP.Text)
            ' The tree and grid are rebuilt only if DataDel reports success.
            If .DataDel Then
                ParentNode()
                LoadMap(CStr(txtJobIDP.Text))
            End If
        End With
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' BefSave marks the bad cells and cancels the save if any row fails.
        If BefSave() = False Then Exit Sub

        With _JobMap
            .JobIDP = CStr(txtJobIDP.Text)
            If .DataSave Then
                ' The audit entry is written only after DataSave succeeds, logged as "Edit" for
                ' the parent id.
                Call Cyvotor.Libs.Subs.JS_sAuditLog(MenuID, "Edit", CStr(txtJobIDP.Text), 0D)
                ParentNode()
                LoadMap(CStr(txtJobIDP.Text))
            End If
        End With
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The tree is enabled only while CloseButton is True, which controls whether another
        ' parent can be picked.
        tvJob.Enabled = CloseButton
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo drops unsaved grid edits by reloading the tree and the current parent's rows from
        ' _JobMap.
        ParentNode()
        LoadMap(CStr(txtJobIDP.Text))
    End Sub
End Class
