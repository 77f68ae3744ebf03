' Shows a pick list of purchasing documents for one vendor, organisation and invoice object, so
' the user can tick documents and hand their MRowIDs back to the caller. The caller must set
' VenObjectID, OrglID, InvObjectID, IsImport and PIList before showing the form, because Load
' builds the grid filter from them and Selected writes into PIList. Pressing the grid's search
' runs Find, which saves a session and refills one shared table behind a BindingSource. The bound
' text boxes follow the current row, and the change of txtMRowID reloads the detail grid. Edit
' copies the ticked rows and closes the form with OK.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL

Public Class PI_frmPurchasingInvoicePI
    Inherits JS_Form
    Private _dtList As New DataTable
    Private bds As New BindingSource

    Public Property VenObjectID As String
    Public Property InvObjectID As String
    Public Property OrglID As String
    Public Property IsImport As Boolean
    Public Property PIList As AP_DocumentList

    Public ReadOnly Property RowSelected() As DataRow
        Get
            ' Returns Nothing when the list is empty or when no row matches the MRowID shown in
            ' the bound text box; otherwise it returns the current row.
            If _dtList.Rows.Count <= 0 Then Return Nothing
            ' 2.2.2. Lay Index cua Row dang Selected
            If dgvList.CurrentCell Is Nothing Then dgvList.CurrentCell = dgvList(0, 0)
            Dim nRow As Integer = JS_fFindInTable(_dtList, "MRowID", txtMRowID.Text)
            If nRow < 0 Then Return Nothing
            Return _dtList.Rows(nRow)
        End Get
    End Property

#Region "Grid"
    Private Sub Grid()
        Dim _JSGridCol As New JS_GridCol("PI", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = False

            .Columns("Selected").Visible = True

            ' Create Panel Grid
            .CreatePanel()

            ' _JSPanel.Checked
            .CreateCheck("Selected")

            ' The fixed filter is joined to the user's search. Each value has its single quotes
            ' doubled so that it stays inside its quoted literal; for example, A'B becomes A''B.
            .SQLException = "(G.iApp>=1) AND (P.IsHadVP=0) AND (P.IsNoneVAT=1) AND (G.iData>0)" & _
                " AND (P.IsImport=" & JS_fC01(IsImport) & ")" & _
                " AND (G.ObjectID='" & Replace(VenObjectID, "'", "''") & "')" & _
                " AND (G.OrglID='" & Replace(OrglID, "'", "''") & "')" & _
                " AND (P.InvObjectID='" & Replace(InvObjectID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridDetail()
        Dim _JSGridCol As New JS_GridCol("PIVPD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True

            .IsViewUM = True

            ' Create Panel Grid
            .CreatePanel()

        End With
    End Sub
#End Region

    Private Sub Bind()
        'Master Doc
        txtMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        nudiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        txtCreatorID.DataBindings.Add(New Binding("Text", bds, "CreatorID", True))
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        ' 1. Luu vao Session
        Dim _JSSession As New JS_Session
        With _JSSession
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            ' If the session cannot be saved, the search stops and the grid keeps its previous
            ' rows.
            If Not .Save12() Then Exit Sub
        End With

        ' 2. Xu ly nhieu TH
        Dim cParaList() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim cVarList() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        ' The stored procedure receives the same RowID that was saved as the session, together
        ' with both WHERE fragments. Its result replaces the table that RowSelected and Selected
        ' read.
        _dtList = JS_fReturnDataTable("PI_spPurchasingItem_Find", cParaList, cVarList, True)

        ' Hien thi len Luoi
        bds.DataSource = _dtList
        dgvList.DataSource = bds
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' 1. Khai bao gia tri mac dinh
        CanEdit = True

        ' 2. Load Cau truc List
        Grid()

        ' 3.1 Grid
        GridDetail()

        ' 3.2. Find Grid
        dgvList.Find()

        '4. Bind
        Bind()

        ' Sua doi cau truc
        Status = 1 'Init

        ' 99.Ket thuc
        dgvList.Columns("Selected").Visible = True
    End Sub

    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles nudiStatus.ValueChanged
        ' Turns the numeric status into its display name from the iPIStatus system list.
        txtiStatusName.Text = JS_fSystemListGet("iPIStatus", nudiStatus.Value.ToString())
    End Sub


    ' Edit
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) _
    Handles JS_ActionBar1.EditClick
        If Not Selected() Then Exit Sub
        ' Setting DialogResult closes the modal form, and the caller then reads PIList.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Function Selected() As Boolean
        ' 1. Copy list to PIList
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        _dtList.AcceptChanges()

        PIList.SessionID = RowID
        With dgvList
            ' Adds the MRowID of each grid row whose Selected cell is true. All rows share the
            ' session RowID.
            For i As Integer = 0 To .RowCount - 1
                If CBool(dgvList("Selected", i).Value) Then
                    PIList.RowAdd(CStr(dgvList("MRowID", i).Value))
                End If
            Next i
        End With

        Return True
    End Function

    Private Sub LoadDetail(ByVal _MRowID As String)
        ' Load Detail
        Dim Data1 As New DataTable
        Data1 = JS_fReturnDataTable("PI_spPurchasingItemDetail_Load", _
            New String() {"@MRowID", "@TransID"}, New Object() {_MRowID, "PI"}, True)
        dgvDetail.DataSource = Data1
    End Sub

    Private Sub txtMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtMRowID.TextChanged
        ' txtMRowID is bound to the current row, so moving the selection reloads the detail grid
        ' for that document.
        LoadDetail(txtMRowID.Text)
    End Sub

End Class
