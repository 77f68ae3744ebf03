' Maintains personal income tax adjustment records. A searchable master list is bound through bds
' to the header controls, and a detail grid holds employee income, deductions and tax for the
' current record. JS_ActionBar1.Status sets the mode: 0 with no rows, 1 browsing, 2 adding, 3
' editing. StatusChanged, SystemLock and BefDel enable or lock controls from that mode. Saving
' validates the header and checks for duplicate employees, then writes every detail row through a
' temporary-table procedure, saves the header in a transaction and reloads the detail; editing a
' detail cell recomputes that row's tax and net income.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.ComboHR
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Dock
Imports Cyvotor.ALL
Imports Cyvotor.FR

Public Class HI_frmPITAdj
    ''' <summary>
    ''' Supplies the current PeriodID, used as the default period for new records and in the list
    ''' grid's no-row filter.
    ''' </summary>
    Dim _HR As New JS_HRSetup
    ''' <summary>
    ''' _dtList backs bds and the master grid. _dtEmp holds the detail rows of the current record,
    ''' is replaced on each LoadDetail, and is handed to the employee selection dialog as its Data.
    ''' </summary>
    Dim _dtList, _dtEmp As New DataTable
    Dim WithEvents bds As New BindingSource
    ''' <summary>
    ''' Set after the first activation so the tab cycling in Me_Activated runs only once.
    ''' </summary>
    Private _ControlCreated As Boolean
#Region "Sub"
    Private Sub GridList()
        Dim Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()

            .SQLException = "(B.IsRead=1)"
            ' The period is embedded as a literal with single quotes doubled, so a quote inside
            ' the ID stays within the string.
            .SQLNoRow = "(P.PeriodID='" & Replace(_HR.PeriodID, "'", "''") & "')"
        End With
    End Sub
    Private Sub GridEmp()
        Dim Col As New JS_GridCol("IATD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSummaryBar = True
            .IsHideZero = False
            .CreatePanel()
        End With
    End Sub

    ''' <summary>
    ''' Header controls follow bds.Position, so moving in the list changes lblRowID.Text, which in
    ''' turn triggers the detail reload in lblRowID_TextChanged.
    ''' </summary>
    Private Sub Bind()
        lblRowID.DataBindings.Add("Text", bds, "RowID", True)
        cmbPeriodID.DataBindings.Add("Text", bds, "PeriodID", True)
        cmbBranchID.DataBindings.Add("Text", bds, "BranchID", True)
        cmbPITID.DataBindings.Add("Text", bds, "PITID", True)
        txtMemo.DataBindings.Add("Text", bds, "Memo", True)

        chkIsSystem.DataBindings.Add("Checked", bds, "IsSystem", True)
    End Sub
    ''' <summary>
    ''' Sets browse mode (1) when there is a current record and no-record mode (0) when the list is
    ''' empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' Rebinds the grid to the new table, which replaces the old _dtEmp, then reapplies the
    ''' system-record lock because the current record may have changed.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtEmp = JS_fReturnDataTable("HI_spPIT_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)

        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtEmp
        SystemLock()
    End Sub
    ''' <summary>
    ''' Records flagged IsSystem can never be edited or deleted. Other records follow the
    ''' permissions, and only while browsing.
    ''' </summary>
    Private Sub SystemLock()
        If chkIsSystem.Checked Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        Else
            JS_ActionBar1.DelEnable = CanDel AndAlso Status = 1
            JS_ActionBar1.EditEnable = CanEdit AndAlso Status = 1
        End If
    End Sub
#End Region

#Region "Form"
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then
            Return
        End If
        ' Showing the detail tab and each page of the inner tab control once on first activation
        ' makes them display before the form returns to the list tab.
        SuperTabControl1.SelectedTabIndex = 1

        SuperTabControl2.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 0

        SuperTabControl1.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub
    ''' <summary>
    ''' The combo lists and grid layouts must exist before the first search fills bds. Binding comes
    ''' after the search so the header controls attach to the populated source.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        JS_sAPPeriodList(cmbPeriodID, "", True)
        JS_sAPBranchList(cmbBranchID, "", False, True)
        JS_sHIPITList(cmbPITID, "", True)

        GridList()
        GridEmp()

        dgvList.Find()

        Bind()
        LockEdit()
    End Sub
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1
                    ' Ctrl+1 is ignored while adding or editing, so an unsaved record stays in
                    ' view.
                    If Status > 1 Then Exit Sub
                    SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2
                    SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3
                    If btnEmp.Enabled = False Then Exit Sub
                    btnEmp_Click(btnEmp, New System.EventArgs)
            End Select
        End If
    End Sub
