' Loads imported document data into two read-only grids, validates it, and saves it through stored
' procedures. The add button opens an import dialog, and on OK, Excel fills the list grid and the
' detail grid from one procedure, called once per grid. Save runs BefSave first, and Duplicated is
' part of that check. If BefSave passes, Save runs, and the two tables are cleared only when the
' save succeeds. Common.JS_OutputName is passed to the load, duplicate and save procedures and is
' the only value linking those calls to the imported data.
Imports DevComponents.DotNetBar
Imports System.Windows
Imports Cyvotor.Libs
Public Class UT_frmImportPI
    ''' <summary>
    ''' Guards the one-time tab switch in the Activated handler.
    ''' </summary>
    Private _IsLoaded As Boolean = False
    Private _dtList As New DataTable
    Private _dtDetail As New DataTable
#Region "[ Form Event ]"

    Private Sub Grid()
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
        ' The detail grid is keyed by MenuID with a "D" suffix, so its column setup is looked up
        ' separately from the list grid.
        Dim dgvCol As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False 'Không dùng search Bar nữa.
            .IsUseSummaryBar = True
            .ReadOnly = True
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the flag limits the
    ''' select-tab-1-then-0 toggle to the first activation.
    ''' </summary>
    Private Sub PI_frmPurchasingItemImp_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not _IsLoaded Then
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

        With nudiData
            .Minimum = 0
            .Maximum = 2
            .Value = 1
        End With
        ' The default range runs from the first of the current month to today, so on the 15th it
        ' covers days 1 through 15.
        cldDate1.Value = New Date(Today.Year, Today.Month, 1)
        cldDate2.Value = Today
        ComboAP.JS_sAPProfileList(cmbProfileID, "PI")
    End Sub

#End Region

#Region "Add - Excel"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Using frm As New JS_frmImport(MenuID)
        If frm.ShowDialog(Common.AP_MainForm) = Windows.Forms.DialogResult.OK Then
            Excel()
        End If
        End Using
    End Sub
    Private Sub Excel()
        ' The same procedure is called twice, with IsDetail 0 for the list rows and 1 for the
        ' detail rows.
        Dim ParaList As String() = {"IsDetail", "@OutputName"}
        Dim pList As Object() = {0, Common.JS_OutputName}
        Dim pDetail As Object() = {1, Common.JS_OutputName}
        _dtList = Data.JS_fReturnDataTable("UT_spImportPI_Load", ParaList, pList, True)
        _dtDetail = Data.JS_fReturnDataTable("UT_spImportPI_Load", ParaList, pDetail, True)
        dgvList.DataSource = _dtList
        dgvDetail.DataSource = _dtDetail
        ' Editing and saving are enabled only when the detail load returned at least one row.
        Status = IIf(dgvDetail.RowCount > 0, 1, 0)
        If Status = 1 Then
            JS_ActionBar1.EditEnable = True
            JS_ActionBar1.SaveEnable = True
        Else
            JS_ActionBar1.EditEnable = False
            JS_ActionBar1.SaveEnable = False
        End If
    End Sub

#End Region

#Region "Save"
    Private Function BefSave() As Boolean
        'Kiểm tra danh mục chi tiết hàng hóa
        If dgvDetail.RowCount <= 0 Then
            Subs.JS_sShowAlert("Không có gì để Import cả.", "Thông báo")
            Return False
        End If

        If Funs.JS_fErrorPro(cmbProfileID, 2, "") Then Return False
        If Duplicated() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Both checks always run, so the user sees local and stored duplicates together, and the
    ''' function returns True if either check finds one.
    ''' </summary>
    Private Function Duplicated() As Boolean
        Dim Chk As Boolean = False
        _dtList.AcceptChanges()
        ' For DocumentIDs A, A, B, the grouping gives A with count 2 and B with count 1, so q3
        ' keeps only A and the message lists it with "(2 lần)".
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

        Dim dt As New DataTable
        ' The stored-data check is driven only by the output name, and any rows it returns are
        ' shown as an error list.
        dt = Data.JS_fReturnDataTable("UT_spImportPI_Dup", {"@OutputName"}, {Common.JS_OutputName}, True)
        If dt.Rows.Count > 0 Then
            Subs.JS_sErrorList(dt, "Một số Chứng từ đã có trong dữ liệu. Vui lòng kiểm tra lại.")
            Chk = True
        End If
        Return Chk
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        If Me.Save() Then
            ' The rows are cleared only after a successful save, so on failure the user can
            ' correct the data and retry.
            _dtList.Rows.Clear()
            _dtDetail.Rows.Clear()
            Subs.JS_sShowAlert("Đã nhận Phiếu mua hàng thành công.", "Thông báo")
        End If
    End Sub

    Private Function Save() As Boolean
        Dim ParaList As String() = {"@Date1", "@Date2", "@iData", "@ProfileID", "@CreatorID", "@OutputName"}
        ' No grid rows are passed to the procedure; the date range, nudiData value and profile
        ' text go with the user and the output name.
        Dim ParaValue As Object() = {cldDate1.Value, cldDate2.Value, nudiData.Value, cmbProfileID.Text, _
        Common.JS_UserID, Common.JS_OutputName}
        Return Data.JS_fExecuteNonQuery("UT_spImportPI_Save", ParaList, ParaValue, True)
    End Function

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        ' Column 1 of the selected profile row is copied into the name box.
        txtProfileName.Text = cmbProfileID.ColValue(1)
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        txtiDataName.Text = Funs.JS_fSystemListGet("iData", nudiData.Value.ToString())
    End Sub


#End Region
  
End Class
