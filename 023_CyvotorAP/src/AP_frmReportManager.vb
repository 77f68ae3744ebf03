' Lets a user browse report templates by report ID and edit, add or delete the template rows
' stored in AP_tblFastReportList. The left grid lists each ReportID once; moving in it changes the
' bound ReportID box, whose TextChanged reloads the detail grid and the boxes bound to the
' selected template row. Both grids and all boxes go through the two BindingSources, which live as
' long as the form while the tables behind them are swapped on each reload. Saving validates the
' boxes, then sends them, and the bytes of a browsed file, to a stored procedure inside a
' transaction.
Imports Cyvotor.Libs.Common.AP_Code
Imports Cyvotor.Libs
Public Class AP_frmReportManager
    Private _dtList As New DataTable
    Private _dtDetail As New DataTable
    ''' <summary>
    ''' The binding sources are created once and only their DataSource changes, so the bindings made
    ''' in Bind1 and Bind2 stay attached across reloads.
    ''' </summary>
    Private _bdsList As New BindingSource
    Private _bdsDetail As New BindingSource
    Private _Err As New ErrorProvider
    Private _ReportFile As String
#Region "Load"
    Private Sub Grid()
        Dim col0 As New Libs.JS_GridCol("RPT1", dgvList)
        Dim col1 As New Libs.JS_GridCol("RPT2", dgvDetail)

        JS_Fillter1.DataGrid = dgvList
    End Sub
    Private _SQL As String
    Private Sub LoadList()
        ' GROUP BY gives one row per ReportID; MAX picks one name when a report's variants carry
        ' different names, e.g. "Sales" and "Sales B" show as "Sales B".
        _SQL = "SELECT R.ReportID, MAX(R.ReportName) AS ReportName FROM AP_tblFastReportList R GROUP BY R.ReportID ORDER BY R.ReportID"
        _dtList = Libs.Data.JS_fReturnDataTable(_SQL, False)
        _bdsList.DataSource = _dtList
        dgvList.DataSource = _bdsList
        JS_Fillter1.BindSource = _bdsList
    End Sub
    Private Sub LoadDetail(ByVal _ReportID As String)
        _SQL = "SELECT RowID, ReportID, ReportName, FolderName, CZID, ReportFile, IsSource, iOrder, Remarks, Sql, CreatorID, CreatedDate, ModifiedDate " & _
            "FROM AP_tblFastReportList WHERE (ReportID=@ReportID) ORDER BY iOrder"
        ' The ID goes in as a parameter; an empty ID, as at load, returns no rows but still gives
        ' the table its columns for Bind2.
        _dtDetail = Libs.Data.JS_fReturnDataTable(_SQL, New String() {"@ReportID"}, New Object() {_ReportID}, False)
        ' Mono's grid and boxes stay on the old position in the new list: back to the top first (a template deleted).
        _bdsDetail.Position = 0
        _bdsDetail.DataSource = _dtDetail
        ' Clearing the grid's source first makes it rebuild from the new table even though the
        ' same BindingSource is set again.
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _bdsDetail
        ' Status 1 when the report has at least one template, 0 when it has none.
        JS_ActionBar1.Status = IIf(dgvDetail.RowCount > 0, 1, 0)
    End Sub
    Private Sub Bind1()
        ' Only ReportID is bound here; its TextChanged drives LoadDetail whenever the list
        ' position moves.
        txtReportID.DataBindings.Add(New Binding("Text", _bdsList, "ReportID", True))
    End Sub
    Private Sub Bind2()
        txtRowID.DataBindings.Add(New Binding("Text", _bdsDetail, "RowID", True))
        txtReportName.DataBindings.Add(New Binding("Text", _bdsDetail, "ReportName", True))
        txtFolderName.DataBindings.Add(New Binding("Text", _bdsDetail, "FolderName", True))
        txtCZID.DataBindings.Add(New Binding("Text", _bdsDetail, "CZID", True))
        txtReportFile.DataBindings.Add(New Binding("Text", _bdsDetail, "ReportFile", True))
        chkIsSource.DataBindings.Add(New Binding("Checked", _bdsDetail, "IsSource", True))
        nudiOrder.DataBindings.Add(New Binding("Value", _bdsDetail, "iOrder", True))
        txtRemarks.DataBindings.Add(New Binding("Text", _bdsDetail, "Remarks", True))
        txtSQL.DataBindings.Add(New Binding("Text", _bdsDetail, "SQL", True))
    End Sub
    Private Sub MenuAdd()
        Dim cmnu As New ContextMenuStrip
        Dim mnu As ToolStripMenuItem
        For i As Integer = 1 To 1
            mnu = New ToolStripMenuItem
            Select Case i
                Case 1
                    mnu.Image = My.Resources.Resources.search_24
                    mnu.Text = "Refresh"
                    mnu.Tag = "CYVOTOR"
            End Select
            ' Every item shares one handler, which tells them apart by Tag.
            AddHandler mnu.Click, AddressOf mnu_Click
            cmnu.Items.Add(mnu)
        Next
        dgvList.Menu(cmnu)
    End Sub
    Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim _Tag As Object
        _Tag = sender.Tag
        ' Only the item tagged "CYVOTOR" refreshes the list.
        If _Tag = "CYVOTOR" Then LoadList()
    End Sub
