' Partial form class for selling invoices that configures the list, detail and item grids, binds
' the header controls to bds, and opens a requested record when the form is activated. Grid sets
' dgvList's base filter from _AP.OpenListID. Bind must run once, before bds is used, so that the
' controls follow the current row. On first activation, Me_Activated steps through the tab pages
' once. On every activation it then calls OpenMRowID, which searches for MenuRun.RowID only while
' MenuRun.IsThrilldown is set, and then clears that flag.
Partial Public Class SI_frmSellingInvoice
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Sets up dgvList as a read-only, searchable list whose column layout is keyed by MenuID; the
    ''' detail and item grids use MenuID with the suffixes "D" and "I".
    ''' </summary>
    Private Sub Grid()
        Dim c As New Libs.JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False

            .ReadOnly = True
            .CreatePanel()
            ' Chooses the list's default filter: "01" filters on today's date, "02" on the current
            ' period, and any other value matches DocumentID='' only.
            Select Case _AP.OpenListID
                Case "01" 'Hom nay
                    .SQLNoRow = "(G.DocumentDate=" & Libs.Funs.JS_fCDate(Today) & ")"

                Case "02" '-- Ky nay
                    ' Single quotes are doubled so the period stays one SQL string literal; for
                    ' example, a PeriodID of P'1 becomes 'P''1'.
                    .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"

                Case Else ' rong
                    .SQLNoRow = "(G.DocumentID='')"
            End Select
            ' OpenMRowID reads SQLException and prefixes it to its WHERE clause, so an empty value
            ' here leaves only the MRowID condition.
            .SQLException = ""

        End With
    End Sub
    Private Sub GridDetail()
        Dim c As New Libs.JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False


            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False

            ' With MoveNext, Enter moves to the next cell for continuous data entry.
            .EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub
    Private Sub GridItem()
        Dim c As New Libs.JS_GridCol(MenuID & "I", dgvItem)
        With dgvItem
            .AutoGenerateColumns = False

            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False

            .IsViewUM = True
            .EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .CreatePanel()
            ' These column lookups run after CreatePanel and need columns with these names to
            ' already exist on dgvItem.
            .Columns("Remarks").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .Columns("ItemName").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' Wrapped Remarks and ItemName text makes row heights grow, but only for the rows
            ' currently on screen.
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells

        End With

        ' The VATID column is used as a JS_GridColComboEx, and its choices are filtered by the
        ' condition IsOutput=1.
        Dim c2 As Libs.JS_GridColComboEx = dgvItem.Columns("VATID")
        Libs.ComboCF.JS_sCFVATList(c2, "(IsOutput=1)", True)

    End Sub
    Private Sub Bind()


        ' Every binding passes True for formattingEnabled, so values are formatted and parsed
        ' between the column type and the control property. A second call to Bind would add a
        ' duplicate binding for the same property, which WinForms rejects.
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        ' Date pickers bind Value rather than Text, so the column's date value is used directly.
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        cldDebtDate.DataBindings.Add(New Binding("Value", bds, "DebtDate", True))

        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))

        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbInvObjectID.DataBindings.Add(New Binding("Text", bds, "InvObjectID", True))
        nudiData.DataBindings.Add(New Binding("Text", bds, "iData", True))
        nudiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))

        cmbOrglID.DataBindings.Add(New Binding("Text", bds, "OrglID", True))
        nudOrglRate.DataBindings.Add(New Binding("Value", bds, "OrglRate", True))
        cmbDebtAcctID.DataBindings.Add(New Binding("Text", bds, "DebtAcctID", True))
        cmbVATAcctID.DataBindings.Add(New Binding("Text", bds, "VATAcctID", True))
        cmbJobID.DataBindings.Add(New Binding("Text", bds, "JobID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))


        'Hoa don
        txtInvForm.DataBindings.Add(New Binding("Text", bds, "InvForm", True))
        txtInvCode.DataBindings.Add(New Binding("Text", bds, "InvCode", True))
        txtInvSeri.DataBindings.Add(New Binding("Text", bds, "InvSeri", True))
        txtInvNo.DataBindings.Add(New Binding("Text", bds, "InvNo", True))
        nudInvValue.DataBindings.Add(New Binding("Value", bds, "InvValue", True))
        cldInvDate.DataBindings.Add(New Binding("Value", bds, "InvDate", True))
        txtInvName.DataBindings.Add(New Binding("Text", bds, "InvName", True))
        txtInvAddress.DataBindings.Add(New Binding("Text", bds, "InvAddress", True))
        txtTaxCode.DataBindings.Add(New Binding("Text", bds, "TaxCode", True))
        txtInvBuyer.DataBindings.Add(New Binding("Text", bds, "InvBuyer", True))
        txtInvRemarks.DataBindings.Add(New Binding("Text", bds, "InvRemarks", True))
        txtInvMode.DataBindings.Add(New Binding("Text", bds, "InvMode", True))

        'Phieu HQ
        cmbCusNationID.DataBindings.Add(New Binding("Text", bds, "CusNationID", True))
        txtCusNumber.DataBindings.Add(New Binding("Text", bds, "CusNumber", True))
        cldCusDate.DataBindings.Add(New Binding("Text", bds, "CusDate", True))
        txtCusContract.DataBindings.Add(New Binding("Text", bds, "CusContract", True))
        txtCusItem.DataBindings.Add(New Binding("Text", bds, "CusItem", True))
        txtCusTruck.DataBindings.Add(New Binding("Text", bds, "CusTruck", True))


        ' EOTab 2
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    Private Sub LockEdit()
        ' Status 1 is set when bds holds at least one row, and 0 when it is empty.
        If bds.Count > 0 Then
            Me.JS_ActionBar1.Status = 1
        Else
            Me.JS_ActionBar1.Status = 0
        End If
    End Sub
    Private Sub Me_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' The tab-switching sequence runs only on the first activation; _ControlCreated keeps
        ' later activations from resetting the tabs the user selected.
        If _ControlCreated = False Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 2 ' tao truoc de khong bi loi
            '====================================
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        ' This runs on every activation, but OpenMRowID does nothing unless a drill-down request
        ' is pending.
        Call OpenMRowID()
    End Sub
    Private Sub OpenMRowID()
        '-- Thay menurun -> break
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub

        '-- Break event
        MenuRun.IsThrilldown = False
        dgvList.FindClear()

        Dim ws As String
        ws = dgvList.SQLException

        ' With an empty SQLException and a RowID of A1, the result is " WHERE (G.MRowID='A1')". A
        ' non-empty SQLException is joined to the MRowID condition with AND.
        If ws.Equals("") Then
            ws = " WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        Else
            ws = " WHERE " & ws & " AND (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If

        Call Find(ws, "")
        ' After the search, the form switches to the second tab of SuperTabControl1.
        SuperTabControl1.SelectedTabIndex = 1

    End Sub
End Class