#End Region
#Region "dgvList"
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' If the branch session cannot be saved, the search is abandoned and the current list is
        ' kept.
        Dim Ses As New JS_Session
        With Ses
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If .Save12 = False Then Exit Sub
        End With

        ' The session ID, the grid's search-bar WHERE text and the output name go to the find
        ' procedure, and the returned table replaces _dtList.
        _dtList = JS_fReturnDataTable("HI_spPIT_Find", New String() {"@SessionID", "@Where", "@OutputName"}, New Object() {RowID, dgvList.SQLWhere, JS_OutputName}, True)

        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds

        dgvList.DataSource = Nothing : dgvList.DataSource = bds
        LockEdit()
        ' Details are fetched only when the detail tab is visible. Otherwise the tab change loads
        ' them later.
        If SuperTabControl1.SelectedTabIndex = 0 Then Return
        LoadDetail(lblRowID.Text)
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
#End Region
#Region "Master"
    Private Sub cmbPITID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPITID.SelectedIndexChanged
        txtPITName.Text = cmbPITID.ColValue(1)
    End Sub
    ''' <summary>
    ''' The period's start and end dates are shown for reference. HRDate1 is also what BefDel checks
    ''' before allowing edit or delete.
    ''' </summary>
    Private Sub cmbPeriodID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeriodID.SelectedIndexChanged
        cldHRDate1.Value = cmbPeriodID.ColValue("HRDate1")
        cldHRDate2.Value = cmbPeriodID.ColValue("HRDate2")

    End Sub
#End Region