#End Region
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        ' The detail table is loaded empty and the list filled before the bindings are added,
        ' since a binding needs its column to exist in the source; once bound, the ReportID box
        ' takes the current list row and its TextChanged loads that report's templates.
        LoadDetail("")
        LoadList()
        Bind1()
        Bind2()
        MenuAdd()
    End Sub
    Private Sub txtReportID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReportID.TextChanged
        LoadDetail(txtReportID.Text)
    End Sub
#Region "Actions Bar"
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        If dgvDetail.CurrentCell Is Nothing Then Exit Sub
        ' This style answers OK or Cancel; Cancel stops here, and the list reloads only when the delete
        ' succeeds.
        If Funs.JS_fMsgBox("Anh/Chị có chắc chắn muốn XÓA mẫu báo cáo này?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.YesNo, JS_Enum.JS_MsgImage.Question, JS_Enum.JS_MsgButton.Both) = DialogResult.Cancel Then Exit Sub
        Dim _param(0) As System.Data.SqlClient.SqlParameter
        _param(0) = New System.Data.SqlClient.SqlParameter
        _param(0).ParameterName = "@RowID"
        ' RowID comes from the box bound to the selected template row.
        _param(0).Value = txtRowID.Text
        If Libs.Data.JS_fExecuteNonQuery("AP_spFastReportList_Delete", _param, True) Then
            LoadDetail(txtReportID.Text)
        End If
    End Sub
    ''' <summary>
    ''' Adds a template variant to the report selected in the list.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Dim frm As New FR.FR_frmReportAdd
        frm.ReportID = txtReportID.Text
        ' The detail reloads only when the dialog returns OK, so a new row shows under the same
        ' ReportID.
        If frm.ShowDialog(Me) = DialogResult.OK Then LoadDetail(txtReportID.Text)
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' A successful Save sets Status back to 1.
        Status = 3
    End Sub
    Private Function BefSave() As Boolean
        ' Checks run in order and stop at the first empty box, so only one error mark shows at a
        ' time; Clear removes the previous mark. CZID and SQL may stay empty.
        _Err.Clear()
        If txtReportName.Text = "" Then _Err.SetError(txtReportName, "Anh/Chị phải nhập Tên báo cáo") : Return False
        If txtRemarks.Text = "" Then _Err.SetError(txtRemarks, "Anh/Chị phải nhập nội dung mô tả báo cáo") : Return False
        If txtFolderName.Text = "" Then _Err.SetError(txtFolderName, "Anh/Chị phải nhập Tên thư mục con để lưu báo cáo") : Return False
        If txtReportFile.Text = "" Then _Err.SetError(txtReportFile, "Anh/Chị phải chọn file mẫu báo cáo.") : Return False
        Return True
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        Dim _Return As Boolean
        If BefSave() = False Then Exit Sub
        _Return = Save()
        ' On failure Status is left unchanged.
        If _Return = True Then Status = 1
    End Sub
    Private Function Save() As Boolean
        Dim _Return As Boolean = False
        Dim _FolderName As String = txtFolderName.Text
        ' Strips one leading and one trailing backslash, e.g. "\Sales\" becomes "Sales"; "\\Sales"
        ' keeps one.
        If _FolderName <> "" Then
            If _FolderName.Substring(0, 1) = "\" Then _FolderName = _FolderName.Substring(1, _FolderName.Length - 1)
            If Microsoft.VisualBasic.Right(_FolderName, 1) = "\" Then _FolderName = _FolderName.Substring(0, _FolderName.Length - 1)
        End If
        Dim cmd As New SqlClient.SqlCommand
        Dim Conn As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim Tran As SqlClient.SqlTransaction
        Dim _Byte() As Byte = Nothing
        Dim _IsUpdate As Boolean
        ' When the box names an existing file, its bytes are sent and @IsUpdate is True; otherwise
        ' @FileSource goes as SQL NULL and @IsUpdate as False.
        If Funs.JS_fFileExists(txtReportFile.Text) Then
            _Byte = Funs.JS_sFile2Byte(txtReportFile.Text)
            _IsUpdate = True
        Else
            _Byte = Nothing
            _IsUpdate = False
        End If
        Try
            Conn.Open()
            Tran = Conn.BeginTransaction("A")
            With cmd
                .Connection = Conn
                ' A timeout of 0 lets the command wait without limit.
                .CommandTimeout = 0
                .Transaction = Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spFastReportList_Update"
                .Parameters.AddWithValue("@RowID", txtRowID.Text)
                .Parameters.AddWithValue("@ReportName", txtReportName.Text)
                .Parameters.AddWithValue("@FolderName", _FolderName)
                .Parameters.AddWithValue("@CZID", txtCZID.Text)
                ' The file's name without its folder, e.g. "Sales.frx": the browsed file's, or the
                ' name the row already holds when no file was browsed.
                .Parameters.AddWithValue("@ReportFile", IO.Path.GetFileName(txtReportFile.Text))
                .Parameters.AddWithValue("@IsSource", chkIsSource.Checked)
                .Parameters.AddWithValue("@FileSource", IIf(_Byte Is Nothing, SqlTypes.SqlBinary.Null, _Byte))
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@SQL", txtSQL.Text)
                .Parameters.AddWithValue("@iOrder", nudiOrder.Value)
                .Parameters.AddWithValue("@IsUpdate", _IsUpdate)
                .ExecuteNonQuery()
            End With
            Tran.Commit()
            _Return = True
        Catch ex As Exception
            ' The inner Try absorbs a failed rollback, such as when Open failed before Tran was
            ' set, so the original error is still shown and the method returns False.
            Try
                Tran.Rollback()
            Catch ex2 As Exception

            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection is released either way.
            Conn.Close()
            Conn.Dispose()
            cmd.Dispose()
        End Try
        Return _Return
    End Function
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Both grids take the same Enabled value from CloseButton, so they switch together on
        ' every status change.
        dgvDetail.Enabled = CloseButton
        dgvList.Enabled = CloseButton
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reloading replaces the table behind the bound boxes, dropping any unsaved edits.
        LoadDetail(txtReportID.Text)
    End Sub
#End Region
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        On Error Resume Next
        Dim ofn As New OpenFileDialog
        With ofn
            .Title = "Chọn file Mẫu báo cáo"
            .Filter = "Report file: *.frx |*.frx"
            If .ShowDialog() = DialogResult.OK Then
                ' The full path is kept because Save reads the file from it; Save stores only the
                ' name part.
                txtReportFile.Text = .FileName
                _ReportFile = .SafeFileName
            End If
        End With
    End Sub

    Private Sub btnReLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReLoad.Click
        ' Same refresh as the grid's context menu item.
        LoadList()
    End Sub

    Private Sub btnCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaption.Click
        Dim frm As New FR.FR_frmLangAll
        frm.ShowDialog(Me)
    End Sub
End Class
