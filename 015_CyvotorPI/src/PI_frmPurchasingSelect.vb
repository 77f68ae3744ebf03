Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL

''' <summary>
''' Pick list of purchasing documents (quotations, requests, orders) for an entry form, on the pattern of
''' PI_frmPurchasingInvoicePI: the ticked documents (or the current one when none is ticked) are saved as an
''' AP_DocumentList under RowID, which the caller hands to its "Detail_..." procedure; RowSelected is the
''' current document row. Each dialog sets GridID (grid layout), FindSP and DetailSP.
''' </summary>
Public Class PI_frmPurchasingSelect
    Private _dtList As New DataTable
    Private WithEvents bds As New BindingSource
    Protected GridID As String = ""
    Protected FindSP As String = ""
    Protected DetailSP As String = ""

    ''' <summary>Filters set by the caller before the form loads; an empty value does not filter.</summary>
    Public Property VenObjectID As String = ""
    Public Property OrglID As String = ""

    Public ReadOnly Property RowSelected() As DataRow
        Get
            If bds.Position < 0 OrElse _dtList.Rows.Count <= 0 Then Return Nothing
            Return CType(bds.Current, DataRowView).Row
        End Get
    End Property

    Private Sub Grid()
        Dim _JSGridCol As New JS_GridCol(GridID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = False
            .Columns("Selected").Visible = True
            .CreatePanel()
            .CreateCheck("Selected")
            .SQLException = "(P.iApp>=1)"
            If Not VenObjectID.Equals("") Then .SQLException &= " AND (P.VenObjectID='" & Replace(VenObjectID, "'", "''") & "')"
            If Not OrglID.Equals("") Then .SQLException &= " AND (P.OrglID='" & Replace(OrglID, "'", "''") & "')"
        End With
        Dim _JSGridColD As New JS_GridCol(GridID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .IsViewUM = True
            .CreatePanel()
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CanEdit = True
        Grid()
        dgvList.Find()
        Status = 1
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Dim _JSSession As New JS_Session
        With _JSSession
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        _dtList = JS_fReturnDataTable(FindSP, New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}, _
                                      New Object() {RowID, dgvList.SQLWhere, "", JS_OutputName}, True)
        bds.DataSource = _dtList
        dgvList.DataSource = bds
    End Sub

    Private Sub bds_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bds.PositionChanged
        Dim _Row As DataRow = RowSelected
        If _Row Is Nothing Then Exit Sub
        dgvDetail.DataSource = JS_fReturnDataTable(DetailSP, New String() {"@MRowID", "@TransID"}, New Object() {_Row("MRowID"), GridID}, True)
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        If RowSelected Is Nothing Then Exit Sub
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        RowID = JS_NewID()
        Dim _List As New AP_DocumentList
        Dim _Count As Integer = 0
        _List.SessionID = RowID
        For i As Integer = 0 To dgvList.RowCount - 1
            If CBool(JS_fIsNull(dgvList("Selected", i).Value, False)) Then _List.RowAdd(CStr(dgvList("MRowID", i).Value)) : _Count += 1
        Next
        ' With nothing ticked, the current document is the one taken.
        If _Count = 0 Then _List.RowAdd(CStr(RowSelected("MRowID")))
        If Not _List.Save() Then Exit Sub
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
