' Provides a dialog for adding a report template record or editing an existing one, depending on
' IsEdit. When editing, Load fills the controls from AP_tblFastReportList by RowID, so IsEdit and
' RowID must be set before the form is shown. Browse stores the chosen file's full path in the
' text box and its bare name in _ReportFile. Save validates the fields, normalises the subfolder,
' reads the file bytes if the path exists, and runs one of two stored procedures in a transaction.
Imports System.Data.SqlClient

Public Class FR_frmReportAdd
    Dim Err As New ErrorProvider
    Dim _FileSource As Byte()
    Dim _ReportFile As String
    Property ReportID() As String
        Get
            Return txtReportID.Text
        End Get
        Set(ByVal value As String)
            txtReportID.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Reads the up-down control's Decimal value as a Byte, so only 0–255 converts.
    ''' </summary>
    Property iOrder() As Byte
        Get
            Return nudiOrder.Value
        End Get
        Set(ByVal value As Byte)
            nudiOrder.Value = value
        End Set
    End Property
    Public Property IsEdit As Boolean
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Any error while showing the dialog is ignored, leaving the previous selection unchanged.
        On Error Resume Next
        Dim Browse As New OpenFileDialog With {.Title = "Chọn file Mẫu báo cáo", .Filter = "Report file: *.frx |*.frx"}
        If Browse.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtReportFile.Text = Browse.FileName
            ' The full path stays in txtReportFile so its bytes can be read on save, while only
            ' the bare name is sent as @ReportFile.
            _ReportFile = Browse.SafeFileName
        End If
        Browse = Nothing
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not BefSave() Then Exit Sub
        Dim SubFolder As String = txtSubFolder.Text
        ' Removes at most one leading and one trailing backslash. For example, "\Sales\" becomes
        ' "Sales", but "\\Sales" only becomes "\Sales".
        If SubFolder <> "" Then
            If SubFolder.Substring(0, 1) = "\" Then
                SubFolder = SubFolder.Substring(1, SubFolder.Length - 1)
            End If
            If Microsoft.VisualBasic.Strings.Right(SubFolder, 1) = "\" Then
                SubFolder = SubFolder.Substring(0, SubFolder.Length - 1)
            End If
        End If
        Dim conn As New SqlConnection(Libs.Common.AP_Code.CNN())
        Dim cmd As New SqlCommand
        Dim tr As SqlTransaction = Nothing
        Dim FileSource As Byte() = Nothing
        Dim isUpdate As Boolean
        Try
            conn.Open()
            ' Both procedures run inside this single transaction, which the Catch block rolls back
            ' on any failure.
            tr = conn.BeginTransaction("A")
            ' When editing without browsing, txtReportFile holds the stored name loaded from the
            ' table. If that does not resolve to an existing file, no bytes are sent and isUpdate
            ' is False, telling the update procedure no new file content was supplied.
            If Libs.Funs.JS_fFileExists(txtReportFile.Text) Then
                FileSource = Libs.Funs.JS_sFile2Byte(txtReportFile.Text)
                isUpdate = True
            Else
                FileSource = Nothing : isUpdate = False
            End If
            With cmd
                .Connection = conn
                .CommandTimeout = 0
                .Transaction = tr
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                If IsEdit Then
                    .CommandText = "AP_spFastReportList_Update"
                    .Parameters.AddWithValue("@RowID", RowID)
                    .Parameters.AddWithValue("@ReportName", txtReportName.Text)
                    .Parameters.AddWithValue("@FolderName", SubFolder)
                    .Parameters.AddWithValue("@CZID", txtCZID.Text)
                    .Parameters.AddWithValue("@ReportFile", _ReportFile)
                    .Parameters.AddWithValue("@IsSource", chkIsSource.Checked)
                    ' Passing a VB Nothing through AddWithValue leaves the parameter without a
                    ' value. SqlBinary.Null sends an explicit database NULL instead.
                    .Parameters.AddWithValue("@FileSource", IIf(FileSource Is Nothing, SqlTypes.SqlBinary.Null, FileSource))
                    .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                    .Parameters.AddWithValue("@SQL", txtSQL.Text)
                    .Parameters.AddWithValue("@iOrder", iOrder)
                    .Parameters.AddWithValue("@IsUpdate", isUpdate)
                Else
                    .CommandText = "AP_spFastReportList_Save"
                    .Parameters.AddWithValue("@RowID", RowID)
                    .Parameters.AddWithValue("@ReportID", ReportID)
                    .Parameters.AddWithValue("@ReportName", txtReportName.Text)
                    .Parameters.AddWithValue("@FolderName", SubFolder)
                    .Parameters.AddWithValue("@CZID", txtCZID.Text)
                    .Parameters.AddWithValue("@ReportFile", _ReportFile)
                    .Parameters.AddWithValue("@IsSource", chkIsSource.Checked)
                    .Parameters.AddWithValue("@FileSource", FileSource)
                    .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                    .Parameters.AddWithValue("@SQL", txtSQL.Text)
                    .Parameters.AddWithValue("@iOrder", iOrder)
                    .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)
                End If
                .ExecuteNonQuery()
            End With
            tr.Commit()
            Libs.Funs.JS_fMsgBox("Cập nhật mẫu báo cáo thành công.", MsgBoxStyle.OkCancel, Libs.JS_Enum.JS_MsgImage.Information, Libs.JS_Enum.JS_MsgButton.OK)
            ' Setting DialogResult closes the modal dialog and reports success to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' The inner Try swallows rollback failures. This includes the case where tr is still
            ' Nothing because Open or BeginTransaction threw.
            Try : tr.Rollback() : Catch ex1 As Exception : End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both success and failure, so the connection is released either way.
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub FR_frmReportAdd_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtReportName.Focus()
    End Sub
    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first empty one, so only one error icon
    ''' shows at a time. Clear removes the icon left by an earlier attempt.
    ''' </summary>
    Private Function BefSave() As Boolean
        Err.Clear()
        If txtReportName.Text = "" Then
            Err.SetError(txtReportName, "Anh/Chị phải nhập Tên báo cáo")
            Return False
        ElseIf txtRemarks.Text = "" Then
            Err.SetError(txtRemarks, "Anh/Chị phải nhập nội dung mô tả báo cáo")
            Return False
        ElseIf txtSubFolder.Text = "" Then
            Err.SetError(txtSubFolder, "Anh/Chị phải nhập Tên thư mục con để lưu báo cáo")
            Return False
        ElseIf txtReportFile.Text = "" Then
            Err.SetError(txtReportFile, "Anh/Chị phải chọn file mẫu báo cáo.")
            Return False
        End If
        Return True
    End Function
    Private Sub FR_frmReportAdd_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' New records start with blank controls, so nothing is loaded.
        If Not IsEdit Then Exit Sub
        Dim dtSource As New DataTable
        Dim sSQL As String = "SELECT * FROM AP_tblFastReportList WHERE (RowID=@RowID)"
        Dim parName As String() = New String() {"@RowID"}
        Dim parValue As Object() = New Object() {RowID}
        dtSource = Cyvotor.Libs.Data.JS_fReturnDataTable(sSQL, parName, parValue, False)
        ' If no row matches RowID, the controls stay blank.
        If dtSource.Rows.Count > 0 Then
            txtReportName.Text = Libs.Funs.JS_fIsNull(dtSource.Rows(0)("ReportName"), "")
            txtRemarks.Text = Libs.Funs.JS_fIsNull(dtSource.Rows(0)("Remarks"), "")
            txtSQL.Text = Libs.Funs.JS_fIsNull(dtSource.Rows(0)("SQL"), "")
            txtReportFile.Text = Libs.Funs.JS_fIsNull(dtSource.Rows(0)("ReportFile"), "")
            ' Keeps the stored name, so saving without browsing resends the same @ReportFile.
            _ReportFile = txtReportFile.Text
            txtSubFolder.Text = Libs.Funs.JS_fIsNull(dtSource.Rows(0)("FolderName"), "")
            txtCZID.Text = Libs.Funs.JS_fIsNull(dtSource.Rows(0)("CZID"), "")
            ' Unlike the text columns above, these three values are assigned without JS_fIsNull. A
            ' DBNull in IsSource, iOrder or FileSource would therefore raise a conversion error.
            chkIsSource.Checked = dtSource.Rows(0)("IsSource")
            nudiOrder.Value = dtSource.Rows(0)("iOrder")
            _FileSource = dtSource.Rows(0)("FileSource")
        End If
    End Sub
End Class
