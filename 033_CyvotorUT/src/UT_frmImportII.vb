Imports Cyvotor.Libs

''' <summary>
''' Imports stock receipts from Excel, as UT_frmImportPI does purchases: JS_frmImport loads the sheet,
''' UT_spImport{ImportID}_Load returns the documents (IsDetail 0) and their lines (IsDetail 1),
''' UT_spImport{ImportID}_Dup lists documents already stored and UT_spImport{ImportID}_Save posts
''' them with the chosen profile. UT_frmImportIE, UT_frmImportIT and UT_frmImportPN are this screen
''' for stock issues, transfers and production norms.
''' </summary>
Public Class UT_frmImportII
    ''' <summary>
    ''' ImportID picks the UT_spImport{ImportID}_Load, _Dup and _Save procedures and the profile
    ''' list; a subclass sets it in its constructor, which runs before Me_Load reads it.
    ''' </summary>
    Protected ImportID As String = "II"
    Protected DocName As String = "Phiếu nhập kho"
    ''' <summary>
    ''' Keeps the tab switch in Me_Activated to the first activation, since the form is activated
    ''' again each time it regains focus.
    ''' </summary>
    Private _IsLoaded As Boolean = False
    Private _dtList As New DataTable
    Private _dtDetail As New DataTable

    Private Sub Grid()
        ' The document grid takes its column layout from MenuID and the line grid from MenuID &
        ' "D", so each import screen has its own pair of layouts.
        Dim dgvCol As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .ReadOnly = True
        End With
    End Sub

    Private Sub GridDetail()
        Dim dgvCol As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not _IsLoaded Then
            ' On first activation only, the item tab is visited before settling on the document tab.
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl1.SelectedTabIndex = 0
            _IsLoaded = True
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        GridDetail()

        CanAdd = True
        CanEdit = True
        Status = 0

        ' Setting Value to 1 raises ValueChanged, which fills in the data layer name.
        With nudiData
            .Minimum = 0
            .Maximum = 2
            .Value = 1
        End With
        ' Date range defaults to the first of the current month through today; Save passes both
        ' values as @Date1 and @Date2.
        cldDate1.Value = New Date(Today.Year, Today.Month, 1)
        cldDate2.Value = Today
        ComboAP.JS_sAPProfileList(cmbProfileID, ImportID)
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Using frm As New JS_frmImport(MenuID)
        ' Excel reloads the grids only after OK; cancelling the file dialog leaves the previously
        ' loaded rows in place.
        If frm.ShowDialog(Common.AP_MainForm) = Windows.Forms.DialogResult.OK Then
            Excel()
        End If
        End Using
    End Sub
    Private Sub Excel()
        Dim ParaList As String() = {"IsDetail", "@OutputName"}
        ' The same Load procedure runs twice against the sheet saved under JS_OutputName: IsDetail
        ' 0 returns the documents and 1 returns their lines.
        _dtList = Data.JS_fReturnDataTable("UT_spImport" & ImportID & "_Load", ParaList, New Object() {0, Common.JS_OutputName}, True)
        _dtDetail = Data.JS_fReturnDataTable("UT_spImport" & ImportID & "_Load", ParaList, New Object() {1, Common.JS_OutputName}, True)
        dgvList.DataSource = _dtList
        dgvDetail.DataSource = _dtDetail
        ' Save and Edit are enabled only when the file produced lines.
        Status = IIf(dgvDetail.RowCount > 0, 1, 0)
        JS_ActionBar1.EditEnable = (Status = 1)
        JS_ActionBar1.SaveEnable = (Status = 1)
    End Sub

    ''' <summary>
    ''' Checks run in order: lines present, then a profile chosen, then duplicates; the first
    ''' failure stops the save. A True result from JS_fErrorPro counts as a failure.
    ''' </summary>
    Private Function BefSave() As Boolean
        If dgvDetail.RowCount <= 0 Then
            Subs.JS_sShowAlert("Không có gì để Import cả.", "Thông báo")
            Return False
        End If
        If Funs.JS_fErrorPro(cmbProfileID, 2, "") Then Return False
        If Duplicated() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Both checks always run, so one save attempt can show the in-file duplicates and the
    ''' already-stored documents together; either one sets the result to True.
    ''' </summary>
    Private Function Duplicated() As Boolean
        Dim Chk As Boolean = False
        ' AcceptChanges drops rows marked deleted, because reading a field of a deleted row in the
        ' query below would throw.
        _dtList.AcceptChanges()
        ' Counts rows per DocumentID; for DocumentIDs A, A, B, q2 holds A with 2 and B with 1, q3
        ' keeps only A, and the message adds "A (2 lần)".
        Dim q2 = From row In _dtList
                 Group By DocumentID = row.Field(Of String)("DocumentID") Into Count()
                 Select New With {.DocumentID = DocumentID, .iCount = Count}
        Dim q3 = From row In q2 Where row.iCount > 1
        If q3.Count > 0 Then
            Dim ErrStr As String = "Số chứng từ bị trùng."
            For iRow As Integer = 0 To q3.Count - 1
                ErrStr &= vbNewLine & q3.ElementAtOrDefault(iRow).DocumentID & " (" & q3.ElementAtOrDefault(iRow).iCount & " lần)"
            Next
            Subs.JS_sErrShow(ErrStr, "Thông báo lỗi ...")
            Chk = True
        End If

        ' Any row returned by the _Dup procedure marks a document that is already stored; its rows
        ' are shown as an error list.
        Dim dt As DataTable = Data.JS_fReturnDataTable("UT_spImport" & ImportID & "_Dup", {"@OutputName"}, {Common.JS_OutputName}, True)
        If dt.Rows.Count > 0 Then
            Subs.JS_sErrorList(dt, "Một số Chứng từ đã có trong dữ liệu. Vui lòng kiểm tra lại.")
            Chk = True
        End If
        Return Chk
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' The grids are emptied only when the save procedure succeeds, so after a failure the
        ' loaded rows stay and the save can be tried again.
        If Me.Save() Then
            _dtList.Rows.Clear()
            _dtDetail.Rows.Clear()
            Subs.JS_sShowAlert("Đã nhận " & DocName & " thành công.", "Thông báo")
        End If
    End Sub

    Private Function Save() As Boolean
        Dim ParaList As String() = {"@Date1", "@Date2", "@iData", "@ProfileID", "@CreatorID", "@OutputName"}
        Dim ParaValue As Object() = {cldDate1.Value, cldDate2.Value, nudiData.Value, cmbProfileID.Text, _
                                     Common.JS_UserID, Common.JS_OutputName}
        Return Data.JS_fExecuteNonQuery("UT_spImport" & ImportID & "_Save", ParaList, ParaValue, True)
    End Function

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        ' The profile name box takes column 1 of the selected profile row.
        txtProfileName.Text = cmbProfileID.ColValue(1)
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        ' The name shown for the iData value comes from the "iData" system list.
        txtiDataName.Text = Funs.JS_fSystemListGet("iData", nudiData.Value.ToString())
    End Sub
End Class
