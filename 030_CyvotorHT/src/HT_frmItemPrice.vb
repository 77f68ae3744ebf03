' Maintains item price lists: a header list of price lists and, for the selected one, an editable
' grid of per-item prices by machine, stage and class. The header grid, the ActionBar and the
' header fields share one BindingSource. Moving to another row changes lblMRowID, which refreshes
' permissions and, on the detail tab, reloads the detail rows. Saving first validates, then writes
' every detail row to a staging procedure under a fresh session ID in RowID. It then saves the
' header in a transaction with that same session ID. The approve and release buttons switch iApp
' between 2 and 1 directly in HT_tblItemPrice.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.Dock
Imports Cyvotor.FR

Imports System.Data.SqlClient

Public Class HT_frmItemPrice
    Private _HR As New JS_HRSetup
    ''' <summary>
    ''' Created in Me_Load for MenuID; when IsApp is True, new and copied lists start at iApp 1 with
    ''' chkIsApp unchecked, otherwise at 2 with it checked.
    ''' </summary>
    Private _Trans As JS_Trans
    ''' <summary>
    ''' Makes Me_Activated do its tab switching only on the first activation.
    ''' </summary>
    Private _ControlCreated As Boolean = False
    ''' <summary>
    ''' Header rows from the last HT_spItemPrice_Find call; replaced on every search and used as
    ''' bds's data source.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Detail rows of the current price list; replaced wholesale by LoadDetail, the item dialog and
    ''' the Excel import, so unsaved edits in it are lost on each replacement.
    ''' </summary>
    Private _dtD As New DataTable
    ''' <summary>
    ''' Shared by dgvList, JS_ActionBar1 and the header field bindings, so changing Position updates
    ''' every bound field, including lblMRowID.
    ''' </summary>
    Private WithEvents bds As New BindingSource

#Region " Grid Format "
    Private Sub Grid()
        Dim aFld As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLException = "(B.IsRead=1)"
            ' The condition matches rows with iApp 1 or whose PeriodID1..PeriodID2 range contains
            ' today's period ID, which is embedded as a quoted text literal.
            .SQLNoRow = "((P.iApp=1) OR (" & Chr(39) & JS_fPeriodID(Today) & Chr(39) & " BETWEEN PeriodID1 AND PeriodID2))"
        End With
    End Sub
    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        Dim aFld As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .ReadOnly = False
        End With
        Dim aFldDtl1 As JS_GridColComboEx = dgvDetail.Columns("MachineID")
        ComboCF.JS_sCFMachineList(aFldDtl1, , True)

        Dim aFldDtl2 As JS_GridColComboEx = dgvDetail.Columns("StageID")
        ComboCF.JS_sCFStageList(aFldDtl2, , True)

        Dim aFldDtl3 As JS_GridColComboEx = dgvDetail.Columns("AbcID")
        ComboCF.JS_sCFItemAbcList(aFldDtl3)

        JS_GridBar1.DataGrid = dgvDetail
        JS_GridBar1.PKID = "RowID"
    End Sub

#End Region

#Region " Database to Field "
    ''' <summary>
    ''' Binds the header controls to bds with formatting on, so each move in the list rewrites them;
    ''' the lblMRowID binding is what drives lblMRowID_TextChanged.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        cldPriceDate.DataBindings.Add(New Binding("Value", bds, "PriceDate", True))
        txtPriceName.DataBindings.Add(New Binding("Text", bds, "PriceName", True))
        cmbPeriodID1.DataBindings.Add(New Binding("Text", bds, "PeriodID1", True))
        cmbPeriodID2.DataBindings.Add(New Binding("Text", bds, "PeriodID2", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
        nudiApp.DataBindings.Add(New Binding("Value", bds, "iApp", True))
    End Sub
#End Region

#Region " Permission "

    ''' <summary>
    ''' Action bar status 1 when the list has rows and 0 when it is empty; called after searching,
    ''' deleting and saving.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' Asks JS_Entry, for the current MRowID and status, whether delete and edit are allowed.
    ''' Approve is offered only for a list that is not yet approved, release only for an approved
    ''' one.
    ''' </summary>
    Private Sub LockEntry()
        With New JS_Entry(MenuID)
            .TransID = MenuID
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
        btnAP.Enabled = Me.CloseButton AndAlso CanAP AndAlso Not chkIsApp.Checked
        btnRL.Enabled = Me.CloseButton AndAlso CanRL AndAlso chkIsApp.Checked
    End Sub

#End Region

#Region "Me "

    ''' <summary>
    ''' Selecting the detail tab and then the list tab runs SelectedTabChanged, which in browse mode
    ''' loads the current row's detail before the user sees the form.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub
        SuperTabControl1.SelectedTabIndex = 1
        SuperTabControl1.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub

    ''' <summary>
    ''' Combos are filled before Bind so bound text values find their list items, and the grids are
    ''' formatted before the search binds data to them.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(MenuID)

        JS_sAPBranchList(cmbBranchID, , , True)
        JS_sAPPeriodList(cmbPeriodID1)
        JS_sAPPeriodList(cmbPeriodID2)

        Grid()
        GridDetail()

        dgvList.Find()
        Bind()

        ' The "Copy" tag given here is the value matched in JS_ActionBar1_SubItemClick.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub

    ''' <summary>
    ''' Ctrl+1 to Ctrl+4 mirror the tabs and buttons; Ctrl+1 is refused while editing, and
    ''' Ctrl+3/Ctrl+4 respect the buttons' Enabled state, which StatusChanged sets.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    If Status > 1 Then Exit Sub
                    SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3
                    If btnItem.Enabled = False Then Exit Sub
                    btnItem_Click(btnItem, New System.EventArgs)

                Case Keys.D4, Keys.NumPad4
                    If btnExcel.Enabled = False Then Exit Sub
                    btnExcel_Click(btnExcel, New System.EventArgs)

            End Select
        End If
    End Sub

