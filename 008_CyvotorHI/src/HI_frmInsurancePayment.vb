' Maintains insurance payment records: a searchable list of payment headers on one tab and, on the
' other tab, the employee lines of the selected payment with their contribution amounts. Header
' rows sit in _dtList behind the BindingSource bds, which dgvList and every header control share,
' while the lines sit in _dtEmp and are shown in dgvDetail. The action bar status steers the flow:
' LockEdit sets 0 with no rows and 1 when rows exist, Add sets 2 and Edit sets 3, and many
' handlers act only below 2 or only from 2 up. Saving first stages the lines under a fresh session
' ID in RowID, then writes the header with that same ID inside a transaction.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.ComponentModel
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.FR.MenuFR
Imports Cyvotor.ALL
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.DataGridViewColumn
Imports System.Windows.Forms.DataGridViewHeaderCell
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Public Class HI_frmInsurancePayment
    Inherits JS_Form

    ''' <summary>
    ''' Supplies PeriodID, which filters the list and is the default salary and payment period of a
    ''' new record.
    ''' </summary>
    Private _HR As JS_HRSetup = New JS_HRSetup

    ''' <summary>
    ''' Header rows for the list; replaced on every search, grown by Add and shrunk by Del.
    ''' </summary>
    Private _dtList As DataTable = New DataTable
    ''' <summary>
    ''' Lines of the current payment. It is replaced by LoadDetail and btnData_Click, and the
    ''' employee dialog edits it in place.
    ''' </summary>
    Private _dtEmp As DataTable = New DataTable
    Private WithEvents bds As BindingSource = New BindingSource
    ''' <summary>
    ''' Set after the first activation so that the tab switching in Me_Activated runs only once.
    ''' </summary>
    Private _ControlCreated As Boolean

    Private _IsCalculating As Boolean
    Private Sub GridList()

        Dim _Col2 As JS_GridCol = New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .MultiSelect = False
            .ReadOnly = True
            .CreatePanel()
            .SQLException = "(B.IsRead=1)"
            ' Ties the list to the current HR period by comparing PaymentPeriodID with
            ' _HR.PeriodID.
            .SQLNoRow = "(I.PaymentPeriodID='" & _HR.PeriodID & "')"
        End With
    End Sub
    Private Sub GridEmp()
        Dim _Col2 As JS_GridCol = New JS_GridCol("IIPD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            ' The summary bar supplies the column totals that BefSave, Calc and btnCalc_Click read
            ' through SummaryGet.
            .IsUseSummaryBar = True
            .IsHideZero = False
            .CreatePanel()
        End With
    End Sub
    ''' <summary>
    ''' Binds every header control to the current row of bds, so moving the list position changes
    ''' lblMRowID and its TextChanged handler reloads the lines.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        cmbSalaryPeriodID.DataBindings.Add(New Binding("Text", bds, "SalaryPeriodID", True))
        cmbPaymentPeriodID.DataBindings.Add(New Binding("Text", bds, "PaymentPeriodID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        txtPaymentID.DataBindings.Add(New Binding("Text", bds, "PaymentID", True))
        txtPayer.DataBindings.Add(New Binding("Text", bds, "Payer", True))
        cldPaymentDate.DataBindings.Add(New Binding("Value", bds, "PaymentDate", True))
        txtMemo.DataBindings.Add(New Binding("Text", bds, "Memo", True))
        nudBeginBalAmt.DataBindings.Add(New Binding("Value", bds, "BeginBalAmt", True))
        nudRetainedAmt.DataBindings.Add(New Binding("Value", bds, "RetainedAmt", True))
        nudPayableAmt.DataBindings.Add(New Binding("Value", bds, "PayableAmt", True))
        nudPaymentAmt.DataBindings.Add(New Binding("Value", bds, "PaymentAmt", True))
    End Sub
    ''' <summary>
    ''' Status 1 means rows exist to browse. Status 0 means the list is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' Always swaps in a new table and rebinds dgvDetail, so any unsaved changes to the lines are
    ''' dropped.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtEmp = JS_fReturnDataTable("HI_spInsurancePaymentDetail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = _dtEmp
    End Sub
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub
        ' Visits the second tab of each tab control and returns to the first, so every page has
        ' been shown once before the user works with it.
        SuperTabControl1.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 0
        SuperTabControl1.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        JS_sAPPeriodList(cmbSalaryPeriodID, "", False)
        JS_sAPPeriodList(cmbPaymentPeriodID, "", False)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        GridList()
        GridEmp()
        ' Runs after both grids are configured, because GridList sets the search conditions used
        ' by the search.
        dgvList.Find()
        Bind()
        LockEdit()
        ' A minimum of 0 lets no amount go negative, and Calc clamps the payable amount to this
        ' floor.
        nudRetainedAmt.Minimum = 0
        nudBeginBalAmt.Minimum = 0
        nudPayableAmt.Minimum = 0
        nudPaymentAmt.Minimum = 0
    End Sub
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+1 returns to the list only while browsing, since adding or editing keeps the form
        ' on the detail tab. Ctrl+3 and Ctrl+4 follow their buttons' enabled state.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1
                    If Status > 1 Then Exit Sub
                    SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2
                    SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3
                    If Not btnEmp.Enabled Then Exit Sub
                    btnEmp_Click(btnEmp, New System.EventArgs)
                Case Keys.D4
                    If Not btnCalc.Enabled Then Exit Sub
                    btnCalc_Click(btnCalc, New System.EventArgs)
            End Select
        End If
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' A branch session is saved under RowID before searching. If that save fails, the list is
        ' left as it was.
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With

        ' The search procedure receives the same session ID, together with the grid's current
        ' WHERE text.
        _dtList = JS_fReturnDataTable("HI_spInsurancePayment_Find", New String() {"@SessionID", "@Where", "@OutputName"}, New Object() {RowID, dgvList.SQLWhere, JS_OutputName}, True)
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds

        LockEdit()
        ' Lines are loaded only when the detail tab is showing. The tab change handler loads them
        ' later otherwise.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The new blank row is appended to the table. JS_fViewIndex finds its index in the view,
        ' which can differ when the view is sorted, and moves bds to it.
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        lblMRowID.Text = JS_NewID()
        ' A new payment starts from no opening balance and nothing retained.
        nudBeginBalAmt.Value = 0 : nudRetainedAmt.Value = 0
        JS_ActionBar1.Status = 2
        cmbPaymentPeriodID.Text = _HR.PeriodID
        cmbSalaryPeriodID.Text = _HR.PeriodID
        cmbSalaryPeriodID.Focus()

        ' The ID was just generated, so this normally shows an empty set of lines for the new
        ' payment.
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        If Del() Then LockEdit()
    End Sub
    ''' <summary>
    ''' Deletes the current header through the stored procedure, then drops it from the list and
    ''' picks a neighbouring row. Example: with 3 rows, deleting index 2 leaves 2 rows, so position
    ''' becomes 1. Deleting index 1 keeps position 1, which is now the row that followed.
    ''' </summary>
    Private Function Del() As Boolean
        Dim _Return As Boolean = False

        Dim iPosition As Integer = bds.Position
        If JS_fExecuteNonQuery("HI_spInsurancePayment_Del", New String() {"@MRowID"}, New Object() {lblMRowID.Text}, True) Then
            _Return = True
            bds.RemoveAt(iPosition)
            ' Removing the row marks it Deleted. AcceptChanges then discards it from the table for
            ' good.
            _dtList.AcceptChanges()
            If iPosition = bds.Count Then
                bds.Position = iPosition - 1
            ElseIf iPosition > 0 Then
                bds.Position = iPosition
            End If
        End If

        Return _Return
    End Function
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' The lines are loaded before editing starts: their rebinding passes through an empty grid,
        ' whose total must not be taken as the payable amount.
        LoadDetail(lblMRowID.Text)
        JS_ActionBar1.Status = 3
        cmbSalaryPeriodID.Focus()

    End Sub
    ''' <summary>
    ''' Checks the salary period, payment period and branch in that order. OrElse stops at the first
    ''' control that JS_fErrorPro flags.
    ''' </summary>
    Private Function BefDetail() As Boolean
        If JS_fErrorPro(cmbSalaryPeriodID, Status, "") OrElse _
        JS_fErrorPro(cmbPaymentPeriodID, Status, "") OrElse _
        JS_fErrorPro(cmbBranchID, Status, "") Then Return False
        Return True
    End Function
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False

        ' A total of zero or less blocks saving, even when lines exist.
        If Not dgvDetail.SummaryGet("PaymentAmt") > 0 Then
            JS_fMsgBox("Không có gì để lưu cả", MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Critical, JS_Enum.JS_MsgButton.OK)
            Return False
        End If
        Return True
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick

        ' A fresh session ID is taken before anything is written, so SaveEmp and Save stamp the
        ' lines and the header with the same value.
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        ' The lines are staged before the header because the header procedure receives their
        ' session ID. Any failure stops the remaining steps.
        If Not SaveEmp() Then Exit Sub
        If Not Save() Then Exit Sub

        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Function Save() As Boolean
        Dim _Return As Boolean = False

        Dim _Com As SqlCommand = New SqlCommand
        Dim _CNN As SqlConnection = New SqlConnection(AP_Code.CNN)
        Dim _tan As SqlTransaction = Nothing
        Try
            _CNN.Open()
            ' The header write runs in its own transaction on a new connection. The staged lines
            ' were written earlier over a separate connection.
            _tan = _CNN.BeginTransaction("A")
            With _Com
                .Connection = _CNN
                .CommandTimeout = 0
                .Transaction = _tan
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_spInsurancePayment_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@SalaryPeriodID", cmbSalaryPeriodID.Text)
                .Parameters.AddWithValue("@PaymentPeriodID", cmbPaymentPeriodID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@PaymentID", txtPaymentID.Text)
                .Parameters.AddWithValue("@PaymentDate", cldPaymentDate.Value)
                .Parameters.AddWithValue("@Payer", txtPayer.Text)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)
                .Parameters.AddWithValue("@BeginBalAmt", nudBeginBalAmt.Value)
                .Parameters.AddWithValue("@RetainedAmt", nudRetainedAmt.Value)
                .Parameters.AddWithValue("@PayableAmt", nudPayableAmt.Value)
                .Parameters.AddWithValue("@PaymentAmt", nudPaymentAmt.Value)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            _tan.Commit()
            ' Commits the bound control values into the current row of _dtList only after the
            ' database accepted them.
            bds.EndEdit()
            _Return = True
        Catch ex As Exception
            ' The inner Try absorbs any failure of Rollback itself, including when the connection
            ' never opened and _tan is still Nothing.
            Try
                _tan.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close()
            _CNN.Dispose()
            _Com.Dispose()
        End Try

        Return _Return
    End Function
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo runs the same Find as form load, so the list is rebuilt from the database.
        dgvList.Find()

    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Adding or editing forces the detail tab. The list is disabled and the line buttons
        ' enabled according to CloseButton.
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnEmp.Enabled = Not CloseButton
        btnData.Enabled = Not CloseButton

        ' In edit mode the salary period is locked, because the staged lines belong to that
        ' period.
        If Status = 3 Then cmbSalaryPeriodID.Enabled = False
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        MenuFR.JS_MenuFR(New JS_MenuRun With {.ReportID = MenuID, .ModuleID = "HI", .SQL = "SELECT * FROM HI_tblInsurancePayment", .CanPrt = CanPrt})
    End Sub
    ''' <summary>
    ''' Sends every line that is not deleted to the staging procedure, tagged with RowID.
    ''' </summary>
    Private Function SaveEmp() As Boolean
        Dim _Return As Boolean = False

        Dim _ComIns As SqlCommand = New SqlCommand
        Dim _ComUpd As SqlCommand = New SqlCommand
        Dim _Cnn As SqlConnection = New SqlConnection(AP_Code.CNN)
        Dim _Adp As SqlDataAdapter = New SqlDataAdapter

        ' Commits the cell being edited so that its value reaches _dtEmp before the rows are read.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For ii As Integer = 0 To _dtEmp.Rows.Count - 1
            With _dtEmp.Rows(ii)
                If .RowState = DataRowState.Deleted Then
                Else
                    ' Unchanged rows are marked Added so that GetChanges picks up every remaining
                    ' line, not only edited ones. Deleted rows are not sent.
                    If .RowState = DataRowState.Unchanged Then .SetAdded()
                    .EndEdit()
                End If
            End With
        Next

        Try
            If _Cnn.State <> ConnectionState.Open Then _Cnn.Open()

            _Adp.InsertCommand = _ComIns
            With _Adp.InsertCommand
                .Connection = _Cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HI_spInsurancePaymentTmp_Save"

                ' Each parameter takes its value from the column of the same name in every row the
                ' adapter processes.
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@SalaryCalcSI", SqlDbType.Decimal, 20, "SalaryCalcSI")
                .Parameters.Add("@SalaryCalcHI", SqlDbType.Decimal, 20, "SalaryCalcHI")
                .Parameters.Add("@SalaryCalcJL", SqlDbType.Decimal, 20, "SalaryCalcJL")
                .Parameters.Add("@SIAmt", SqlDbType.Decimal, 20, "SIAmt")
                .Parameters.Add("@HIAmt", SqlDbType.Decimal, 20, "HIAmt")
                .Parameters.Add("@JLAmt", SqlDbType.Decimal, 20, "JLAmt")
                .Parameters.Add("@PaymentAmt", SqlDbType.Decimal, 20, "PaymentAmt")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")

                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Modified rows go through the same staging procedure as added rows.
            _Adp.UpdateCommand = _Adp.InsertCommand
            Dim _dtTmp As DataTable = _dtEmp.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not _dtTmp Is Nothing Then
                _Adp.Update(_dtTmp)
            End If
            _Return = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
            _Adp.Dispose()
            _ComIns.Dispose()
            _ComUpd.Dispose()
        End Try
        Return _Return
    End Function
    Private Sub lblRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        ' While adding or editing, moving the binding must not reload and overwrite the lines
        ' being edited.
        If Status > 1 Then Exit Sub
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While adding or editing, a switch back to the list tab is undone at once. Lines load
        ' only when browsing.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub


    Private Sub btnEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        If Not BefDetail() Then Exit Sub
        With New HR_frmEmployeeSelect
            .MenuAllow = MenuAllow
            ' The dialog works on _dtEmp itself, so its changes appear in dgvDetail without
            ' rebinding.
            .Data = _dtEmp
            .ShowDialog(Me) : .Dispose()
        End With
        SumCol()
    End Sub

    ''' <summary>
    ''' Recomputes every line total, then the payable amount only while adding or editing. Example:
    ''' opening balance 100, line total 500 and retained 30 give 570. Retained 700 gives -100, which
    ''' is clamped to the minimum of 0.
    ''' </summary>
    Private Sub Calc()
        SumCol()
        If Status <= 1 Then Exit Sub
        nudPayableAmt.Value = Math.Max(nudPayableAmt.Minimum, CDec(nudBeginBalAmt.Value + dgvDetail.SummaryGet("PaymentAmt") - nudRetainedAmt.Value))
    End Sub
    Private Sub SumCol()
        For ii As Integer = 0 To dgvDetail.RowCount - 1
            Sum(ii)
        Next
    End Sub
    ''' <summary>
    ''' A line's payment is the sum of its three amounts. Example: SIAmt 300, HIAmt 150 and JLAmt 50
    ''' give PaymentAmt 500.
    ''' </summary>
    Private Sub Sum(ByVal _iRow As Integer)
        With dgvDetail
            .Rows(_iRow).Cells("PaymentAmt").Value = .Rows(_iRow).Cells("SIAmt").Value + .Rows(_iRow).Cells("HIAmt").Value + .Rows(_iRow).Cells("JLAmt").Value
        End With

    End Sub
    Private Sub btnData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnData.Click
        If Not BefDetail() Then Exit Sub
        ' Replaces every current line with figures computed for the chosen branch and salary
        ' period. Lines entered by hand are discarded.
        _dtEmp = JS_fReturnDataTable("HI_spInsurancePayment_Calc", New String() {"@BranchID", "@PeriodID"}, New Object() {cmbBranchID.Text, cmbSalaryPeriodID.Text}, True)
        dgvDetail.DataSource = _dtEmp
        Calc()
    End Sub

    ''' <summary>
    ''' Runs whenever the grid recomputes its summaries, so the payable amount follows changes to
    ''' the line totals.
    ''' </summary>
    Private Sub dgvDetail_Summed(ByVal Sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Summed
        Calc()
    End Sub
    ''' <summary>
    ''' Handles both the opening balance and the retained amount, using the same formula as Calc.
    ''' </summary>
    Private Sub nudBeginBalAmt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRetainedAmt.ValueChanged, nudBeginBalAmt.ValueChanged
        If Status <= 1 Then Exit Sub
        nudPayableAmt.Value = Math.Max(nudPayableAmt.Minimum, CDec(nudBeginBalAmt.Value + dgvDetail.SummaryGet("PaymentAmt") - nudRetainedAmt.Value))
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        ' Retained is 2% of the total SalaryCalcSI. Example: a total of 10,000,000 gives 200,000.
        ' The payable amount then updates through the ValueChanged handler.
        nudRetainedAmt.Value = dgvDetail.SummaryGet("SalaryCalcSI") * 0.02
    End Sub
End Class