#Region "ActionBar"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        ' Locates the new row's index in the binding view, which can differ from its table index
        ' when the view is sorted or filtered, and makes it current.
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        lblRowID.Text = JS_NewID()

        JS_ActionBar1.Status = 2
        chkIsSystem.Checked = False


        ' New records default to the current HR period.
        cmbPeriodID.Text = _HR.PeriodID

        cmbPeriodID.Focus()
        ' Loads the detail list for the freshly generated ID so the grid starts from what the
        ' procedure returns for it.
        LoadDetail(lblRowID.Text)
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim spName As String = "HI_spPIT_Del"
        Dim SQLParams(0) As SqlClient.SqlParameter
        SQLParams(0) = New SqlClient.SqlParameter
        SQLParams(0).ParameterName = "@RowID" : SQLParams(0).Value = lblRowID.Text

        ' The position is captured before removal so a neighbouring row can be selected
        ' afterwards. For example, deleting the last of 3 rows (position 2) leaves Count 2, so the
        ' position moves to 1.
        Dim _i As Integer = bds.Position
        If JS_fExecuteNonQuery(spName, SQLParams, True) Then
            bds.RemoveAt(_i)
            LockEdit()
            If _i = bds.Count Then
                bds.Position = _i - 1
            ElseIf _i > 0 Then
                bds.Position = _i
            End If
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Re-runs the system and period-date checks, because they may turn EditEnable off and
        ' block the edit.
        BefDel()
        If JS_ActionBar1.EditEnable = False Then Exit Sub

        JS_ActionBar1.Status = 3

        LoadDetail(lblRowID.Text)

        cmbPeriodID.Focus()
    End Sub
    ''' <summary>
    ''' Period, branch and PIT type must all pass JS_fErrorPro, and no employee may appear twice,
    ''' before anything is written.
    ''' </summary>
    Private Function BefSave() As Boolean
        If JS_fErrorPro(cmbPeriodID, Status, "") = True OrElse JS_fErrorPro(cmbBranchID, Status, "") = True Then
            Return False
        End If
        If JS_fErrorPro(cmbPITID, Status, "") Then
            Return False
        End If

        If EmpDuplicated() Then Return False
        Return True
    End Function
    Private Function EmpDuplicated() As Boolean
        Dim _Duplicated As Boolean = False
        ' AcceptChanges drops deleted rows, so their fields are never read by the grouping below.
        ' It also marks every remaining row Unchanged, which SaveEmp then turns into Added so that
        ' all rows are sent.
        _dtEmp.AcceptChanges()

        ' Counts rows per EmployeeID. For example, rows E1, E1, E2 produce E1 with a count of 2,
        ' and the message lists "E1 (2 lần)".
        Dim vList = From row In _dtEmp Group By EmployeeID = row.Field(Of String)("EmployeeID") Into Count() Select EmployeeID, iCount = Count
        Dim vListD = From row In vList Where row.iCount > 1
        If vListD.Count > 0 Then
            Dim _sMsg As String = "Danh sách nhân viên không được trùng: Mỗi nhân viên chỉ được nhập 1 dòng. Vui lòng kiểm tra lại."
            For i As Integer = 0 To vListD.Count - 1
                _sMsg = _sMsg & vbNewLine & vListD(i).EmployeeID & " (" & vListD(i).iCount & " lần)"
            Next
            JS_sErrShow(_sMsg, "Thông báo lỗi ...")
            _Duplicated = True
        End If
        Return _Duplicated
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Return
        ' The detail rows are written on their own connection before the header transaction opens.
        ' If that step fails, the header is not saved.
        If SaveEmp() = False Then Exit Sub

        Dim xCmd As New SqlClient.SqlCommand
        Dim xCnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim xTrans As SqlClient.SqlTransaction = Nothing

        Try
            xCnn.Open()
            xTrans = xCnn.BeginTransaction("A")
            With xCmd
                .Connection = xCnn
                .CommandTimeout = 0
                .Transaction = xTrans
                .Parameters.Clear()

                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_spPIT_Save"

                .Parameters.AddWithValue("@RowID", lblRowID.Text)
                .Parameters.AddWithValue("@PeriodID", cmbPeriodID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@PITID", cmbPITID.Text)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)

                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With

            xTrans.Commit()

            ' The list row's edit is committed only after the database commit, then the form
            ' returns to browse mode and reloads the saved details.
            bds.EndEdit()
            LockEdit()
            LoadDetail(lblRowID.Text)
        Catch ex As Exception
            ' Rollback is wrapped because xTrans is still Nothing when Open or BeginTransaction
            ' failed; the original error is shown either way.
            Try
                xTrans.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            xCnn.Close()
            xCnn.Dispose()
            xCmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Pending changes are discarded by running the list grid's Find again.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' While adding or editing, the detail tab is forced into view.
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1

        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        ' The employee selection button is enabled exactly when the list grid is disabled.
        btnEmp.Enabled = CloseButton = False
        ' In edit mode the record's period, branch and PIT type are locked; only the memo and the
        ' detail rows remain editable.
        If Status = 3 Then
            cmbPeriodID.Enabled = False
            cmbBranchID.Enabled = False
            cmbPITID.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Passes the report ID, module "HI", a query over the whole HI_tblPIT table and the print
    ''' permission to the report runner.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _Obj As New JS_MenuRun
        With _Obj
            .ReportID = MenuID
            .ModuleID = "HI"
            .SQL = "SELECT * FROM HI_tblPIT"
            .CanPrt = CanPrt
        End With
        MenuFR.JS_MenuFR(_Obj)

    End Sub
#End Region

    ''' <summary>
    ''' Returns True when the detail rows were sent, or when there was nothing to send. It returns
    ''' False if the temp table could not be prepared or the update threw.
    ''' </summary>
    Private Function SaveEmp() As Boolean
        Dim rs As Boolean = False
        If Not JS_fTempTableCreate("HI_tblPITDetail", "_HI_tmpPITDetail", "MRowID") Then
            Return False
        End If

        Dim xCmd As New SqlClient.SqlCommand
        Dim xCmd2 As New SqlClient.SqlCommand


        Dim xCnn As New SqlClient.SqlConnection(AP_Code.CNN)

        Dim xDA As New SqlClient.SqlDataAdapter
        Dim i As Integer

        ' Pushes any half-edited grid cell into _dtEmp before the row states are inspected.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)

        For i = 0 To _dtEmp.Rows.Count - 1
            If _dtEmp.Rows(i).RowState = DataRowState.Deleted Then
            Else
                ' Unchanged rows are marked Added, so every non-deleted row goes through the
                ' insert procedure, not only the edited ones.
                If _dtEmp.Rows(i).RowState = DataRowState.Unchanged Then _dtEmp.Rows(i).SetAdded()
                _dtEmp.Rows(i).EndEdit()
            End If
        Next

        Try
            If xCnn.State <> ConnectionState.Open Then xCnn.Open()

            xDA.InsertCommand = xCmd
            With xDA.InsertCommand
                .Connection = xCnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()

                .CommandText = "HI_spPITDetail_tmpSave"

                .Parameters.AddWithValue("@MRowID", lblRowID.Text)

                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@iPIT", SqlDbType.TinyInt, 20, "iPIT")
                .Parameters.Add("@IncomeGross", SqlDbType.Decimal, 20, "IncomeGross")
                .Parameters.Add("@PITAmtDed1", SqlDbType.Decimal, 20, "PITAmtDed1")
                .Parameters.Add("@PITAmtDed2", SqlDbType.Decimal, 20, "PITAmtDed2")
                .Parameters.Add("@PITAmt", SqlDbType.Decimal, 20, "PITAmt")
                .Parameters.Add("@PITFree", SqlDbType.Decimal, 20, "PITFree")

                .Parameters.AddWithValue("@OutputName", JS_OutputName)
            End With

            ' Modified rows use the same procedure as new ones.
            xDA.UpdateCommand = xDA.InsertCommand


            ' GetChanges returns Nothing when no row qualifies. In that case the update is skipped
            ' and the result is still True. IncomeNET is not among the parameters sent.
            Dim _dtIns As DataTable = _dtEmp.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If _dtIns Is Nothing = False Then xDA.Update(_dtIns)

            rs = True

        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            xCnn.Close()
            xCnn.Dispose()
        End Try
        Return rs
    End Function
    Private Sub lblRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRowID.TextChanged
        ' The detail is not reloaded while adding or editing, so unsaved grid changes are kept
        ' when the bound ID text changes.
        If Status > 1 Then Exit Sub

        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblRowID.Text)

    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' In add or edit mode, leaving for the list tab is immediately reversed.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub

            LoadDetail(lblRowID.Text)

        End If
    End Sub

    ''' <summary>
    ''' The header must be valid before employees can be picked.
    ''' </summary>
    Private Sub btnEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        If BefSave() = False Then Return

        Dim HR_frmEmployeeSelect1 As New ALL.HR_frmEmployeeSelect
        With HR_frmEmployeeSelect1
            .MenuAllow = MenuAllow
            ' The dialog receives _dtEmp itself as its Data.
            .Data = _dtEmp : .ShowDialog(Me) : .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' The taxable base is gross income minus both deductions. For example, 20,000,000 − 11,000,000
    ''' − 4,400,000 gives 4,600,000. That base goes to JS_fPITGross for the selected PIT type, and
    ''' its result goes to JS_fPITFree.
    ''' </summary>
    Private Sub PITCalc(ByVal _iRow As Integer)
        Dim dIncomeNet As Decimal
        Dim dPITGross, dPITFree As Decimal

        With dgvDetail
            dIncomeNet = .Item("IncomeGross", _iRow).Value - .Item("PITAmtDed1", _iRow).Value - .Item("PITAmtDed2", _iRow).Value
        End With
        dPITGross = HRFuns.JS_fPITGross(cmbPITID.Text, dIncomeNet)
        dPITFree = HRFuns.JS_fPITFree(cmbPITID.Text, dPITGross)

        With dgvDetail
            .Item("PITAmt", _iRow).Value = dPITGross
            .Item("PITFree", _iRow).Value = dPITFree
        End With
        PITNet(_iRow)
    End Sub
    ''' <summary>
    ''' Net income is gross minus tax plus the tax-free part. For example, 20,000,000 − 230,000 + 0
    ''' gives 19,770,000.
    ''' </summary>
    Private Sub PITNet(ByVal _iRow As Integer)
        With dgvDetail
            .Item("IncomeNET", _iRow).Value = .Item("IncomeGross", _iRow).Value - .Item("PITAmt", _iRow).Value + .Item("PITFree", _iRow).Value
        End With
    End Sub
    Private Sub dgvDetail_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEndEdit
        ' Recalculation runs only in add or edit mode. Input columns recompute the tax, while
        ' editing the tax columns directly recomputes only the net.
        If Status <= 1 Then Exit Sub

        Select Case dgvDetail.Columns(e.ColumnIndex).Name
            Case "iPIT", "IncomeGross", "PITAmtDed1", "PITAmtDed2"
                PITCalc(e.RowIndex)
            Case "PITAmt", "PITFree"
                PITNet(e.RowIndex)
        End Select
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        BefDel()
    End Sub
    ''' <summary>
    ''' Called before delete and at the start of edit; it can only turn buttons off, never on.
    ''' </summary>
    Private Sub BefDel()
        If chkIsSystem.Checked = True Then JS_ActionBar1.EditEnable = False

        ' Both edit and delete are disabled when the period's start date fails JS_fDateVerified.
        If JS_fDateVerified(cmbPeriodID.ColValue("HRDate1")) = False Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        End If
    End Sub
End Class
