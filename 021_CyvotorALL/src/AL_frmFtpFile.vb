''' <summary>
''' Lists, downloads, uploads and deletes the files in one FTP folder, shown in dgvList. On load the
''' form sets up the grid and its menu and fills the shared FtpInfo from its settings. It then
''' checks the server and walks down the ObjFolder, MenuID and EntryID levels, creating any that are
''' missing and appending each to ServerAddr. Every later action runs against that same FtpInfo, so
''' it depends on Load having built the full folder address first. Upload, Delete and Refresh reload
''' the grid from GetFileList, and the buttons and menu items call the same methods.
''' </summary>
Public Class AL_frmFtpFile
    Inherits Libs.JS_Form

    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill
        Dim cs As New Libs.JS_GridCol("APFTP", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
        End With
        ' The file actions also stand at the head of the grid's menu, with Refresh, which has no
        ' button.
        Dim _mnu As New ContextMenuStrip
        _mnu.Items.Add(btnDownLoad.Text, My.Resources.Resources.Down, AddressOf ToolDownLoad_Click)
        _mnu.Items.Add(btnUpload.Text, My.Resources.Resources.Up, AddressOf ToolUpload_Click)
        _mnu.Items.Add(btnRename.Text, My.Resources.Resources.Edit, AddressOf ToolRenameFile_Click)
        _mnu.Items.Add(btnDelete.Text, My.Resources.Resources.Del, AddressOf ToolDeleteFile_Click)
        _mnu.Items.Add("Làm mới", Nothing, AddressOf ToolRefresh_Click)
        dgvList.Menu(_mnu)
    End Sub

    ''' <summary>
    ''' Names the deepest folder level under ObjFolder and MenuID. It must be set before the form
    ''' loads, because Load reads it to build the folder path.
    ''' </summary>
    Property EntryID As String = ""
    Property EntryName As String = ""
    ''' <summary>
    ''' Load fills this from settings and extends its ServerAddr down to the entry folder. Every
    ''' later action works on this object.
    ''' </summary>
    Private Property FtpInfo As New AP_clsFtpInfo
    Private Property OldFileName As String = ""

    Private Sub DownLoad()
        ' Only cells in the column named "Name" are acted on, so selecting a whole row still
        ' yields one file. For example, three selected names give three downloads, and none of the
        ' files is opened.
        If Not dgvList.RowCount > 0 Then Exit Sub
        If Not dgvList.SelectedCells.Count > 0 Then Exit Sub
        Dim IntCount As Long = 0
        Dim oFile As String = ""
        Dim oLocalPath As String = ""
        Try
            Dim oFTP As AP_clsFtpInfo = Me.FtpInfo
            Dim fd As New FolderBrowserDialog
            fd.Description = "Chọn Thư mục lưu tập tin"
            If fd.ShowDialog = DialogResult.OK Then
                For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                    If dgvList.SelectedCells(i).OwningColumn.Name.Equals("Name") Then
                        IntCount += 1
                        oFile = CStr(dgvList.SelectedCells.Item(i).Value)
                        ' Resolves the target inside the chosen folder, and throws for a name that
                        ' would land outside it. The throw ends the loop through the Catch, and
                        ' files already fetched are kept.
                        oLocalPath = LocalFilePath(fd.SelectedPath, oFile)
                        oFTP.DownloadFile(fd.SelectedPath, oFile)
                    End If
                Next
                ' When exactly one file was fetched, it is handed to the shell to open.
                If IntCount = 1 Then
                    System.Diagnostics.Process.Start(oLocalPath)
                End If
            End If
            oFTP = Nothing
        Catch ex As Exception
            Libs.Funs.JS_fMsgBox(ex.Message.ToString, MsgBoxStyle.YesNo, Libs.JS_Enum.JS_MsgImage.Information, Libs.JS_Enum.JS_MsgButton.OK)
        End Try
    End Sub

    ''' <summary>
    ''' A trailing separator is forced so that a folder "C:\Down" does not accept "C:\DownX\f". For
    ''' example, "a.txt" gives "C:\Down\a.txt", while "..\a.txt" resolves to "C:\a.txt", fails the
    ''' prefix test and throws. The length test rejects names that resolve to the folder itself,
    ''' such as ".".
    ''' </summary>
    Private Function LocalFilePath(ByVal folder As String, ByVal fileName As String) As String
        Dim sep As Char = System.IO.Path.DirectorySeparatorChar
        Dim baseDir As String = System.IO.Path.GetFullPath(folder).TrimEnd(sep) & sep
        Dim fullPath As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(baseDir, fileName))
        If Not fullPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) OrElse fullPath.Length = baseDir.Length Then
            Throw New ArgumentException("Tên tập tin không hợp lệ: " & fileName)
        End If
        Return fullPath
    End Function

    Sub Upload()
        Try
            Dim oFTP As AP_clsFtpInfo = Me.FtpInfo
            Dim fd As New OpenFileDialog
            fd.Title = "Chọn File để Upload lên Server"
            fd.Filter = "Tất cả|*.*"
            fd.Multiselect = True
            If fd.ShowDialog = DialogResult.OK Then
                ' Files are sent in selection order. A failure shows a message and skips both the
                ' remaining files and the grid reload.
                For Each fs As String In fd.FileNames
                    Call oFTP.UploadFile(fs)
                Next
                dgvList.DataSource = oFTP.GetFileList
            End If
            oFTP = Nothing
        Catch ex As Exception
            Libs.Funs.JS_fMsgBox(ex.Message.ToString, MsgBoxStyle.YesNo, Libs.JS_Enum.JS_MsgImage.Information, Libs.JS_Enum.JS_MsgButton.OK)
        End Try
    End Sub

    Sub Rename()
        If Not dgvList.RowCount > 0 Then Exit Sub
        If dgvList.SelectedRows.Count < 0 Then Exit Sub
    End Sub

    Sub Delete()
        If Not dgvList.RowCount > 0 Then Exit Sub
        If dgvList.SelectedCells.Count < 0 Then Exit Sub
        Dim oFile As String = ""
        For i As Integer = 0 To dgvList.SelectedCells.Count - 1
            If dgvList.SelectedCells(i).OwningColumn.Name.Equals("Name") Then
                oFile = CStr(dgvList.SelectedCells.Item(i).Value)
                ' An empty name stops the whole loop, so later selected files are not deleted and
                ' the grid is not reloaded.
                If oFile.Equals("") Then
                    Libs.Funs.JS_fMsgBox("Không tìm thấy tên tập tin !", MsgBoxStyle.YesNo, Libs.JS_Enum.JS_MsgImage.Information, Libs.JS_Enum.JS_MsgButton.OK)
                    Exit Sub
                End If
                ' Each file's errors are caught inside the loop, so one failed delete is reported
                ' and the remaining files are still tried.
                Try
                    Dim oFTP As AP_clsFtpInfo = Me.FtpInfo
                    Call oFTP.DeleteFile(oFile)
                    oFTP = Nothing
                Catch ex As Exception
                    Libs.Funs.JS_fMsgBox(ex.Message.ToString, MsgBoxStyle.YesNo, Libs.JS_Enum.JS_MsgImage.Information, Libs.JS_Enum.JS_MsgButton.OK)
                End Try
            End If
        Next
        ' This reload sits outside any Try, so an error here is not caught in this method.
        dgvList.DataSource = FtpInfo.GetFileList
    End Sub

    Private Sub FtpRefresh()
        Try
            Dim oFTP As AP_clsFtpInfo = Me.FtpInfo
            dgvList.DataSource = oFTP.GetFileList
            oFTP = Nothing
        Catch ex As Exception
            Libs.Funs.JS_fMsgBox(ex.Message.ToString, MsgBoxStyle.YesNo, Libs.JS_Enum.JS_MsgImage.Information, Libs.JS_Enum.JS_MsgButton.OK)
        End Try
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        Grid()
        Dim oFTP As AP_clsFtpInfo = Me.FtpInfo
        oFTP.GetFtpInfo()
        If oFTP.ServerAddr.IndexOf("://") < 0 Then oFTP.ServerAddr = "ftp://" & oFTP.ServerAddr
        If Not oFTP.ServerCheck Then
            Libs.Subs.JS_sMsg("Không kết nối được máy chủ FTP: " & oFTP.ServerAddr)
            ' On a failed check the form closes before any folder path is built.
            Me.Close()
        Else
            If Not oFTP.DirectoryExists(Me.FtpInfo.ObjFolder) Then
                oFTP.CreateDirectory(Me.FtpInfo.ObjFolder)
            End If
            oFTP.ServerAddr = oFTP.ServerAddr & "/" & Me.FtpInfo.ObjFolder
            If Not oFTP.DirectoryExists(Me.MenuID) Then
                oFTP.CreateDirectory(Me.MenuID)
            End If
            oFTP.ServerAddr = oFTP.ServerAddr & "/" & Me.MenuID
            If Not oFTP.DirectoryExists(Me.EntryID) Then
                oFTP.CreateDirectory(Me.EntryID)
            End If
            oFTP.ServerAddr = oFTP.ServerAddr & "/" & Me.EntryID
            dgvList.DataSource = oFTP.GetFileList
            oFTP = Nothing
        End If
    End Sub

    Private Sub btnDownLoad_Click(sender As Object, e As EventArgs) Handles btnDownLoad.Click
        DownLoad()
    End Sub

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        Upload()
    End Sub

    Private Sub btnRename_Click(sender As Object, e As EventArgs) Handles btnRename.Click
        Rename()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Delete()
    End Sub

    Private Sub ToolDownLoad_Click(sender As Object, e As EventArgs)
        DownLoad()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub ToolUpload_Click(sender As Object, e As EventArgs)
        Upload()
    End Sub

    Private Sub ToolRenameFile_Click(sender As Object, e As EventArgs)
        Rename()
    End Sub

    Private Sub ToolDeleteFile_Click(sender As Object, e As EventArgs)
        Delete()
    End Sub

    ''' <summary>
    ''' Refresh is reachable only from the grid's menu and reloads the current folder.
    ''' </summary>
    Private Sub ToolRefresh_Click(sender As Object, e As EventArgs)
        FtpRefresh()
    End Sub
End Class