#End Region

#Region "DataGrid "

    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        With New JS_frmAdvFind
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The grid's own filter goes in as @Where1 and the advanced-search filter as
                ' @Where2.
                Find(dgvList.SQLWhere, .SQLWhere)
            End If
            .Dispose()
        End With
    End Sub

    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        With dgvList
            If .RowCount <= 0 Then Exit Sub

            Dim aApp As Object = .Item("iApp", e.RowIndex).Value
            ' Rows with iApp 1 (not yet approved, since btnAP sets 2) are painted light green;
            ' every other value gives white.
            If aApp = 1 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
            Else
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End With
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    ''' <summary>
    ''' Stores a branch session under RowID with code "%" and stops if that fails. It then runs the
    ''' find procedure with the same session ID and both filters. The result is rebound to bds, the
    ''' action bar and the grid.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            If .Save12() = False Then Exit Sub
        End With

        Dim aPara() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim aValue() As Object = {RowID, _Where1, _Where2, JS_OutputName}

        _dt = JS_fReturnDataTable("HT_spItemPrice_Find", aPara, aValue)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds

        LockEdit()

        ' Detail is reloaded only when the detail tab is showing; on the list tab it waits for a
        ' tab change.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub

        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        ' Switching tabs lets SelectedTabChanged load the detail of the double-clicked row.
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

#End Region

