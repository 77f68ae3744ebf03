' Scanning form that looks up an import/export document by code and shows its header, detail
' lines, inspection status and inspection log. Entering a code runs FindID, which loads the master
' record into _List. DetailLoad then fills the item grid and status label, loads the log and sets
' the buttons. OK and Cancel each save a log entry with IsInSpected set to 1 or 0. After a
' successful save they reload the same document, so every panel refreshes.
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs


Public Class SC_frmImportInspected
    Inherits JS_Form
    ''' <summary>
    ''' _List holds the master record and binding source used by Bind, FindID, LogLoad and
    ''' LockedEdit; _Detail reads its rows through its Master set to _List.
    ''' </summary>
    Dim _List As SC_clsImportExport = New SC_clsImportExport
    Dim _Detail As SC_clsImportExportDetail = New SC_clsImportExportDetail
    ''' <summary>
    ''' Ensures the tab switching in Me_Activated runs only on the first activation.
    ''' </summary>
    Dim _ControlCreated As Boolean

#Region "Method"
    Private Sub GridItem()
        dgvItem.Dock = DockStyle.Fill
        Dim mProperty As JS_GridCol = New JS_GridCol("SCIE", dgvItem)
        With dgvItem
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
        End With
    End Sub
    Private Sub Grid()
        Dim mProperty As JS_GridCol = New JS_GridCol("SCLOG", dgvLog)
        With dgvLog
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub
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

    ''' <summary>
    ''' IsImport is set before DataLoad on every lookup.
    ''' </summary>
    Private Sub FindID(ByVal _GJID As String)
        _List.IsImport = True : _List.DataLoad(_GJID)
        ' In a single-line If, both position assignments run only when rows exist; DetailLoad
        ' still runs on an empty result so detail, status, log and buttons reflect the miss.
        If _List.DataList.Rows.Count > 0 Then _List.BindSource.Position = -1 : _List.BindSource.Position = 0
        DetailLoad()
    End Sub
    Private Sub DetailLoad()
        _Detail.Master = _List : _Detail.DataLoad()
        ' StatusText, LogLoad and LockedEdit all read the freshly loaded _List, so they must
        ' follow DataLoad.
        dgvItem.DataSource = _Detail.DataList : StatusText() : LogLoad() : LockedEdit()
    End Sub
    Private Sub LogLoad()
        Dim _Log As SC_clsInspectedLog = New SC_clsInspectedLog
        _Log.MRowID = _List.MRowID : _Log.DataLoad()
        dgvLog.DataSource = _Log.DataList
    End Sub
    ''' <summary>
    ''' An empty MRowID disables both buttons; otherwise exactly one is enabled: OK while not
    ''' inspected, Cancel once inspected.
    ''' </summary>
    Private Sub LockedEdit()
        If _List.MRowID.Equals("") Then
            btnOK.Enabled = False : btnCancel.Enabled = False
        Else
            btnOK.Enabled = Not chkIsInspected.Checked : btnCancel.Enabled = chkIsInspected.Checked
        End If
    End Sub
#End Region

#Region "Handles"
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not _ControlCreated Then
            ' Selects tab 1 and then tab 0 of sptCommon, so the form still opens on its first tab.
            sptCommon.SelectedTabIndex = 1 : sptItem.SelectedTabIndex = 0 : sptCommon.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        txtBacode.Focus()
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Grids are configured before FindID("") assigns their data sources, and Bind runs after
        ' that first load.
        Grid() : GridItem() : FindID("") : Bind()
    End Sub
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then txtBacode.Focus()
    End Sub

    Private Sub txtBacode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBacode.GotFocus
        txtBacode.SelectAll()
    End Sub
    Private Sub txtBacode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBacode.Validated
        ' An empty code exits without reloading, so the previously shown document stays on screen.
        If txtBacode.Text.Equals("") Then Exit Sub Else FindID(CType(txtBacode.Text, String))
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim _Log As SC_clsInspectedLog = New SC_clsInspectedLog
        With _Log
            .MRowID = _List.MRowID : .UserID = JS_UserID : .IsInSpected = 1 : .Remarks = ""
            ' The colon keeps FindID and the alert inside the If, so both run only when Save
            ' returns True; reloading by txtDocumentID refreshes status, log and buttons.
            If .Save Then FindID(txtDocumentID.Text) : JS_sShowAlert("Đã xác nhận", "Thông báo")
        End With
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Choosing Cancel in the confirmation box leaves the record untouched.
        If JS_fMsgBox("Anh/Chị có muốn HỦY xác nhận Ra/Vào cổng cho Phiếu này khôn?", MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Question, JS_Enum.JS_MsgButton.Both) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim _Log As SC_clsInspectedLog = New SC_clsInspectedLog
        With _Log
            ' Same flow as btnOK_Click but records IsInSpected = 0 to revoke the confirmation.
            .MRowID = _List.MRowID : .UserID = JS_UserID : .IsInSpected = 0 : .Remarks = ""
            If .Save Then FindID(txtDocumentID.Text) : JS_sShowAlert("Đã Hủy xác nhận", "Thông báo")
        End With
    End Sub
#End Region

    ''' <summary>
    ''' 1 shows blue text and 0 shows red text; any other value gives a blank label when the code
    ''' box is empty, otherwise a red not-found message with the entered code.
    ''' </summary>
    Private Sub StatusText()
        Select Case _List.IsInSpected
            Case 1
                lblInspected.Text = "ĐÃ XÁC NHẬN"
                lblInspected.ForeColor = Color.Blue
            Case 0
                lblInspected.Text = "CHƯA XÁC NHẬN"
                lblInspected.ForeColor = Color.Red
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
        ' Log rows whose IsLocked value converts through JS_fC01 to 1 are painted light gray.
        If JS_fC01(dgvLog.Item("IsLocked", e.RowIndex).Value) = 1 Then dgvLog.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
    End Sub
End Class
