Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports System.Data.SqlClient

''' <summary>
''' The timekeeping entry screens of MenuHT (time sheets, piece work, rates, shifts, leave): the list
''' of documents and, on the second tab, one document (work date, period, branch, department, memo)
''' with its employee rows, or item rows when IsItemDetail. Each screen sets SPName, the prefix of its
''' procedures (SPName_Find, _Save, _Del, SPName &amp; "Detail_Load", "DetailTmp_Save"), and
''' DetailFields, the detail columns saved besides the row, employee and item keys.
''' </summary>
Public Class HT_frmEntry
    ''' <summary>
    ''' Supplies the PeriodID used as the list's no-row filter and as the default period of a new
    ''' document.
    ''' </summary>
    Private _HR As New JS_HRSetup
    ''' <summary>
    ''' Lets Me_Activated flip the tabs on the first activation only.
    ''' </summary>
    Private _ControlCreated As Boolean = False
    ''' <summary>
    ''' The documents returned by DataFind. This table is bds's data source, and Add appends to it.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' The rows of the document shown. The same table object is handed to JS_GridBar1 and to the
    ''' selection dialogs, so their changes land here.
    ''' </summary>
    Private _dtD As New DataTable
    Private WithEvents bds As New BindingSource

    ''' <summary>
    ''' The derived screen must set this in its constructor. Every procedure name is built from it,
    ''' for example "HT_spEmployeeRate" &amp; "_Find".
    ''' </summary>
    Protected SPName As String = ""
    ''' <summary>
    ''' Each name must be a column of the Detail_Load result. Otherwise _dtD.Columns(aField) is
    ''' Nothing in SaveDetail, reading its DataType throws, and the error is shown.
    ''' </summary>
    Protected DetailFields As String() = {}
    ''' <summary>The rows are items picked with HT_frmItemSelect, not employees.</summary>
    Protected IsItemDetail As Boolean = False
    ''' <summary>Employee rows carry an item too (HT_frmEmployeeSelect.IsItem).</summary>
    Protected IsItem As Boolean = False

#Region " Grid Format "
    ''' <summary>
    ''' Quotes in PeriodID are doubled so they stay inside the SQL literal: A'B becomes
    ''' (PeriodID='A''B').
    ''' </summary>
    Private Sub Grid()
        Dim aFld As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLNoRow = "(PeriodID='" & Replace(_HR.PeriodID, "'", "''") & "')"
        End With
    End Sub
    ''' <summary>
    ''' The detail grid is editable. Its ShiftID, ExceptionID and ItemID combos are filled only when
    ''' the screen's layout has them as JS_GridColComboEx. JS_GridBar1 works on the same grid, keyed
    ''' by RowID.
    ''' </summary>
    Private Sub GridDetail()
        Dim aFld As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .ReadOnly = False
        End With
        If TypeOf dgvDetail.Columns("ShiftID") Is JS_GridColComboEx Then ComboHR.JS_sHCShiftList(dgvDetail.Columns("ShiftID"), , True)
        If TypeOf dgvDetail.Columns("ExceptionID") Is JS_GridColComboEx Then ComboHR.JS_sHCExceptionList(dgvDetail.Columns("ExceptionID"), , True)
        If TypeOf dgvDetail.Columns("ItemID") Is JS_GridColComboEx Then DataLoad.JS_sItemList(dgvDetail.Columns("ItemID"), 0)

        JS_GridBar1.DataGrid = dgvDetail
        JS_GridBar1.PKID = "RowID"
    End Sub
#End Region

#Region " Database to Field "
    ''' <summary>
    ''' Runs once, after the first Find, because a second binding on the same property throws.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        cldWorkDate.DataBindings.Add(New Binding("Value", bds, "WorkDate", True))
        cmbPeriodID.DataBindings.Add(New Binding("Text", bds, "PeriodID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbDepartmentID.DataBindings.Add(New Binding("Text", bds, "DepartmentID", True))
        txtMemo.DataBindings.Add(New Binding("Text", bds, "Memo", True))
    End Sub

    ''' <summary>
    ''' Status 1 means a document is shown and may be edited; 0 means the list is empty. Add sets 2
    ''' and Edit sets 3.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region

