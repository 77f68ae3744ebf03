Imports System.Data
Imports System.Net
Imports System.Diagnostics
Imports System.ComponentModel

''' <summary>
''' Form that updates the application from the source stored in the [Update] table. It either copies
''' files from a folder or downloads an archive from a URL, and then starts UnRar.Bat in the startup
''' folder.
''' </summary>
Public Class Live
    Delegate Sub RunDownLoad()

    ''' <summary>
    ''' Destination folder, set to Application.StartupPath in Me_Load. Copied files, the downloaded
    ''' archive and UnRar.Bat are all placed or looked up here.
    ''' </summary>
    Private sToFolder As String
    ''' <summary>
    ''' Read from the first [Update] row. It picks download over copy, and Me_FormClosing also uses
    ''' it to block closing during a download.
    ''' </summary>
    Private IsUrl As Boolean

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' Kills every process whose upper-cased name contains ERP before files are replaced. The Try
    ''' wraps the whole loop, so one failed Kill skips the remaining processes.
    ''' </summary>
    Private Sub KillABC()
        Try
            Dim proc() As Diagnostics.Process
            proc = Diagnostics.Process.GetProcesses
            Dim i As Integer = 0
            Do While i < proc.Length
                If proc(i).ProcessName.ToUpper.Contains("ERP") Then proc(i).Kill()
                i += 1
            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' An empty path does nothing and the form stays open.
        If txtPath.Text = "" Then

        Else
            KillABC()

            ProgressBar1.Visible = True
            txtPath.Visible = False

            ' Lets the progress bar and hidden text box repaint before the copy blocks the UI
            ' thread.
            Application.DoEvents()

            Dim sFromFolder As String = txtPath.Text

            If IsUrl Then
                Dim thrDown As New Threading.Thread(AddressOf DownLoad)
                thrDown.Start()


                btnOK.Enabled = False
                btnCancel.Enabled = False

            Else
                ' Only a failure to list the folder reaches this Catch, because CopyFile shows and
                ' swallows per-file errors.
                Try
                    CopyFiles(sFromFolder)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    txtPath.Visible = True
                    ProgressBar1.Visible = False
                    Exit Sub
                End Try

                txtPath.Visible = True
                ProgressBar1.Visible = False
            End If

            If Not IsUrl Then
                MsgBox("Cập nhật thành công", MsgBoxStyle.OkOnly, "Thông báo...!")
            Else
                Exit Sub
            End If
            Application.Exit()

        End If
    End Sub

    ''' <summary>
    ''' Errors for one file are shown and swallowed, so the remaining files still get copied.
    ''' </summary>
    Private Sub CopyFile(ByVal sFromFileName As String, ByVal sToFileName As String)
        Try
            ' The FileIO call that My.Computer.FileSystem stands for: Mono's My proxy of this overload copies a
            ' directory instead of the file.
            Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sFromFileName, sToFileName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub CopyFiles(ByVal strDirectory As String)

        Dim dir As New IO.DirectoryInfo(strDirectory)
        Dim arrFI() As IO.FileInfo
        Try
            arrFI = dir.GetFiles()
        Catch : Throw
        End Try

        For Each fi As IO.FileInfo In arrFI
            ' Like compares with a trailing wildcard, so "Cyvotor.Live.exe" becomes
            ' "CYVOTOR.LIVE.EXE", matches "CYVOTOR.LIVE*" and is skipped.
            If fi.Name.ToUpper Like "Cyvotor.Live*".ToUpper Then

            Else
                ' GetFiles lists only top-level files, so every copy lands directly in sToFolder.
                Dim sToFileName As String = sToFolder & "\" & fi.Name
                CopyFile(fi.FullName, sToFileName)
            End If
            Application.DoEvents()
        Next fi

        ' The batch is started without waiting for it, and a failed start, such as a missing file,
        ' is ignored.
        Dim proc As New Process
        proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
        proc.StartInfo.FileName = sToFolder & "\" & "UnRar.Bat"
        Try
            proc.Start()
        Catch
        End Try

        proc = Nothing

    End Sub


    ''' <summary>
    ''' Runs on the thread from btnOK_Click. DownloadFileAsync returns at once, so this thread ends
    ''' while the transfer continues. A bad Uri shows its message and exits.
    ''' </summary>
    Sub DownLoad()
        Try
            Dim sDownToFile As String = sToFolder & "\" & "Welvotro.ERP.rar"

            Dim proc As New WebClient

            AddHandler proc.DownloadProgressChanged, AddressOf OnDownloadProgressChangedEventHandler
            AddHandler proc.DownloadFileCompleted, AddressOf OnDownloadCompleted
            proc.DownloadFileAsync(New Uri(txtPath.Text), sDownToFile)
        Catch ex As Exception
            MsgBox(ex.Message)
            Application.Exit()
        End Try
    End Sub

    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            ' Cancels user closes only while a URL download has disabled btnOK. Application.Exit
            ' closes carry another CloseReason, so they pass.
            e.Cancel = IsUrl AndAlso Not btnOK.Enabled
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dt As New DataTable
        Dim sSQL As String = "SELECT Path, IsUrl FROM [Update]"
        dt = SQLCE.JS_sCEDataTable(sSQL)
        ' Only the first row is used. With no rows, the path stays empty and IsUrl stays False.
        If dt.Rows.Count > 0 Then
            txtPath.Text = dt.Rows(0).Item("Path")
            IsUrl = dt.Rows(0).Item("IsUrl")
        End If
        sToFolder = Application.StartupPath

    End Sub

    Private Sub OnDownloadProgressChangedEventHandler(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        ' WebClient may raise this off the UI thread, so the call is re-queued through BeginInvoke
        ' before touching controls.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New DownloadProgressChangedEventHandler(AddressOf OnDownloadProgressChangedEventHandler), sender, e)
            Return
        End If
        ProgressBar1.Value = e.ProgressPercentage
        Me.Text = "Downloaded " & e.ProgressPercentage.ToString & "%"
    End Sub

    Private Sub OnDownloadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If e.Error IsNot Nothing Then MsgBox(e.Error.Message)
        ' An error shows its message and then exits; a cancellation exits silently. Both skip the
        ' batch.
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            Application.Exit()
            Exit Sub
        End If
        Threading.Thread.Sleep(500)

        Dim proc As New Process
        proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
        proc.StartInfo.FileName = sToFolder & "\" & "UnRar.Bat"
        Try
            proc.Start()
        Catch
        End Try
        proc = Nothing

        Application.Exit()
    End Sub
End Class
