' Shows a list of documents and the journal entry detail of the selected one. On load it sets up
' both grids, fills the list by document ID and then binds a label to the list's MRowID column.
' Each change of that label's text reloads the detail grid, so moving through the list keeps the
' details in step. The Run button refills the list by date range and option value through one of
' two stored procedures, and double-clicking a row passes its MRowID to JS_TransOpen.
Imports Cyvotor.Libs

Public Class GJ_frmDocumentList
    Dim _dtList As New DataTable
    Dim _dtDetail As New DataTable
    Dim bds As New BindingSource

    Private Sub optiData_Click(sender As Object, e As EventArgs) Handles optiData2.Click, optiData0.Click, optiData1.Click
        pnlValue.Value = sender.Value : sender.Checked = True
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        Grid()
        GridDetail()
        DataFind()
        ' Bind runs after DataFind, so the label is bound once bds already holds a table with the
        ' MRowID column.
        Bind()
    End Sub
    Private Sub Grid()
        Dim Col As New JS_GridCol("GJ", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .ReadOnly = True
        End With
        JS_Fillter1.DataGrid = dgvList
        JS_Fillter1.BindSource = bds
    End Sub
    Private Sub GridDetail()
        Dim Col As New JS_GridCol("GJD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .EnterMode = JS_Grid.EnterModeValue.None
            .CreatePanel()
        End With
    End Sub
    Private Sub Bind()
        ' When the current row of bds changes, the label text changes and lblMRowID_TextChanged
        ' loads that row's detail.
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
    End Sub

    ''' <summary>
    ''' DataOffset and DataFillter send the same four parameters and differ only in the stored
    ''' procedure called, and each replaces _dtList under bds.
    ''' </summary>
    Private Sub DataOffset()
        Dim Key(3) As String, Value(3) As Object
        Key(0) = "@Date1" : Value(0) = AP_PeriodDate1.Date1
        Key(1) = "@Date2" : Value(1) = AP_PeriodDate1.Date2
        Key(2) = "@iData" : Value(2) = pnlValue.Value
        Key(3) = "@UserID" : Value(3) = Libs.Common.JS_UserID
        _dtList = Libs.Data.JS_fReturnDataTable("GJ_spDocumentList_Offset", Key, Value, True)
        bds.DataSource = _dtList
        dgvList.DataSource = bds
    End Sub
    Private Sub DataFillter()
        Dim Key(3) As String, Value(3) As Object
        Key(0) = "@Date1" : Value(0) = AP_PeriodDate1.Date1
        Key(1) = "@Date2" : Value(1) = AP_PeriodDate1.Date2
        Key(2) = "@iData" : Value(2) = pnlValue.Value
        Key(3) = "@UserID" : Value(3) = Libs.Common.JS_UserID
        _dtList = Libs.Data.JS_fReturnDataTable("GJ_spDocumentList_Fillter", Key, Value, True)
        bds.DataSource = _dtList
        dgvList.DataSource = bds
    End Sub
    Private Sub DataFind()
        ' A typed * is turned into %, so "AB*" is sent as "AB%".
        Dim DocumentID As String = Libs.Funs.JS_fIsNull(Replace(txtDocumentID.Text.ToString, "*", "%"), "")
        Dim Key(1) As String, Value(1) As Object
        Key(0) = "@DocumentID" : Value(0) = DocumentID
        Key(1) = "@UserID" : Value(1) = Libs.Common.JS_UserID
        _dtList = Libs.Data.JS_fReturnDataTable("GJ_spDocumentList_Find", Key, Value, True)
        bds.DataSource = _dtList
        dgvList.DataSource = bds
    End Sub
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtDetail = Libs.Data.JS_fReturnDataTable("GJ_spJournalEntryDetail_Load", {"@MRowID"}, {_MRowID}, True)
        dgvDetail.DataSource = _dtDetail
    End Sub

    Private Sub lblMRowID_TextChanged(sender As Object, e As EventArgs) Handles lblMRowID.TextChanged
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        If chkIsNotOffset.Checked Then DataOffset() Else DataFillter()
    End Sub
    Private Sub txtDocumentID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDocumentID.KeyDown
        ' KeyData includes modifier keys, so only Enter without Shift, Ctrl or Alt runs the
        ' search.
        If e.KeyData = Keys.Enter Then DataFind()
    End Sub
    Private Sub dgvList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvList.CellDoubleClick
        ' A click on the column header gives RowIndex -1, which has no row to open.
        If e.RowIndex < 0 Then Exit Sub
        Dim MenuRun As New JS_MenuRun
        With MenuRun
            .IsThrilldown = True
            .EntryID = dgvList("MRowID", e.RowIndex).Value
            .RowID = dgvList("MRowID", e.RowIndex).Value
        End With
        ALL.MenuAll.JS_TransOpen(MenuRun)
    End Sub

End Class
