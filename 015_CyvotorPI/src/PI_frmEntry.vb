Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL

''' <summary>
''' The purchasing entry screens of MenuPI that have no form of their own (quotations, invoices received, cost
''' allocations, price lists), on the pattern of PI_frmPurchasingOrder: the list of documents and, on the second
''' tab, one document (number, date, vendor, currency, branch, memo) with its lines. Each screen sets SPName, the
''' prefix of its procedures (SPName_Find, _Save, _Del, SPName &amp; "Detail_Load", "DetailTmp_Save"), and
''' DetailFields, the line columns staged besides RowID and iRow. A screen that takes its lines from a pick list
''' sets SelectText and overrides SelectLines.
''' </summary>
Public Class PI_frmEntry
    ''' <summary>
    ''' The setup is refreshed on every status change, so decimals, the base currency and the list
    ''' filter follow the current setup.
    ''' </summary>
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' These empty instances are placeholders. Me_Load rebuilds all three with the form's TransID.
    ''' </summary>
    Private _Trans As New JS_Trans("")
    Private _Entry As New JS_Entry("")
    Private _Stamp As New JS_Stamp("")
    ''' <summary>
    ''' _dt is the header table bound through bds. Each row is one document in the list, and the
    ''' entry controls show the current row.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' _dtD holds the current document's lines. It is protected so a subclass's SelectLines can
    ''' merge picked lines into it through LoadLines.
    ''' </summary>
    Protected _dtD As New DataTable
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' _ControlCreated makes the tab flip in Me_Activated run only on the first activation.
    ''' </summary>
    Private _ControlCreated As Boolean = False
    ''' <summary>
    ''' _IsCalculating blocks re-entry. AmtCalc writes cells, which raises CellValueChanged again.
    ''' </summary>
    Private _IsCalculating As Boolean = False

    Protected SPName As String = ""
    Protected DetailFields As String() = {}
    Protected SelectText As String = ""

#Region "Initial"

    Private Sub Grid()
        Dim JGrid As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' The default list filter comes from setup. "01" shows today's documents, "02" shows
            ' the current period, and any other code shows only documents with an empty number.
            ' Quotes are doubled so the period ID cannot break the SQL string.
            Select Case _AP.OpenListID
                Case "01"
                    .SQLNoRow = "(P.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02"
                    .SQLNoRow = "(P.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else
                    .SQLNoRow = "(P.DocumentID='')"
            End Select
            .SQLException = ""
            ' With iPri above 1, the list is also limited to documents whose CreatorID is the
            ' current user.
            If iPri > 1 Then .SQLException = "(P.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridDetail()
        Dim JG As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
            ' Combos are filled only for columns the screen's layout contains, so one grid serves
            ' screens with different line columns.
            If .Columns.Contains("ItemID") Then DataLoad.JS_sItemList(CType(.Columns("ItemID"), JS_GridColComboEx), 1)
            If .Columns.Contains("ColorID") Then ComboCF.JS_sCFColorList(CType(.Columns("ColorID"), JS_GridColComboEx), "", True)
            ' The VAT picker on lines lists only codes with IsOutput=0.
            If .Columns.Contains("VATID") Then ComboCF.JS_sCFVATList(CType(.Columns("VATID"), JS_GridColComboEx), "(IsOutput=0)", True)
        End With
    End Sub

    Private Sub Bind()
        ' Binding lblMRowID to MRowID makes every move of bds change its text.
        ' lblMRowID_TextChanged then reloads rights and lines for the newly current document.
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbOrglID.DataBindings.Add(New Binding("Text", bds, "OrglID", True))
        nudOrglRate.DataBindings.Add(New Binding("Value", bds, "OrglRate", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
    End Sub

    Private Sub LockEdit()
        ' The action bar returns to view status when the list has rows and to status 0 when it is
        ' empty.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

#End Region

#Region "Form"

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The entry-rule, rights and stamp helpers are rebuilt here because TransID is known only
        ' once the form loads.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboCF.JS_sCFForgList(cmbOrglID, "")
        DataLoad.JS_sObjectList(cmbObjectID, 0, 2)
        btnSelect.Text = SelectText
        ' The pick-list button appears only on screens that set SelectText.
        btnSelect.Visible = Not SelectText.Equals("")
        nudOrglRate.DecimalPlaces = _AP.DecRate
        ' The grid columns are built before the list's first search, and the bindings are added
        ' after it.
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", 131155)
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub
        ' Flipping to the detail tab and back once lets SelectedTabChanged load the current
        ' document's lines. The guard stops this from repeating on later activations.
        SuperTabControl1.SelectedTabIndex = 1 : SuperTabControl1.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While adding or editing, the list tab cannot be chosen, so the user stays on the
        ' document.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        ' In view mode, opening the detail tab reloads the lines and stamp of the current
        ' document.
        If SuperTabControl1.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        ' The handler is ignored in Add and Edit, so setting a new ID in AddClick or Copy does not
        ' overwrite the lines being entered.
        If Status > 1 Then Exit Sub
        LockEntry()
        ' In view mode, rights are refreshed on every move, but lines load only when the detail
        ' tab is showing.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub LockEntry()
        With _Entry
            ' _Entry evaluates delete and edit rights for this document, using the current status
            ' and the menu's allowances.
            .ActionStatus = Status : .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        ' The rate is changed only while the document is being edited, never when merely browsing.
        If Status <= 1 Then Exit Sub
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        ' The base currency is forced to rate 1 and the rate is locked. Other currencies take
        ' ToDayRate and stay editable.
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1 : nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
    End Sub

#End Region

#Region "List"

    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim aAdv As New JS_frmAdvFind
        aAdv.SearchID = MenuID
        ' The grid's own filter and the advanced-find filter are passed separately, as @Where1 and
        ' @Where2.
        If aAdv.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, aAdv.SQLWhere)
        aAdv.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        ' Clearing lblMRowID first drops the old document, because the text change runs before new
        ' data is bound.
        lblMRowID.Text = ""
        Dim aSS As New JS_Session
        With aSS
            ' A branch session row with code "%" is saved under RowID before the search. If it
            ' cannot be saved, the list is left unchanged.
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        ' The search procedure receives RowID, matching the session just saved, and JS_OutputName.
        _dt = JS_fReturnDataTable(SPName & "_Find", New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}, _
                                  New Object() {RowID, _Where1, _Where2, JS_OutputName}, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        ' LockEdit sets the status from the number of documents found.
        LockEdit()
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        ' The lines are loaded by document ID and TransID, replacing _dtD completely.
        _dtD = JS_fReturnDataTable(SPName & "Detail_Load", New String() {"@MRowID", "@TransID"}, New Object() {_MRowID, TransID}, True)
        dgvDetail.DataSource = _dtD
        _Stamp.MRowID = lblMRowID.Text
        ' The stamp read here is kept in lblStampID. SaveClick compares it against a fresh read to
        ' detect edits by another user.
        lblStampID.Text = _Stamp.StampGet()
    End Sub

    ''' <summary>Merges the lines a pick list staged under _SessionID (read by _SP) into the document.</summary>
    Protected Sub LoadLines(ByVal _SP As String, ByVal _SessionID As String, ByVal _Names() As String, ByVal _Values() As Object)
        ' @SessionID always comes first, followed by the caller's names. _Names and _Values must
        ' pair in order and count. For names {"@ObjectID"} and values {"V01"}, the call sends
        ' {@SessionID, @ObjectID} with {_SessionID, "V01"}.
        Dim _Params As New List(Of String)({"@SessionID"}) : _Params.AddRange(_Names)
        Dim _Vals As New List(Of Object)({_SessionID}) : _Vals.AddRange(_Values)
        ' The merge keeps changes already made in _dtD. Ignore discards any returned column that
        ' _dtD lacks.
        _dtD.Merge(JS_fReturnDataTable(_SP, _Params.ToArray, _Vals.ToArray, True), True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD
        ' Amounts are recalculated for every line, both merged and existing, as if the quantity
        ' had changed.
        For i As Integer = 0 To dgvDetail.RowCount - 1
            AmtCalc("InvQty", i)
        Next
    End Sub

    ''' <summary>
    ''' This is a hook for screens that pick lines, and it does nothing here. An override normally
    ''' stages a pick list and calls LoadLines.
    ''' </summary>
    Protected Overridable Sub SelectLines()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Picking lines is allowed only in Add or Edit, and only after the header passes
        ' validation.
        If Status <= 1 OrElse Not BefDetail() Then Exit Sub
        SelectLines()
    End Sub

#End Region

#Region "Lines"

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' The handler skips header cells, view mode, and changes made by AmtCalc itself.
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 OrElse Status <= 1 OrElse _IsCalculating Then Exit Sub
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim ColName As String = .Columns(e.ColumnIndex).Name
            If ColName.Equals("ItemID") Then
                Dim cmbItemID As JS_GridColComboEx = .Columns(e.ColumnIndex)
                If cmbItemID.SelectedIndex < 0 Then Exit Sub
                ' A newly chosen item fills in its name, units and input VAT code from the item
                ' combo's row. Columns the layout lacks are skipped.
                For Each c As String In New String() {"ItemName", "InvUMID", "VolUMID"}
                    If .Columns.Contains(c) Then .Item(c, e.RowIndex).Value = cmbItemID.ColValue(c)
                Next
                If .Columns.Contains("VATID") Then .Item("VATID", e.RowIndex).Value = cmbItemID.ColValue("InVATID")
            End If
            ' The flag is cleared in Finally, so an error in AmtCalc cannot leave later edits
            ' unrecalculated.
            _IsCalculating = True
            Try
                AmtCalc(ColName, e.RowIndex)
            Finally
                _IsCalculating = False
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Amount of a line: quantity times cost in the document currency, converted to base currency at the
    ''' document rate, then the VAT on the base amount where the line has a VAT code.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            ' Screens whose lines lack quantity, cost or the original amount get no calculation at
            ' all.
            If Not (.Columns.Contains("InvQty") AndAlso .Columns.Contains("InvCost") AndAlso .Columns.Contains("OrglAmtBefDisc")) Then Exit Sub
            Select Case _ColName
                Case "InvQty", "InvCost", "VATID", "ItemID"
                    ' Empty cells count as 0. Quantity 3 at cost 12.5 gives 37.5, rounded to the
                    ' setup's DecOrgl places.
                    .Item("OrglAmtBefDisc", _iRow).Value = Math.Round(CDec(JS_fIsNull(.Item("InvQty", _iRow).Value, 0) * JS_fIsNull(.Item("InvCost", _iRow).Value, 0)), _AP.DecOrgl)
                ' When the amount itself was typed, it is kept and only the base and VAT figures
                ' below are redone.
                Case "OrglAmtBefDisc"
                Case Else
                    Exit Sub
            End Select
            If .Columns.Contains("BaseAmtBefDisc") Then
                ' The base amount is derived from the original amount using the document's
                ' currency and rate.
                .Item("BaseAmtBefDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtBefDisc", _iRow).Value, nudOrglRate.Value)
                If .Columns.Contains("VATID") AndAlso .Columns.Contains("BaseAmtVAT") Then
                    Dim _VATCalc As New JS_VATCalc
                    _VATCalc.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _VATCalc.AmtCalcVAT = CDec(.Item("BaseAmtBefDisc", _iRow).Value)
                    ' VAT is computed on the base amount, so IsOrgl is False.
                    _VATCalc.IsOrgl = False
                    _VATCalc.Calc()
                    .Item("BaseAmtVAT", _iRow).Value = _VATCalc.AmtVAT
                End If
            End If
        End With
    End Sub

    Private Sub DataAddRow()
        JS_sDataAddRow(_dtD)
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        ' Screens that fill lines from a pick list never get automatic blank rows.
        If Status <= 1 OrElse SelectText <> "" Then Exit Sub
        With dgvDetail
            ' A new blank row is added only when the last row gets a non-empty ItemID, so typing
            ' keeps one empty row at the end.
            If e.RowIndex < .RowCount - 1 OrElse Not .Columns.Contains("ItemID") Then Exit Sub
            If JS_fIsNull(.Item("ItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
        End With
        DataAddRow()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter, dgvDetail.Click
        ' The first empty line is created when the user enters or clicks an empty grid in Add or
        ' Edit, provided the header validates.
        If Status <= 1 OrElse SelectText <> "" OrElse dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub

#End Region

#Region "Action bar"

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        SuperTabControl1.SelectedTabIndex = 1
        ' The new header row is added at the end. JS_fViewIndex finds that row's position in the
        ' binding source so the controls show it.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        ' The status becomes 2 before the new ID is set, so lblMRowID_TextChanged ignores the
        ' change.
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        cmbOrglID.Text = _AP.BaseID
        nudOrglRate.Value = 1
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
        ' Loading with the new ID gives the line grid its columns for a document with no saved
        ' lines.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        If CStr(Sender.Tag) <> "Copy" Then Exit Sub
        SuperTabControl1.SelectedTabIndex = 1
        ' With no documents there is nothing to copy, and the handler stops after switching tabs.
        If _dt.Rows.Count <= 0 Then Exit Sub
        Dim aCopy As DataRow = _dt.NewRow
        ' The copy takes every header value of the current document. The date and ID are then
        ' replaced, and the number is kept until AutoID or the user changes it.
        aCopy.ItemArray = CType(bds.Current, DataRowView).Row.ItemArray
        _dt.Rows.Add(aCopy)
        bds.Position = Libs.JS_fViewIndex(bds, aCopy)
        ' The status becomes 2 before the ID changes, so the loaded lines are not reloaded and
        ' stay in _dtD for the copy.
        JS_ActionBar1.Status = 2
        cldDocumentDate.Value = Today
        lblMRowID.Text = JS_NewID()
        JS_sDataCopy(_dtD, "RowID")
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The number and position are captured before the row is removed, for the audit log and
        ' the repositioning.
        Dim str As String = txtDocumentID.Text
        Dim I As Integer = bds.Position
        Dim SQLParams(0) As SqlParameter
        SQLParams(0) = New SqlParameter("@MRowID", lblMRowID.Text)
        ' The local row is removed only after the delete procedure succeeds.
        If Not JS_fExecuteNonQuery(SPName & "_Del", SQLParams, True) Then Exit Sub
        bds.RemoveAt(I)
        ' AcceptChanges stops the removed row from lingering as a pending deletion.
        _dt.AcceptChanges()
        ' After a delete, the last row moves back by one and other rows keep their index. With 5
        ' rows, deleting index 4 moves to 3, and deleting index 2 stays at 2, now the next
        ' document.
        If I = bds.Count Then bds.Position = I - 1 Else If I > 0 Then bds.Position = I
        JS_sAuditLog(MenuID, "Delete", str, 0D)
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        ' Rights are refreshed just before editing, so a document that became locked is refused.
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        ' The lines and stamp are re-read at the start of editing, which sets the baseline for the
        ' stamp check on save.
        LoadDetail(lblMRowID.Text)
        cmbBranchID.Focus()
    End Sub

    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        ' Or rather than OrElse runs all four checks, so every faulty control is marked at once.
        If JS_fErrorPro(cmbObjectID, Status, "") Or JS_fErrorPro(cmbOrglID, Status, "") Or _
           JS_fErrorPro(cmbBranchID, Status, "") Or JS_fErrorPro(txtMemoVN, Status, "") Then Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then Return False
        Return ControlRequire()
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Each save attempt stages its lines under a new session ID, so rows from an earlier
        ' failed attempt are not picked up.
        RowID = JS_NewID()
        If Not BefDetail() Then Exit Sub
        ' Committing the grid edit first makes sure a cell still being typed is included in the
        ' lines.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ' Lines with no item are dropped before the empty check, so a trailing blank row does not
        ' count as a line.
        If dgvDetail.Columns.Contains("ItemID") Then JS_sDelNone(_dtD, "ItemID")
        If _dtD.Rows.Count <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết.", "Thông báo lỗi ...")
            Exit Sub
        End If
        ' In Edit mode the stamp is re-read. A mismatch with the one loaded at the start means
        ' another user saved, and the save is refused.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            If String.Compare(_Stamp.StampGet, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." _
                            + ControlChars.CrLf + "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Exit Sub
            End If
        End If
        ' The lines are staged before numbering and the duplicate check, so they are in place when
        ' the save procedure runs.
        If Not SaveDetail() Then Exit Sub
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            Exit Sub
        End If
        ' The status is captured first because LockEdit sets it back to view, and the audit entry
        ' needs to know whether this was an add or an edit.
        Dim LastStatus As Byte = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(LastStatus = 2, "Add", "Edit"), txtDocumentID.Text, 0D)
        End If
    End Sub

    Private Function AutoID() As Boolean
        ' Without automatic numbering, the typed number must pass the required-field check.
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(txtDocumentID, Status, "")
        ' An edited document keeps its existing number.
        If Status = 3 Then Return True
        Dim _Automatic As New JS_Automatic
        With _Automatic
            .BranchID = cmbBranchID.Text : .iData = 1 : .TransID = TransID
            .ObjectID = cmbObjectID.Text : .TransDate = cldDocumentDate.Value
            If .CreateID Then
                ' The generated text is kept in Tag and sent to the save procedure as
                ' @AutomaticText.
                txtDocumentID.Text = .DocumentID : txtDocumentID.Tag = .AutomaticText
                Return True
            End If
        End With
        ' When generation fails, the number and its text are cleared and the save stops.
        txtDocumentID.Text = "" : txtDocumentID.Tag = ""
        Return False
    End Function

    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' In view mode the button opens the renumbering dialog. In Add mode it generates a new
        ' number.
        If Status = 1 Then
            With New JS_frmEntryIDChange
                .TransID = TransID : .TransName = Me.Text : .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text : .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            AutoID()
        End If
    End Sub

    Private Function Save() As Boolean
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            ' The header save runs inside one transaction, which is rolled back on any error.
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = tran
                .CommandType = CommandType.StoredProcedure
                .CommandText = SPName & "_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' @iSave is the status, 2 for add and 3 for edit. @SessionID points the procedure
                ' at the lines staged by SaveDetail.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            ' The binding edit is ended only after the commit, so a failed save leaves the row in
            ' edit.
            bds.EndEdit()
            Return True
        Catch ex As Exception
            Try
                ' A failing rollback is ignored, so the original error message is the one shown.
                tran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return False
    End Function

    ''' <summary>Stages every line (RowID, iRow and the DetailFields columns) under RowID for SPName_Save.</summary>
    Private Function SaveDetail() As Boolean
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim da As New SqlDataAdapter
        Try
            For i As Integer = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(i).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added, so every line is sent and the staged set is
                ' complete, not just the edited rows.
                If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()
                ' iRow follows the row's position in _dtD, counting deleted rows. For rows A, a
                ' deleted row and B, A gets 1 and B gets 3.
                _dtD.Rows(i)("iRow") = i + 1
            Next
            cnn.Open()
            da.InsertCommand = New SqlCommand(SPName & "DetailTmp_Save", cnn)
            With da.InsertCommand
                .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                ' The line's RowID is sent as @SRowID, followed by each DetailFields column with a
                ' type taken from _dtD.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                For Each f As String In DetailFields
                    ' Each DetailFields name must be a column of _dtD. A missing one fails here,
                    ' and the error is shown with False returned.
                    .Parameters.Add("@" & f, DbTypeOf(_dtD.Columns(f).DataType), 0, f)
                Next
                .Parameters.Add("@iRow", SqlDbType.Int, 0, "iRow")
                ' @SessionID is a fixed value, the same for every staged row.
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Modified rows go through the same staging procedure as added ones.
            da.UpdateCommand = da.InsertCommand
            ' Deleted rows are left out, so a deleted line is simply not staged.
            Dim dtChanged As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dtChanged IsNot Nothing Then da.Update(dtChanged)
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' This maps a .NET column type to the SQL parameter type. Double and Single are sent as
    ''' Decimal, and any type not listed is sent as NVarChar.
    ''' </summary>
    Private Shared Function DbTypeOf(ByVal _Type As Type) As SqlDbType
        Select Case Type.GetTypeCode(_Type)
            Case TypeCode.Boolean : Return SqlDbType.Bit
            Case TypeCode.Byte : Return SqlDbType.TinyInt
            Case TypeCode.Int16, TypeCode.Int32 : Return SqlDbType.Int
            Case TypeCode.Int64 : Return SqlDbType.BigInt
            Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single : Return SqlDbType.Decimal
            Case TypeCode.DateTime : Return SqlDbType.DateTime
            Case Else : Return SqlDbType.NVarChar
        End Select
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' RejectChanges drops any unsaved new or copied header row and restores edited values.
        ' LockEdit then returns to view status.
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The setup and numbering rules are re-read on every status change, so they take effect
        ' without reopening the form.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then
            SuperTabControl1.SelectedTabIndex = 1
            ' The rate can be changed only for a currency other than the base currency.
            nudOrglRate.Enabled = String.Compare(cmbOrglID.Text, _AP.BaseID) <> 0
        End If
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnSelect.Enabled = Not CloseButton
        ' In view mode, renumbering depends on CanEdit. In Add mode the button is always enabled,
        ' and in Edit mode it is disabled.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        ' The number cannot be typed when it is generated automatically or while editing.
        If _Trans.IsAuto OrElse Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim DocumentList As New AP_DocumentList
        ' The documents to print are collected under a new session ID.
        DocumentList.SessionID = JS_NewID()
        If SuperTabControl1.SelectedTabIndex = 1 Then
            ' The detail tab prints the open document. The list tab prints the rows whose selected
            ' cells lie in the DocumentID column.
            DocumentList.RowAdd(lblMRowID.Text)
        Else
            For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                If dgvList.Columns(dgvList.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                    DocumentList.RowAdd(dgvList.Item("MRowID", dgvList.SelectedCells(i).RowIndex).Value)
                End If
            Next
        End If
        DocumentList.Save()
        Dim Menu As New JS_MenuRun
        With Menu
            .MenuID = TransID : .SessionID = DocumentList.SessionID : .CanPrt = CanPrt : .iPri = iPri
        End With
        CZ.MenuCZ.JS_PrintCZ(Menu)
        ' The document list is deleted after printing, so the session rows do not remain.
        DocumentList.Del()
    End Sub

#End Region

End Class