#Region "ActionBar "

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' The position comes from JS_fViewIndex rather than the table index, since bds's view
        ' order can differ from the row order in _dt.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2

        ' A fresh ID makes LoadDetail return the detail for an ID with nothing saved yet, starting
        ' the list with an empty detail.
        lblMRowID.Text = JS_NewID()
        LoadDetail(lblMRowID.Text)

        cmbPeriodID1.Text = _HR.PeriodID
        cmbPeriodID2.Text = _HR.PeriodID2

        chkIsLocked.Checked = False
        cldPriceDate.Value = Today

        ' chkIsApp is also set directly, because ValueChanged does not fire when nudiApp already
        ' holds the value. Example: IsApp True gives iApp 1 and an unchecked box, so Save sends
        ' @iApp 1.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        chkIsApp.Checked = Not _Trans.IsApp

        cldPriceDate.Focus()
    End Sub


    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                If _dt.Rows.Count <= 0 Then Exit Sub
                ' A row removed but not yet accepted cannot be read through DataRowView, so
                ' copying is refused.
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub
                ' The list tab does not reload detail, so the source list's detail is loaded here.
                LoadDetail(lblMRowID.Text)

                Dim CopyRow As DataRow = _dt.NewRow
                ' Copies every column by index, including the old MRowID; the new ID is written to
                ' lblMRowID afterwards.
                For i As Integer = 0 To _dt.Columns.Count - 1
                    CopyRow.Item(i) = CType(bds.Current, DataRowView).Row.Item(i)
                Next
                _dt.Rows.Add(CopyRow)
                bds.Position = Libs.JS_fViewIndex(bds, CopyRow)
                JS_ActionBar1.Status = 2

                ' The detail grid keeps the source list's rows loaded above, and they are saved
                ' with the copy.
                lblMRowID.Text = JS_NewID()

                chkIsLocked.Checked = False

                nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
                chkIsApp.Checked = Not _Trans.IsApp

                cldPriceDate.Value = Today
                cldPriceDate.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Position and date are captured before the delete call, because removing the row moves bds
    ''' and rewrites the bound fields.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim aSQL As String = "HT_spItemPrice_Del"
        Dim aPara(0) As SqlParameter
        aPara(0) = New SqlParameter
        aPara(0).ParameterName = "@MRowID"
        aPara(0).Value = lblMRowID.Text

        Dim aPos As Integer = bds.Position
        Dim aDate As String = cldPriceDate.Value.ToShortDateString
        If JS_fExecuteNonQuery(aSQL, aPara) = False Then Exit Sub

        bds.RemoveAt(aPos)
        ' AcceptChanges drops the removed row from _dt so it does not linger in the Deleted state.
        _dt.AcceptChanges()

        LockEdit()

        ' Example: with 5 rows, deleting position 4 leaves a count of 4, so the position moves
        ' back to 3; otherwise the next row slides into the same position.
        If aPos = bds.Count Then
            bds.Position = aPos - 1
        ElseIf aPos > 0 Then
            bds.Position = aPos
        End If

        JS_sAuditLog(MenuID, "Delete", aDate)
    End Sub


    ''' <summary>
    ''' Permissions are refreshed for the current row before entering edit mode. The detail is
    ''' reloaded so editing starts from the stored rows.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        LockEntry()
        If JS_ActionBar1.EditEnable = False Then Exit Sub

        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)

        txtPriceName.Focus()
    End Sub

    Private Function BefSave() As Boolean
        ' Or (not OrElse) evaluates all four JS_fErrorPro checks before deciding.
        If JS_fErrorPro(txtPriceName.Text, Status) Or _
            JS_fErrorPro(cmbBranchID, Status) Or _
            JS_fErrorPro(cmbPeriodID1, Status) Or _
            JS_fErrorPro(cmbPeriodID2, Status) Then Return False
        ' Periods are compared as culture-aware text; a From value sorting after To is rejected,
        ' and equal values pass.
        If String.Compare(cmbPeriodID1.Text, cmbPeriodID2.Text) > 0 Then
            JS_sErrShow("TỪ KỲ phải nhỏ hơn ĐẾN KỲ.", "Thông báo lỗi ...")
            Return False
        End If

        ' The grid's own add row is off, so RowCount counts only real detail rows.
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết bảng giá.", "Thông báo lỗi ...")
            Return False
        End If

        If RequiredCell() = False Then Return False
        If ItemDuplicated() = True Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Reports rows that match on all of ItemID, MachineID, StageID, AbcID and Quantity together.
    ''' Example: two rows for item X with the same machine, stage, class and quantity add "X (2
    ''' lần)" to the message.
    ''' </summary>
    Private Function ItemDuplicated() As Boolean
        Dim bReturn As Boolean = False
        ' AcceptChanges discards deleted rows so the query never reads them. It also leaves every
        ' row Unchanged, which SaveDetail then marks as Added.
        _dtD.AcceptChanges()

        Dim Query = From row In _dtD _
                    Let ItemID = row.Field(Of String)("ItemID") _
                    Let AbcID = row.Field(Of String)("AbcID") _
                    Let MachineID = row.Field(Of String)("MachineID") _
                    Let StageID = row.Field(Of String)("StageID") _
                    Let Quantity = row.Field(Of Decimal)("Quantity") _
                    Group row By ItemID, MachineID, StageID, AbcID, Quantity _
                    Into Count() _
                    Select ItemID, MachineID, StageID, AbcID, Quantity, iCount = Count

        Dim QueryDuplicated = From row In Query _
                              Where row.iCount > 1

        If QueryDuplicated.Count > 0 Then
            Dim aMess As String = "Sản phẩm không được trùng: Mỗi sản phẩm chỉ được nhập 1 dòng. Vui lòng kiểm tra lại."
            For i As Integer = 0 To QueryDuplicated.Count - 1
                aMess &= vbCrLf & QueryDuplicated(i).ItemID & " (" & QueryDuplicated(i).iCount & " lần)"
            Next

            JS_sErrShow(aMess, "Thông báo lỗi ...")
            bReturn = True
        End If
        Return bReturn
    End Function

    Private Function RequiredCell() As Boolean
        Dim bReturn As Boolean = True

        Return bReturn
    End Function

    Private Function Save()
        Dim bSaveOK As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim Tran As SqlClient.SqlTransaction = Nothing

        Try
            cnn.Open()
            Tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0 'dis lam timeout
                .Transaction = Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HT_spItemPrice_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@PriceDate", cldPriceDate.Value)
                .Parameters.AddWithValue("@PriceName", txtPriceName.Text)
                .Parameters.AddWithValue("@PeriodID1", cmbPeriodID1.Text)
                .Parameters.AddWithValue("@PeriodID2", cmbPeriodID2.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .Parameters.AddWithValue("@iApp", IIf(chkIsApp.Checked = True, 2, 1))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With

            Tran.Commit()

            ' Pushes pending edits from the bound controls into the _dt row once the database
            ' write has committed.
            bds.EndEdit()
            bSaveOK = True
        Catch ex As Exception
            ' Rollback sits in its own Try so that a failure there, including a Nothing
            ' transaction when Open failed, does not hide the original error message.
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
    ''' Each save gets a new session ID. Order matters: validation, then detail staging, then the
    ''' header; a failed detail stage skips the header save.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()

        If Not BefSave() Then Exit Sub
        If SaveDetail() = False Then Exit Sub

        If Save() Then
            JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), cldPriceDate.Value.ToShortDateString)
            LockEdit()
            ' Reloads the detail from the database so the grid shows what was stored.
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub

    ''' <summary>
    ''' While editing, the detail tab is forced and the list is disabled; the detail tools are
    ''' enabled only while editing. The grid's own add row stays off in every status.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = Me.CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnApp.Enabled = Me.CloseButton
        btnAP.Enabled = Me.CloseButton AndAlso CanAP AndAlso Not chkIsApp.Checked
        btnRL.Enabled = Me.CloseButton AndAlso CanRL AndAlso chkIsApp.Checked
        btnItem.Enabled = Not Me.CloseButton
        btnExcel.Enabled = Not Me.CloseButton
        JS_GridBar1.Enabled = Not Me.CloseButton
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim aFR As New JS_MenuRun
        With aFR
            .ReportID = MenuID
            .ModuleID = "HT"
            .PeriodID1 = cmbPeriodID1.Text
            .PeriodID2 = cmbPeriodID2.Text
            .BranchID = cmbBranchID.Text
            .CanPrt = CanPrt
            ' The report reads the table named from the output name, which RunSP fills just
            ' before.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_HT_tmpItemPrice]"
        End With
        If RunSP(aFR) Then MenuFR.JS_MenuFR(aFR)
    End Sub
    ''' <summary>
    ''' Runs the print procedure for the current MRowID and output name without a transaction; on
    ''' error it shows the message and returns False, so no report opens.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bReturn As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                .CommandTimeout = 0 'dis lam timeout
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HT_spItemPrice_Prt"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bReturn = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return bReturn
    End Function
#End Region

#Region "dgvDetail - Item "
    ''' <summary>
    ''' Replaces _dtD with the stored rows for the given ID and rebinds both the grid and the grid
    ''' bar to the new table.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim aSQL As String = "HT_spItemPriceDetail_Load"
        Dim aPara() As String = {"@MRowID"}
        Dim aValue() As Object = {_MRowID}
        _dtD = JS_fReturnDataTable(aSQL, aPara, aValue)
        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
    End Sub

    Private Function SaveDetail() As Boolean
        Dim bSaveDetail As Boolean = False

        ' Commits a cell still being edited so its value is in _dtD before the changes are
        ' collected.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)

        For i As Integer = 0 To _dtD.Rows.Count - 1
            If _dtD.Rows(i).RowState = DataRowState.Deleted Then
                Continue For
            End If

            ' SetAdded is valid only on Unchanged rows. Marking them makes every non-deleted row
            ' go to the staging procedure, not just edited ones. Example: 3 loaded rows with 1
            ' edited become 3 calls.
            If _dtD.Rows(i).RowState = DataRowState.Unchanged Then
                _dtD.Rows(i).SetAdded()
            End If
            _dtD.Rows(i).EndEdit()
        Next

        Dim cmdisc As New SqlCommand
        Dim cmdudc As New SqlCommand
        Dim cnDept As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim udpDept As New SqlDataAdapter

        Try
            If cnDept.State <> ConnectionState.Open Then cnDept.Open()

            udpDept.InsertCommand = cmdisc
            With udpDept.InsertCommand
                .Connection = cnDept
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HT_spItemPriceDetailTmp_Save"
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@MachineID", SqlDbType.VarChar, 30, "MachineID")
                .Parameters.Add("@StageID", SqlDbType.VarChar, 30, "StageID")
                .Parameters.Add("@AbcID", SqlDbType.VarChar, 30, "AbcID")
                .Parameters.Add("@Quantity", SqlDbType.Decimal, 20, "Quantity")
                .Parameters.Add("@PriceOH", SqlDbType.Decimal, 20, "PriceOH")
                .Parameters.Add("@PriceOT", SqlDbType.Decimal, 20, "PriceOT")
                .Parameters.Add("@PriceON", SqlDbType.Decimal, 20, "PriceON")
                .Parameters.Add("@PriceOW", SqlDbType.Decimal, 20, "PriceOW")
                .Parameters.Add("@PriceSN", SqlDbType.Decimal, 20, "PriceSN")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")

                .Parameters.AddWithValue("@SessionID", RowID)
            End With

            ' Added and Modified rows both go through the same staging procedure with the same
            ' parameter mapping.
            udpDept.UpdateCommand = udpDept.InsertCommand

            'A.Run insert/update your database
            Dim chgDept As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row is Added or Modified, so Update is skipped.
            ' The adapter accepts changes only on this copy, not on _dtD.
            If chgDept IsNot Nothing Then udpDept.Update(chgDept)

            bSaveDetail = True

        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnDept.Close()
        End Try

        Return bSaveDetail
    End Function


