Imports Cyvotor.Libs

''' <summary>
''' Document numbering rules (AP_tblAutomatic) and their parts (AP_tblAutomaticDetail), the rules JS_Automatic
''' builds numbers from. The parts are staged by AP_spAutomaticDetailTmp_Save under the form's RowID and moved
''' by AP_spAutomatic_Save(@SessionID); AP_spAutomatic_Del removes a rule with its parts.
''' </summary>
Public Class AP_frmAutomatic
    Private _dt As New DataTable
    Private _dtDetail As New DataTable
    Private WithEvents bds As New BindingSource

    Private Sub Grid()
        Dim dgcMenu As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()

            .SQLSelect = "SELECT * FROM AP_tblAutomatic"
            .SQLOrder = "AutomaticID"
        End With
    End Sub
    Private Sub Bind()
        txtAutomaticID.DataBindings.Add(New Binding("Text", bds, "AutomaticID", True))
        txtAutomaticName.DataBindings.Add(New Binding("Text", bds, "AutomaticName", True))
        chkIsNumberFront.DataBindings.Add(New Binding("Checked", bds, "IsNumberFront", True))
        nudiNumberLen.DataBindings.Add(New Binding("Value", bds, "iNumberLen", True))
        nudiFullLen.DataBindings.Add(New Binding("Value", bds, "iFullLen", True))
    End Sub
    Private Sub LockEdit()
        ' Status is 1 when there are rows and 0 when the list is empty.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GridDetail()
        Grid()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' Clearing the source first forces the grid to rebind to the new table.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        txtAutomaticID.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position and ID are read first because RemoveAt moves the binding.
        Dim iRow As Integer = bds.Position
        Dim sDeletedID As String = txtAutomaticID.Text
        If Data.JS_fExecuteNonQuery("AP_spAutomatic_Del", New String() {"@AutomaticID"}, New Object() {sDeletedID}, True) Then
            bds.RemoveAt(iRow)
            LockEdit()
            Subs.JS_sAuditLog(MenuID, "Delete", sDeletedID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If Funs.JS_fErrorPro(txtAutomaticID, Status, "") OrElse _
           Funs.JS_fErrorPro(txtAutomaticName, Status, "") Then Return False
        ' The duplicate check runs only when adding; when editing the code box is disabled.
        If Status = 2 Then
            If Data.JS_fExistID(txtAutomaticID.Text, "AP_tblAutomatic", "AutomaticID") Then
                AP_Err.SetError(txtAutomaticID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
                txtAutomaticID.Focus()
                Return False
            End If
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        If Not SaveDetail() Then Exit Sub
        Dim _Name As String() = {"@AutomaticID", "@AutomaticName", "@IsNumberFront", "@iNumberLen", _
                                 "@iFullLen", "@SessionID", "@CreatorID"}
        Dim _Value As Object() = {txtAutomaticID.Text, txtAutomaticName.Text, chkIsNumberFront.Checked, nudiNumberLen.Value, _
                                  nudiFullLen.Value, RowID, Common.JS_UserID}
        If Data.JS_fExecuteNonQuery("AP_spAutomatic_Save", _Name, _Value, True) Then
            bds.EndEdit()
            ' Logged before LockEdit resets the status, so the entry tells Add from Edit.
            Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtAutomaticID.Text, 0)
            LockEdit()
        End If
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo drops unsaved rows by reloading from the database.
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        If Me.Status = 3 Then txtAutomaticID.Enabled = False
        ' Parts are added and removed only while the rule is being edited.
        dgvDetail.AllowUserToAddRows = Me.Status >= 2
        dgvDetail.AllowUserToDeleteRows = Me.Status >= 2
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim objMenu As New JS_MenuRun
        With objMenu
            .ReportID = MenuID
            .ModuleID = "AP"
            ' The report lists the rows the grid found.
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(objMenu)
    End Sub
    Private Sub GridDetail()
        Dim dgcMenu As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
        End With
    End Sub
    ''' <summary>
    ''' The parts of the current rule, in the order they are joined (iOrder).
    ''' </summary>
    Private Sub DetailLoad()
        Dim _SQL As String = "SELECT * FROM AP_tblAutomaticDetail WHERE (AutomaticID=@AutomaticID) ORDER BY iOrder"
        _dtDetail = Data.JS_fReturnDataTable(_SQL, New String() {"@AutomaticID"}, New Object() {txtAutomaticID.Text}, False)
        dgvDetail.DataSource = _dtDetail
    End Sub
    Private Sub bds_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bds.CurrentChanged
        If Status < 2 Then DetailLoad()
    End Sub
    ''' <summary>
    ''' Stages the parts under the form's RowID; AP_spAutomatic_Save then replaces the rule's parts
    ''' with the staged ones.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        _dtDetail.AcceptChanges()
        Dim _Command As New SqlClient.SqlCommand()
        With _Command
            .CommandText = "AP_spAutomaticDetailTmp_Save"
            .Parameters.Add("@iOrder", SqlDbType.Int, 4, "iOrder")
            .Parameters.Add("@iAutomatic", SqlDbType.TinyInt, 1, "iAutomatic")
            .Parameters.Add("@FixText", SqlDbType.NVarChar, 50, "FixText")
            .Parameters.Add("@FixLen", SqlDbType.Int, 4, "FixLen")
            .Parameters.Add("@IsID", SqlDbType.Bit, 1, "IsID")
            .Parameters.Add("@IsRun", SqlDbType.Bit, 1, "IsRun")
            .Parameters.AddWithValue("@SessionID", RowID)
        End With
        Return Data.JS_fExecuteDataTable(_dtDetail, _Command)
    End Function
End Class
