' Imports rows staged under the user's output name: after the import dialog returns OK, one stored
' procedure fills a master grid and a detail grid, and Edit and Save are enabled only when detail
' rows exist. Saving first validates (rows present, profile filled in, no repeated document
' numbers in the list or already in the database) and then runs the save procedure with the date
' range, data option, profile and user. The two tables are shared by loading, the duplicate check
' and the clearing after a successful save.
Imports Cyvotor.Libs

Public Class UT_frmImportSI
    Inherits JS_Form
    ''' <summary>
    ''' Makes the tab switch in Me_Activated run only on the first activation, so later activations
    ''' leave the user's tab alone.
    ''' </summary>
    Private _IsLoaded As Boolean = False
    Private _dtList As DataTable = New DataTable
    Private _dtDetail As DataTable = New DataTable

    Private Sub Grid()
        Dim clsGridCol As JS_GridCol = New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .ReadOnly = True
        End With
    End Sub

    Private Sub GridDetail()
        Dim clsGridCol As JS_GridCol = New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveDown
            .CreatePanel()
        End With
    End Sub


    Private Sub Me_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If Not _IsLoaded Then
            ' Briefly selecting tab 1 and then tab 0 shows each tab once before the user starts.
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl1.SelectedTabIndex = 0
            _IsLoaded = True
        End If
    End Sub

    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Call Grid()
        Call GridDetail()

        'Gan cac thuoc tinh

        CanAdd = True
        CanEdit = True

        Status = 0 'Statusbar

        ' The data option is limited to 0–2. Moving it from 0 to 1 raises ValueChanged, which
        ' fills txtiDataName.
        nudiData.Minimum = 0
        nudiData.Maximum = 2
        nudiData.Value = 1

        'Gan gia tri mac dinh = thang trang thoi
        cldDate1.Value = New DateTime(Today.Year, Today.Month, 1)
        cldDate2.Value = Today

        Call ComboAP.JS_sAPProfileList(cmbProfileID, "SI")
    End Sub

    Private Sub JS_ActionBar1_AddClick(Sender As System.Object, e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Using f As New JS_frmImport(MenuID)
        If f.ShowDialog(AP_MainForm) = Windows.Forms.DialogResult.OK Then
            Call Excel()
        End If
        End Using
    End Sub

    Private Sub Excel()

        'Tôi ưu hóa load dữ liệu Master và Detail
        Dim para() As String = {"IsDetail", "@OutputName"}
        ' The same procedure is called twice: IsDetail 0 returns master rows and 1 returns detail
        ' rows, both filtered by the output name.
        Dim v1() As Object = {0, JS_OutputName}
        Dim v2() As Object = {1, JS_OutputName}
        _dtList = JS_fReturnDataTable("UT_spImportSI_Load", para, v1, True)
        _dtDetail = JS_fReturnDataTable("UT_spImportSI_Load", para, v2, True)

        dgvList.DataSource = _dtList
        dgvDetail.DataSource = _dtDetail

        'Kiem tra trang thai
        Status = IIf(dgvDetail.RowCount > 0, 1, 0)
        If Status = 1 Then
            JS_ActionBar1.EditEnable = True
            JS_ActionBar1.SaveEnable = True
        Else ' Khi khong co du lieu - An Edit, Save
            JS_ActionBar1.EditEnable = False
            JS_ActionBar1.SaveEnable = False
        End If
    End Sub

    Private Function BefSave() As Boolean
        If dgvDetail.RowCount <= 0 Then
            JS_sShowAlert("Không có gì để Import cả.", "Thông báo")
            Return False
        End If

        If JS_fErrorPro(cmbProfileID, 2, "") Then Return False 'Loi Du lieu rong
        If Duplicated() Then Return False 'Kiem tra trung
        Return True
    End Function

   

    Private Function Duplicated() As Boolean
        Dim blRet As Boolean = False
        ' Commits pending edits so deleted rows are dropped before grouping.
        _dtList.AcceptChanges()
        ' Counts rows per DocumentID. A number seen three times is listed as "ID (3 lần)".
        Dim query = From row In _dtList.AsEnumerable()
                Group row By DocumentID = row.Field(Of String)("DocumentID") Into Count()
                Select DocumentID, iCount = Count

        Dim q2 = From row In query
                     Where row.iCount > 1

        ' The database check still runs after an in-file duplicate, so both problems are reported
        ' in one save attempt.
        If q2.Count > 0 Then
            'Truong hop trung unique trong excel
            Dim s As String = "Số chứng từ bị trùng."
            For i As Integer = 0 To q2.Count - 1
                s += vbNewLine & q2(i).DocumentID & " (" & q2(i).iCount & " lần)"
            Next
            JS_sErrShow(s, "Thông báo lỗi ...")
            blRet = True
        End If

        'Truong hop da ton tai du lieu trong csdl
        Dim dt As DataTable = New DataTable
        ' Only the output name is passed, so the procedure checks the staged rows on the server
        ' rather than the grid contents.
        dt = JS_fReturnDataTable("UT_spImportSI_Dup", New String() {"@OutputName"}, New Object() {JS_OutputName}, True)
        If dt.Rows.Count > 0 Then
            JS_sErrorList(dt, "Một số Chứng từ đã có trong dữ liệu. Vui lòng kiểm tra lại.")
            blRet = True
        End If

        Return blRet
    End Function
    Private Sub JS_ActionBar1_SaveClick(Sender As System.Object, e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub

        If Save() Then
            ' The grids are bound to these tables, so clearing the rows also empties both grids.
            _dtList.Rows.Clear()
            _dtDetail.Rows.Clear()
            JS_sShowAlert("Đã nhận Phiếu bán hàng thành công.", "Thông báo")
            Status = 0

        End If
    End Sub

    Private Function Save() As Boolean
        Dim para() As String = {"@Date1", "@Date2", "@iData", "@ProfileID", "@CreatorID", "@OutputName"}
        Dim val() As Object = {cldDate1.Value, cldDate2.Value, nudiData.Value, _
                               cmbProfileID.Text, JS_UserID, JS_OutputName}
        ' Returns the helper's success flag, which the Save handler uses to decide whether to
        ' clear the tables.
        Return JS_fExecuteNonQuery("UT_spImportSI_Save", para, val, True)
    End Function

    Private Sub cmbProfileID_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        ' Shows column 1 of the selected profile row as the profile name.
        txtProfileName.Text = cmbProfileID.ColValue(1)
    End Sub

    Private Sub nudiData_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudiData.ValueChanged
        ' Looks up the display name for the current value in the "iData" system list.
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString())
    End Sub
End Class