#End Region

#Region "TabCtrl"
    ''' <summary>
    ''' Fires on every move in the list and when Add or Copy assigns a new ID. Permissions are
    ''' always refreshed, but the detail reloads only in browse mode on the detail tab.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        LockEntry()

        If Status > 1 Then Exit Sub

        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While editing, any attempt to show the list tab is sent back to the detail tab. That
        ' nested change then exits early because Status is above 1.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then
            SuperTabControl1.SelectedTabIndex = 1
        End If

        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub

            LoadDetail(lblMRowID.Text)
        End If
    End Sub

#End Region

#Region " Item "
    ''' <summary>
    ''' Hands the current detail table to the item dialog; on OK its returned table becomes the new
    ''' detail and is rebound.
    ''' </summary>
    Private Sub btnItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItem.Click
        With New HT_frmItemPriceAdd()
            .MenuAllow = MenuAllow
            .Data = _dtD
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                _dtD = .Data
                dgvDetail.DataSource = _dtD
                JS_GridBar1.Data = _dtD
            End If
            .Dispose()
        End With
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        With New JS_frmImport(MenuID)

            If .ShowDialog(AP_MainForm) = Windows.Forms.DialogResult.OK Then
                Dim aPara() As String = {"@OutputName"}
                Dim aValue() As Object = {JS_OutputName}

                ' The imported rows, read by output name, replace the current detail entirely.
                _dtD = JS_fReturnDataTable("HT_spItemPriceDetail_Imp", aPara, aValue)
                dgvDetail.DataSource = _dtD
                JS_GridBar1.Data = _dtD
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Refreshes DelEnable for the current row just before a delete.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub
#End Region

#Region " Lock Unlock "
    ''' <summary>
    ''' Runs on row moves too, since nudiApp is bound to iApp; a value of 2 or more counts as
    ''' approved. Only the button that no longer applies is disabled here; enabling is left to
    ''' LockEntry and StatusChanged.
    ''' </summary>
    Private Sub nudiApp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        chkIsApp.Checked = IIf(nudiApp.Value >= 2, True, False)

        If chkIsApp.Checked Then btnAP.Enabled = False
        If chkIsApp.Checked = False Then btnRL.Enabled = False

    End Sub

    Private Sub btnAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAP.Click
        ' Approves by writing iApp 2 straight to the table for the current MRowID, outside Save,
        ' then mirrors it in the form.
        Dim sSQL As String = "UPDATE HT_tblItemPrice SET iApp=2 WHERE (MRowID=@MRowID)"
        Dim aPara() As String = {"@MRowID"}
        Dim aValue() As Object = {lblMRowID.Text}
        If JS_fExecuteNonQuery(sSQL, aPara, aValue, False) Then
            nudiApp.Value = 2
            chkIsApp.Checked = True
        End If
    End Sub

    Private Sub btnRL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRL.Click
        ' Releases by writing iApp 1 for the current MRowID; the ValueChanged handler then
        ' disables btnRL.
        Dim sSQL As String = "UPDATE HT_tblItemPrice SET iApp=1 WHERE (MRowID=@MRowID)"
        Dim aPara() As String = {"@MRowID"}
        Dim aValue() As Object = {lblMRowID.Text}
        If JS_fExecuteNonQuery(sSQL, aPara, aValue, False) Then
            nudiApp.Value = 1
            chkIsApp.Checked = False
        End If
    End Sub

#End Region

End Class
