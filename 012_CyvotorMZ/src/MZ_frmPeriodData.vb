Imports Cyvotor.Libs
Imports System.Data.SqlClient

''' <summary>
''' The costing data of MenuMZ kept by period and branch (work in progress, unit norms, standard
''' factors, cost ratios): one row a product, edited in the grid. Each screen sets SPName, the
''' prefix of its procedures (SPName &amp; "_Load" by @PeriodID and @BranchID, "Tmp_Save" for each row
''' under @SessionID, then "_Save" to replace the period's rows), and DetailFields, the columns it
''' saves besides ItemID.
''' </summary>
Public Class MZ_frmPeriodData
    ''' <summary>
    ''' Supplies the default period chosen when the form loads.
    ''' </summary>
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' Replaced by each LoadDetail call and bound to the grid; SaveDetail stages its rows.
    ''' </summary>
    Private _dt As New DataTable

    Protected SPName As String = ""
    ''' <summary>
    ''' Each name must be a column of the SPName_Load result, because SaveDetail takes the parameter
    ''' type from _dt.Columns(name); an unknown name makes the lookup fail, the error is shown and
    ''' nothing is staged.
    ''' </summary>
    Protected DetailFields As String() = {}

    Private Sub GridDetail()
        Dim aFld As New JS_GridCol(MenuID, dgvDetail)
        With dgvDetail
            ' Only the columns defined on the grid are shown, not every column of _dt.
            .AutoGenerateColumns = False
            .IsUseSummaryBar = True
            .CreatePanel()
        End With
        ' The ItemID and JobID lists are filled only when the screen's grid has those columns as
        ' combo columns, so a screen without JobID skips that list.
        If TypeOf dgvDetail.Columns("ItemID") Is JS_GridColComboEx Then DataLoad.JS_sItemList(dgvDetail.Columns("ItemID"), 0)
        If TypeOf dgvDetail.Columns("JobID") Is JS_GridColComboEx Then ComboCF.JS_sCFJobList(CType(dgvDetail.Columns("JobID"), JS_GridColComboEx), "", True)
    End Sub

    Private Sub LoadDetail()
        ' Reads with the combos' current text, so the period and branch must be set before the
        ' first load.
        _dt = JS_fReturnDataTable(SPName & "_Load", New String() {"@PeriodID", "@BranchID"}, New Object() {cmbPeriodID.Text, cmbBranchID.Text}, True)
        dgvDetail.DataSource = _dt
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboAP.JS_sAPPeriodList(cmbPeriodID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        cmbPeriodID.Text = _AP.PeriodID
        cmbBranchID.Text = JS_BranchID
        GridDetail()
        LoadDetail()
        ' Status is set to 1 only after the first load.
        Status = 1
    End Sub

    Private Sub cmbPeriodID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPeriodID.SelectedIndexChanged, cmbBranchID.SelectedIndexChanged
        ' While editing (Status above 1), changing the period or branch does not reload, so
        ' unsaved grid rows are kept.
        If Status > 1 Then Exit Sub
        LoadDetail()
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 OrElse dgvDetail.ReadOnly Then Exit Sub
        Dim _Col As JS_GridColComboEx = TryCast(dgvDetail.Columns(e.ColumnIndex), JS_GridColComboEx)
        ' Works only on combo columns that have a selection; the picked entry's name is copied
        ' into ItemName or JobName when the grid has that column.
        If _Col Is Nothing OrElse _Col.SelectedIndex < 0 Then Exit Sub
        Select Case _Col.Name
            Case "ItemID"
                If dgvDetail.Columns.Contains("ItemName") Then dgvDetail.Item("ItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
            Case "JobID"
                If dgvDetail.Columns.Contains("JobName") Then dgvDetail.Item("JobName", e.RowIndex).Value = _Col.ColValue("JobName")
        End Select
    End Sub

    ''' <summary>
    ''' Checks every row and marks each empty ItemID cell, so all errors show at once; returns False
    ''' if any row fails.
    ''' </summary>
    Private Function BefSave() As Boolean
        BefSave = True
        With dgvDetail
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                ' The grid's blank new-row placeholder is not checked.
                If .Rows(i).IsNewRow Then Continue For
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then
                    .Item("ItemID", i).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Stages every live row under the session: ItemID, then the screen's DetailFields, each typed
    ''' from its column.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        SaveDetail = False
        For Each _Row As DataRow In _dt.Rows
            ' Unchanged rows are marked Added so every live row is staged, not only edited ones;
            ' deleted rows are not staged, because GetChanges below leaves them out.
            If _Row.RowState = DataRowState.Unchanged Then _Row.SetAdded()
        Next
        Dim cmd As New SqlCommand, cnn As New SqlConnection(AP_Code.CNN), da As New SqlDataAdapter
        Try
            cnn.Open()
            With cmd
                .Connection = cnn : .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = SPName & "Tmp_Save"
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 50, "ItemID")
                For Each aField As String In DetailFields
                    ' Each extra field is typed by FieldType with size 0, e.g. a Decimal Amount
                    ' column becomes SqlDbType.Decimal and a string JobID becomes NVarChar.
                    .Parameters.Add("@" & aField, FieldType(_dt.Columns(aField).DataType), 0, aField)
                Next
                ' One session value for every row, so all staged rows of this save share it.
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            ' Added and Modified rows both go through the same Tmp_Save procedure.
            da.InsertCommand = cmd : da.UpdateCommand = cmd
            Dim _dtC As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' Update calls the procedure once per row; after the SetAdded loop, GetChanges is
            ' Nothing only when no live rows remain.
            If _dtC IsNot Nothing Then da.Update(_dtC)
            SaveDetail = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function

    ''' <summary>The parameter type of a column: numbers Decimal, dates DateTime, flags Bit, text NVarChar.</summary>
    Private Shared Function FieldType(ByVal _Type As Type) As SqlDbType
        ' Every integer type also maps to Decimal, e.g. an Int32 column is sent as
        ' SqlDbType.Decimal; types not listed, including Char and String, fall to NVarChar.
        Select Case Type.GetTypeCode(_Type)
            Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Byte
                Return SqlDbType.Decimal
            Case TypeCode.DateTime
                Return SqlDbType.DateTime
            Case TypeCode.Boolean
                Return SqlDbType.Bit
            Case Else
                Return SqlDbType.NVarChar
        End Select
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 enters edit mode; StatusChanged then makes the grid editable.
        JS_ActionBar1.Status = 3
        dgvDetail.Focus()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Commits the cell being typed into, so BefSave and SaveDetail see its value.
        dgvDetail.EndEdit()
        If Not BefSave() Then Exit Sub
        ' A fresh session ID per save keeps this save's staged rows apart from any other.
        Dim _SessionID As String = JS_NewID()
        If Not SaveDetail(_SessionID) Then Exit Sub
        Dim _Params() As String = {"@PeriodID", "@BranchID", "@CreatorID", "@SessionID"}
        Dim _Values() As Object = {cmbPeriodID.Text, cmbBranchID.Text, JS_UserID, _SessionID}
        ' If the final save fails, the form stays in edit mode and the audit log is not written,
        ' so the user can retry.
        If Not JS_fExecuteNonQuery(SPName & "_Save", _Params, _Values, True) Then Exit Sub
        JS_sAuditLog(MenuID, "Edit", cmbPeriodID.Text, 0D)
        JS_ActionBar1.Status = 1
        ' Reloads from the database so the grid shows what was saved.
        LoadDetail()
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        JS_ActionBar1.Status = 1
        ' Reloading discards every unsaved edit.
        LoadDetail()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        cmbPeriodID.Enabled = CloseButton
        cmbBranchID.Enabled = CloseButton
        ' The grid is read-only at Status 1 or below; adding and deleting rows is allowed only
        ' while editing.
        dgvDetail.ReadOnly = Status <= 1
        dgvDetail.AllowUserToAddRows = Status > 1
        dgvDetail.AllowUserToDeleteRows = Status > 1
    End Sub
End Class