#Region "Me "
    ''' <summary>
    ''' Selecting tab 1 raises SelectedTabChanged, which loads the current document's rows while
    ''' Status is 0 or 1. Switching back leaves the list tab showing.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub
        SuperTabControl1.SelectedTabIndex = 1
        SuperTabControl1.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub

    ''' <summary>
    ''' The combo lists are filled before Bind, and the list is searched before the header is bound.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboAP.JS_sAPPeriodList(cmbPeriodID, "", True)
        ComboAP.JS_sAPBranchList(cmbBranchID, , , True)
        ComboAP.JS_sAPDepartmentList(cmbDepartmentID, , , True)

        Grid()
        GridDetail()

        dgvList.Find()
        Bind()
    End Sub
#End Region

#Region "DataGrid "
    ''' <summary>
    ''' The documents of the branches and departments the user may read (their rights rows are saved
    ''' under RowID, which the find procedure receives as @SessionID).
    ''' </summary>
    Protected Overridable Function DataFind(ByVal _Where As String) As DataTable
        ' Before the search, saves rights rows for BranchID and then DepartmentID under RowID,
        ' with CodeID "%" and view rights. If either save fails, Nothing is returned and no search
        ' is made.
        For Each aCFID As String In New String() {"BranchID", "DepartmentID"}
            With New JS_Session
                .CFID = aCFID
                .SessionID = RowID
                .CodeID = "%"
                .iAllow = EnumRights.rView
                If .Save12() = False Then Return Nothing
            End With
        Next
        Dim aPara() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim aValue() As Object = {RowID, _Where, JS_OutputName}
        Return JS_fReturnDataTable(SPName & "_Find", aPara, aValue, True)
    End Function

    ''' <summary>
    ''' A Nothing result leaves the previous list in place. Otherwise bds is repointed to the new
    ''' table, and the rows are reloaded only when the document tab is showing.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Dim aList As DataTable = DataFind(dgvList.SQLWhere)
        If aList Is Nothing Then Exit Sub
        _dt = aList
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds

        LockEdit()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Moving to the document tab makes SelectedTabChanged load the rows.
    ''' </summary>
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
#End Region

#Region "ActionBar "
    ''' <summary>
    ''' Status is set to 2 before lblMRowID changes, so lblMRowID_TextChanged skips and LoadDetail
    ''' is called explicitly with the new key. StatusChanged also switches to the document tab. The
    ''' branch and department of the blank row stay empty.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2

        lblMRowID.Text = JS_NewID()
        LoadDetail(lblMRowID.Text)

        cldWorkDate.Value = Today
        cmbPeriodID.Text = _HR.PeriodID
        cldWorkDate.Focus()
    End Sub

    ''' <summary>
    ''' Overridable. By default it deletes the shown document by its MRowID through SPName_Delete...
    ''' that is, through SPName &amp; "_Del".
    ''' </summary>
    Protected Overridable Function DataDel() As Boolean
        Return JS_fExecuteNonQuery(SPName & "_Del", New String() {"@MRowID"}, New Object() {lblMRowID.Text}, True)
    End Function

    ''' <summary>
    ''' The position and date are captured first, because after RemoveAt the controls show another
    ''' row; the date goes to the audit log. If the last row was removed, the previous row becomes
    ''' current: with 3 rows, deleting index 2 leaves Count 2, so Position becomes 1. Otherwise the
    ''' row that moved into aPos stays current.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim aPos As Integer = bds.Position
        Dim aDate As String = cldWorkDate.Value.ToShortDateString
        If DataDel() = False Then Exit Sub

        bds.RemoveAt(aPos)
        _dt.AcceptChanges()
        LockEdit()
        If aPos = bds.Count Then
            bds.Position = aPos - 1
        ElseIf aPos > 0 Then
            bds.Position = aPos
        End If
        JS_sAuditLog(MenuID, "Delete", aDate)
    End Sub

    ''' <summary>
    ''' The rows are reloaded so editing starts from the stored detail.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        txtMemo.Focus()
    End Sub

    ''' <summary>
    ''' Or, unlike OrElse, runs all three checks even after one fails.
    ''' </summary>
    Private Function BefDetail() As Boolean
        If JS_fErrorPro(cmbPeriodID, Status) Or _
            JS_fErrorPro(cmbBranchID, Status) Or _
            JS_fErrorPro(cmbDepartmentID, Status) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The grid never shows a new-row placeholder here, so RowCount counts only real rows.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết.", "Thông báo lỗi ...")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Saves the header; the rows SaveDetail staged under RowID (@SessionID) become its detail.
    ''' </summary>
    Protected Overridable Function DataSave() As Boolean
        ' The header save runs in its own transaction. A failure rolls back, with any rollback
        ' error ignored, shows the message and returns False. CommandTimeout 0 removes the time
        ' limit.
        Dim bSaveOK As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim Tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            Tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = SPName & "_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@WorkDate", cldWorkDate.Value)
                .Parameters.AddWithValue("@PeriodID", cmbPeriodID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@DepartmentID", cmbDepartmentID.Text)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            Tran.Commit()
            bSaveOK = True
        Catch ex As Exception
            Try
                Tran.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return bSaveOK
    End Function

    ''' <summary>
    ''' A new RowID is made on every save, and both SaveDetail and DataSave use it as the session.
    ''' The rows are staged first, so a staging failure stops before the header. The audit action
    ''' reads Status before LockEdit resets it.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()

        If Not BefSave() Then Exit Sub
        If SaveDetail() = False Then Exit Sub

        If DataSave() Then
            bds.EndEdit()
            JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), cldWorkDate.Value.ToShortDateString)
            LockEdit()
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' The new search discards all unsaved edits.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub

    ''' <summary>
    ''' Editing forces the document tab. The detail grid never allows a placeholder row, so rows
    ''' come only from btnEmp.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = Me.CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnEmp.Enabled = Not Me.CloseButton
        btnExcel.Enabled = Me.CloseButton
        JS_GridBar1.Enabled = Not Me.CloseButton
    End Sub
#End Region

#Region "dgvDetail "
    ''' <summary>
    ''' Both the grid and JS_GridBar1 are given the new table, because the old one is replaced.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtD = JS_fReturnDataTable(SPName & "Detail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
    End Sub

    ''' <summary>
    ''' Stages every live detail row under RowID: the row, employee and item keys the rows hold, then
    ''' the screen's DetailFields, each typed from its column.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        ' SetAdded is allowed only on Unchanged rows. It turns them into inserts, so every live
        ' row is staged, not just edited ones. Rows marked Deleted are skipped and are never sent.
        Dim bSaveDetail As Boolean = False
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dtD.Rows.Count - 1
            If _dtD.Rows(i).RowState = DataRowState.Deleted Then Continue For
            If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()
            _dtD.Rows(i).EndEdit()
        Next

        Dim cmdisc As New SqlCommand
        Dim cnDept As New SqlConnection(AP_Code.CNN)
        Dim udpDept As New SqlDataAdapter
        Try
            If cnDept.State <> ConnectionState.Open Then cnDept.Open()
            udpDept.InsertCommand = cmdisc
            With udpDept.InsertCommand
                .Connection = cnDept
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = SPName & "DetailTmp_Save"
                ' Each parameter takes its value from the named column of the row being sent.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                ' Key parameters are added only for the key columns this screen's detail actually
                ' has.
                For Each aKey As String In New String() {"EmpRowID", "ItemID"}
                    If _dtD.Columns.Contains(aKey) Then .Parameters.Add("@" & aKey, SqlDbType.VarChar, 50, aKey)
                Next
                For Each aField As String In DetailFields
                    .Parameters.Add("@" & aField, FieldType(_dtD.Columns(aField).DataType), 0, aField)
                Next
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Modified rows go through UpdateCommand, so pointing it at the same procedure stages
            ' them like inserts.
            udpDept.UpdateCommand = udpDept.InsertCommand

            ' GetChanges returns Nothing when no row is added or modified. In that case nothing is
            ' staged, but True is still returned.
            Dim chgDept As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If chgDept IsNot Nothing Then udpDept.Update(chgDept)
            bSaveDetail = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnDept.Close()
        End Try
        Return bSaveDetail
    End Function

    ''' <summary>The parameter type of a detail column: numbers Decimal, dates DateTime, flags Bit, text NVarChar.</summary>
    Public Shared Function FieldType(ByVal _Type As Type) As SqlDbType
        ' Every integer and floating type maps to Decimal, so Int32 gives Decimal. Any type not
        ' listed, such as String or Guid, gives NVarChar.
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
#End Region

#Region "TabCtrl"
    ''' <summary>
    ''' The binding changes this label whenever bds's current row changes. The rows are reloaded
    ''' only while browsing with the document tab open.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' While Status is 2 or 3, a move to the list tab is sent back to the document tab. Opening the
    ''' document tab while browsing loads its rows.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then
            SuperTabControl1.SelectedTabIndex = 1
        End If
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub
#End Region

#Region " Employee - Item "
    ''' <summary>
    ''' The header is checked first, because the employee dialog filters by the chosen department.
    ''' Each dialog gets the same _dtD object and runs modally before the user continues.
    ''' </summary>
    Private Sub btnEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        If Not BefDetail() Then Exit Sub
        If IsItemDetail Then
            With New HT_frmItemSelect
                .MenuAllow = MenuAllow
                .Data = _dtD
                .ShowDialog(Me)
            End With
        Else
            With New HT_frmEmployeeSelect
                .MenuAllow = MenuAllow
                .IsItem = IsItem
                .DepartmentID = cmbDepartmentID.Text
                .Data = _dtD
                .ShowDialog(Me)
            End With
        End If
    End Sub
#End Region

End Class
