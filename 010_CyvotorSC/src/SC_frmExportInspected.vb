' Looks up a document by the code typed into txtBacode, shows its header fields, item lines and
' inspection log, and lets the user confirm the document or withdraw that confirmation. Load
' builds both grids, runs FindID with an empty ID, and only then adds the data bindings, so they
' attach to the BindSource filled by that first load. FindID drives each refresh: it loads the
' master row, moves to it, and DetailLoad then reloads the items, status label, log and button
' state in that order. Confirm and cancel each save a log record and reload through FindID, so the
' screen shows the saved state.
Imports Cyvotor.Libs
Public Class SC_frmExportInspected
    ''' <summary>
    ''' Holds the master record and its BindSource; the header bindings and the MRowID used by the
    ''' detail, log and saves all read from it.
    ''' </summary>
    Private _List As New SC_clsImportExport
    ''' <summary>
    ''' Reused across lookups; DetailLoad points its Master at _List before each load.
    ''' </summary>
    Private _Detail As New SC_clsImportExportDetail
    ''' <summary>
    ''' Set on the first Activated so the tab switching there runs once per form instance.
    ''' </summary>
    Private _ControlCreated As Boolean
#Region "Create Control Value"
    Private Sub GridItem()
        dgvItem.Dock = DockStyle.Fill

        With New Libs.JS_GridCol("SCIE", dgvItem)
            With dgvItem
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .IsUseSearchBar = False
                .IsUseSummaryBar = True
                .ReadOnly = True

                .CreatePanel()
            End With
        End With
    End Sub

    Private Sub Grid()
        ' Unlike the item grid, the log grid gets no docking, bar settings or CreatePanel call.
        With New Libs.JS_GridCol("SCLOG", dgvLog)
            With dgvLog
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .ReadOnly = True
            End With
        End With
    End Sub

    ''' <summary>
    ''' Called once from Load; adding a second binding for the same control property raises an error
    ''' in WinForms.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "MRowID", True))
        txtBranchID.DataBindings.Add(New Binding("Text", _List.BindSource, "BranchID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", _List.BindSource, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", _List.BindSource, "DocumentDate", True))
        txtObjectID.DataBindings.Add(New Binding("Text", _List.BindSource, "ObjectID", True))
        txtObjectName.DataBindings.Add(New Binding("Text", _List.BindSource, "ObjectName", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoEG", True))
        chkIsInspected.DataBindings.Add(New Binding("Checked", _List.BindSource, "IsInspected", True))
    End Sub

#End Region
    Private Sub FindID(ByVal _GJID As String)
        _List.IsImport = False
        _List.DataLoad(_GJID)
        If _List.DataList.Rows.Count > 0 Then
            ' Stepping through -1 before 0 makes the move to row 0 a position change even when the
            ' previous load also sat at 0.
            _List.BindSource.Position = -1
            _List.BindSource.Position = 0
        End If
        ' Runs even when no row was found, so the grids, status and buttons reflect the empty
        ' result.
        DetailLoad()
    End Sub

    Private Sub DetailLoad()
        _Detail.Master = _List
        _Detail.DataLoad()
        dgvItem.DataSource = _Detail.DataList

        StatusText()
        LogLoad()
        LockedEdit()
    End Sub

    Private Sub LogLoad()
        With New SC_clsInspectedLog
            ' A new log object is built on each call and keyed by the current MRowID.
            .MRowID = _List.MRowID

            .DataLoad()
            dgvLog.DataSource = .DataList
        End With
    End Sub
    Private Sub LockedEdit()
        ' An empty MRowID means no document is loaded, as after the startup FindID(""), so both
        ' actions are disabled.
        If _List.MRowID.Equals("") Then
            btnOK.Enabled = False
            btnCancel.Enabled = False
            Exit Sub
        End If

        ' Only one action is available at a time: an unchecked IsInspected enables OK, a checked
        ' one enables Cancel.
        btnOK.Enabled = CBool(Not chkIsInspected.Checked)
        btnCancel.Enabled = chkIsInspected.Checked

    End Sub
#Region "Form Event"
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Switching to tab 1 and back to 0 happens only on the first activation; the barcode box
        ' is focused on every activation.
        If Not _ControlCreated Then
            sptCommon.SelectedTabIndex = 1
            sptItem.SelectedTabIndex = 0
            sptCommon.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        txtBacode.Focus()
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        GridItem()
        FindID("")
        Bind()
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.F2) Then
            txtBacode.Focus()
        End If
    End Sub
#End Region

    Private Sub txtBacode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBacode.GotFocus
        txtBacode.SelectAll()
    End Sub
    Private Sub txtBacode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBacode.Validated
        ' An empty box skips the lookup, leaving the previously loaded document on screen.
        If txtBacode.Text.Equals("") Then
            Exit Sub
        End If
        FindID(txtBacode.Text)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With New SC_clsInspectedLog
            .MRowID = _List.MRowID
            .UserID = JS_UserID
            ' 1 records a confirmation; btnCancel_Click saves the same record with 0.
            .IsInSpected = 1
            .Remarks = ""
            If .Save Then
                ' Reloads by the bound document ID rather than the barcode text, so the refresh
                ' targets the document that was just saved.
                FindID(txtDocumentID.Text)

                JS_sShowAlert("Đã xác nhận", "Thông báo")
            End If
        End With
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clicking Cancel in the prompt leaves the confirmation unchanged and saves nothing.
        If JS_fMsgBox("Anh/Chị có muốn HỦY xác nhận Ra/Vào cổng cho Phiếu này không?", MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Question, JS_Enum.JS_MsgButton.Both) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        With New SC_clsInspectedLog
            .MRowID = _List.MRowID
            .UserID = JS_UserID
            .IsInSpected = 0
            .Remarks = ""
            If .Save Then
                FindID(txtDocumentID.Text)
                JS_sShowAlert("Đã Hủy xác nhận", "Thông báo")
            End If
        End With
    End Sub

    Private Sub StatusText()
        Select Case _List.IsInSpected
            Case 1
                lblInspected.Text = "ĐÃ XÁC NHẬN"
                lblInspected.ForeColor = Color.Blue
            Case 0
                lblInspected.Text = "CHƯA XÁC NHẬN"
                lblInspected.ForeColor = Color.Red
            ' Any value other than 0 or 1 lands here: with an empty barcode box the label is
            ' cleared, otherwise it reports the typed code as not found.
            Case Else
                If txtBacode.Text.Equals("") Then
                    lblInspected.Text = ""
                Else
                    lblInspected.Text = "Không tìm thấy Phiếu: " & txtBacode.Text
                    lblInspected.ForeColor = Color.Red
                End If

        End Select
    End Sub

    Private Sub dgvLog_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles dgvLog.RowPrePaint
        ' Rows whose IsLocked value gives 1 through JS_fC01 are painted light gray; other rows
        ' keep their default style.
        If JS_fC01(dgvLog.Item("IsLocked", e.RowIndex).Value) = 1 Then
            dgvLog.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
        End If

    End Sub
End Class
