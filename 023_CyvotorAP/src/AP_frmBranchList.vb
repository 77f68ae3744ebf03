Imports Cyvotor.Libs

''' <summary>
''' Branches (AP_tblBranchList): the name, address and signatures JS_BranchInfo prints on documents, and
''' the code JS_Automatic puts in document numbers. Saved by AP_spBranchList_Save, removed by
''' AP_spBranchList_Del.
''' </summary>
Public Class AP_frmBranchList
    ''' <summary>
    ''' Holds the rows of the last search, and bds wraps it. Add appends to it directly, and each
    ''' search replaces it with a new table.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' The grid, the bound editors and the action bar all follow this source's Position, so moving
    ''' in the grid moves the editors to the same row.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    ''' <summary>
    ''' Only SQLSelect and SQLOrder are set here. FindClick runs whatever SQLResult the grid then
    ''' yields, so the filter the user types in the search bar shapes the query.
    ''' </summary>
    Private Sub Grid()
        Dim dgcMenu As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            ' Runs after the bar flags are set, so the panel is built with the search bar and
            ' without the summary bar.
            .CreatePanel()

            .SQLSelect = "SELECT * FROM AP_tblBranchList"
            .SQLOrder = "BranchID"
        End With
    End Sub
    ''' <summary>
    ''' Binds every editor to a column of bds. It must run after the first search has given bds a
    ''' table with these columns, which is why Me_Load calls it last.
    ''' </summary>
    Private Sub Bind()
        txtBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        txtBranchName.DataBindings.Add(New Binding("Text", bds, "BranchName", True))
        txtBranchAddress.DataBindings.Add(New Binding("Text", bds, "BranchAddress", True))
        txtTAXCode.DataBindings.Add(New Binding("Text", bds, "TAXCode", True))
        txtCodeID.DataBindings.Add(New Binding("Text", bds, "CodeID", True))
        txtTel.DataBindings.Add(New Binding("Text", bds, "Tel", True))
        txtFax.DataBindings.Add(New Binding("Text", bds, "Fax", True))
        txtEmail.DataBindings.Add(New Binding("Text", bds, "Email", True))
        txtWeb.DataBindings.Add(New Binding("Text", bds, "Web", True))
        txtDirector.DataBindings.Add(New Binding("Text", bds, "Director", True))
        txtTitle.DataBindings.Add(New Binding("Text", bds, "Title", True))
        txtInsurCode.DataBindings.Add(New Binding("Text", bds, "InsurCode", True))
        txtSlogan.DataBindings.Add(New Binding("Text", bds, "Slogan", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    ''' <summary>
    ''' Called after each load, delete and save to leave add or edit mode. The status it sets is
    ''' what StatusChanged reacts to.
    ''' </summary>
    Private Sub LockEdit()
        ' Status is 1 when there are rows and 0 when the list is empty.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        ' Runs the search so that bds holds a table before Bind attaches the editors to its
        ' columns.
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Replacing _dt here also drops any added row that was not saved.
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        ' The action bar is rebound on every load, so its navigation follows the new table.
        JS_ActionBar1.BindingBar = bds
        ' Clearing the source first forces the grid to rebind to the new table.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Appends an empty row and moves bds onto it through JS_fViewIndex rather than assuming it
        ' is the last index, so the editors show the new row.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        ' Status 2 marks adding: BefSave then checks for a duplicate ID, and the audit entry reads
        ' Add.
        JS_ActionBar1.Status = 2
        ' A new branch starts unlocked.
        chkIsLocked.Checked = False
        txtBranchID.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position and ID are read first because RemoveAt moves the binding.
        Dim iRow As Integer = bds.Position
        Dim sDeletedID As String = txtBranchID.Text
        ' The row leaves bds only if the procedure reports success; otherwise the list stays as it
        ' was.
        If Data.JS_fExecuteNonQuery("AP_spBranchList_Del", New String() {"@BranchID"}, New Object() {sDeletedID}, True) Then
            bds.RemoveAt(iRow)
            LockEdit()
            Subs.JS_sAuditLog(MenuID, "Delete", sDeletedID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 marks editing; StatusChanged then disables the ID box, because the ID is the
        ' key sent to the save procedure.
        JS_ActionBar1.Status = 3
    End Sub
    ''' <summary>
    ''' Returns False at the first failure: an empty ID or name, then an ID already in
    ''' AP_tblBranchList when adding, then whatever ControlRequire reports.
    ''' </summary>
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' OrElse stops at the first box in error, so only one error is flagged at a time.
        If Funs.JS_fErrorPro(txtBranchID, Status, "") OrElse _
           Funs.JS_fErrorPro(txtBranchName, Status, "") Then Return False
        ' The duplicate check runs only when adding; when editing the code box is disabled.
        If Status = 2 Then
            If Data.JS_fExistID(txtBranchID.Text, "AP_tblBranchList", "BranchID") Then
                AP_Err.SetError(txtBranchID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
                txtBranchID.Focus()
                Return False
            End If
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Names and values are matched by position, so both arrays must keep the same order and
        ' length (15 each).
        Dim _Name As String() = {"@BranchID", "@BranchName", "@BranchAddress", "@TAXCode", _
                                 "@CodeID", "@Tel", "@Fax", "@Email", _
                                 "@Web", "@Director", "@Title", "@InsurCode", _
                                 "@Slogan", "@IsLocked", "@CreatorID"}
        ' Values come from the controls rather than from the bds row, so they include edits not
        ' yet committed; CreatorID is the signed-in user.
        Dim _Value As Object() = {txtBranchID.Text, txtBranchName.Text, txtBranchAddress.Text, txtTAXCode.Text, _
                                  txtCodeID.Text, txtTel.Text, txtFax.Text, txtEmail.Text, _
                                  txtWeb.Text, txtDirector.Text, txtTitle.Text, txtInsurCode.Text, _
                                  txtSlogan.Text, chkIsLocked.Checked, Common.JS_UserID}
        If Data.JS_fExecuteNonQuery("AP_spBranchList_Save", _Name, _Value, True) Then
            ' EndEdit commits the editors into the row only after the database accepted the save;
            ' a failed save leaves the row in edit.
            bds.EndEdit()
            ' Logged before LockEdit resets the status, so the entry tells Add from Edit.
            Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtBranchID.Text, 0)
            LockEdit()
        End If
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo drops unsaved rows by reloading from the database.
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Ties the grid's Enabled to the form's CloseButton flag.
        dgvList.Enabled = Me.CloseButton
        If Me.Status = 3 Then txtBranchID.Enabled = False
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim objMenu As New JS_MenuRun
        With objMenu
            ' The report is chosen by this screen's MenuID within module AP, and CanPrt passes on
            ' the form's print right.
            .ReportID = MenuID
            .ModuleID = "AP"
            ' The report lists the rows the grid found.
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        ' The filled JS_MenuRun is handed to JS_MenuFR, which runs the report.
        FR.MenuFR.JS_MenuFR(objMenu)
    End Sub
End Class
