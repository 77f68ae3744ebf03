Imports Cyvotor.Libs

''' <summary>
''' Captions of every report layout (AP_tblFastReportLang). btnLang reads the text boxes of each
''' layout in AP_tblFastReportList through LangFR.FR_LangSave; TextVN and TextEG are edited in the
''' grid and saved by btnSave, and LangFR.FR_LangLoad puts them on the report when it is printed.
''' </summary>
Public Class FR_frmLangAll
    ''' <summary>
    ''' This table's change tracking is what btnSave uses to find the rows that were edited.
    ''' </summary>
    Private _dtList As New DataTable

    Private Sub LoadList()
        _dtList = JS_fReturnDataTable("SELECT FRRowID, ReportName, TextBoxName, TextBoxText, TextVN, TextEG FROM AP_tblFastReportLang ORDER BY ReportName, TextBoxName", False)
        dgvList.DataSource = _dtList
        For Each col As DataGridViewColumn In dgvList.Columns
            ' Only TextVN and TextEG can be edited; every other column is read-only.
            col.ReadOnly = Not (col.Name = "TextVN" OrElse col.Name = "TextEG")
        Next
        ' FRRowID is hidden but stays in _dtList, because btnSave needs it as part of the UPDATE
        ' key.
        dgvList.Columns("FRRowID").Visible = False
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadList()
    End Sub

    Private Sub btnLang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLang.Click
        Dim dt As DataTable = JS_fReturnDataTable("SELECT RowID FROM AP_tblFastReportList", False)
        For Each dr As DataRow In dt.Rows
            ' PrintFR gets only the layout's RowID and an empty JS_MenuRun, and LoadInfo supplies
            ' the ReportFile and ReportName used below.
            Dim oFR As New PrintFR With {.FR = New JS_MenuRun, .RowID = dr("RowID").ToString}
            oFR.LoadInfo()
            ' Layouts whose report file is missing are skipped.
            If Not JS_fFileExists(oFR.ReportFile) Then Continue For
            Dim oLang As New LangFR With {.FRRowID = oFR.RowID, .ReportFile = oFR.ReportFile, .ReportName = oFR.ReportName}
            oLang.FR_LangSave()
        Next
        ' Reloads the grid so that newly read captions appear.
        LoadList()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        dgvList.EndEdit()
        ' Commits both the grid edit and the binding edit, so the last typed value is in _dtList
        ' before GetChanges runs.
        Me.BindingContext(_dtList).EndCurrentEdit()
        Dim dtChanged As DataTable = _dtList.GetChanges(DataRowState.Modified)
        ' GetChanges returns Nothing when no row was modified, and then nothing is sent.
        If dtChanged Is Nothing Then Exit Sub
        Dim sSQL As String = "UPDATE AP_tblFastReportLang SET TextVN=@TextVN, TextEG=@TextEG WHERE (FRRowID=@FRRowID) AND (TextBoxName=@TextBoxName)"
        For Each dr As DataRow In dtChanged.Rows
            ' Stops at the first failed update; AcceptChanges is then skipped, so every row stays
            ' Modified and is sent again on the next save.
            If Not JS_fExecuteNonQuery(sSQL, {"@TextVN", "@TextEG", "@FRRowID", "@TextBoxName"}, {dr("TextVN"), dr("TextEG"), dr("FRRowID"), dr("TextBoxName")}, False) Then Exit Sub
        Next
        ' Clears the Modified state so the next save sends only later edits.
        _dtList.AcceptChanges()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
