' Lets the user pick one file and store it, with remarks, through a single stored procedure call
' inside a transaction. Browsing puts the full path in txtFile and the bare file name in
' _FileName. Saving reads the file from that path, rejects it above 2 MB, and sends the bytes
' along with the name, the extension and the size in megabytes. The form closes with an OK result
' only when the commit succeeds.
Imports System.IO
Imports Cyvotor.Libs
Public Class JS_frmFileEmbed1
#Region "Property"
    Private _FileName As String
    Public Property EntryID As String
    Public Property EntryName As String
#End Region

#Region "Function dùng chung"
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim openFile As New OpenFileDialog
        With openFile
            .Multiselect = False
            .Title = "Chọn file hồ sơ cần lưu trữ"
            .Filter = "All file: *.*|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtFile.Text = .FileName
                _FileName = .SafeFileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the text after the last dot, lowercased, or an empty string when there is no dot;
    ''' for "Report.Final.PDF" the last dot gives ".PDF", then "pdf".
    ''' </summary>
    Private Function GetExt(ByVal _FileName As String) As String
        Dim sExt As String
        If _FileName.LastIndexOf(".") < 0 Then Return ""
        sExt = _FileName.Substring(_FileName.LastIndexOf("."))
        sExt = sExt.Substring(1)
        Return sExt.ToLower
    End Function

    ''' <summary>
    ''' Returns True only after the procedure runs and the transaction commits; on any exception it
    ''' attempts a rollback, shows the message and returns False.
    ''' </summary>
    Private Function Save(ByVal _FilePath As String) As Boolean
        Dim b As Boolean = False
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim cnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Dim sFileData As Byte()
        Dim FileCadres As Decimal
        sFileData = Nothing
        sFileData = Funs.JS_sFile2Byte(_FilePath)
        Dim fi As FileInfo = New FileInfo(_FilePath)
        ' Size in megabytes; a 3,145,728-byte file gives 3 and is rejected, while 1,572,864 bytes
        ' gives 1.5 and is stored with @FileSize 1.5.
        FileCadres = fi.Length / 1048576
        Dim tran As SqlClient.SqlTransaction = Nothing
        If FileCadres > 2 Then
            Subs.JS_sShowAlert("Dung lượng file nhúng vào phần mềm phải NHỎ HƠN 2Mb.", "Thông báo")
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
            Return False
        Else
            Try
                cnn.Open()
                tran = cnn.BeginTransaction("A")
                With cmd
                    .Connection = cnn
                    ' Zero removes the command timeout, so a large upload waits as long as the
                    ' server takes.
                    .CommandTimeout = 0
                    .Transaction = tran
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "AP_spFileEmbed_Save"
                    .Parameters.AddWithValue("@RowID", RowID)
                    .Parameters.AddWithValue("@MenuID", MenuID)
                    .Parameters.AddWithValue("@EntryID", EntryID)
                    .Parameters.AddWithValue("@FileName", _FileName)
                    .Parameters.AddWithValue("@FileExt", GetExt(_FileName))
                    .Parameters.AddWithValue("@FileSize", Decimal.Round(FileCadres, 2))
                    .Parameters.AddWithValue("@FileSource", sFileData)
                    .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)
                    .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                    .ExecuteNonQuery()
                End With
                tran.Commit()
                b = True
            Catch ex As Exception
                ' A failed rollback is ignored so the original error message is still shown.
                Try
                    tran.Rollback()
                Catch ex1 As Exception

                End Try
                Funs.JS_fMsgBox(ex.Message, MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Critical, JS_Enum.JS_MsgButton.OKOnly)
            Finally
                cnn.Close()
                cnn.Dispose()
                cmd.Dispose()
            End Try
            Return b
        End If
    End Function
#End Region

#Region "Event Form"
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' The sub exits when either check returns True; OrElse skips the file check once the
        ' remarks check has failed.
        If Funs.JS_fErrorPro(txtRemarks, 2, "") OrElse Funs.JS_fErrorPro(txtFile, 2, "") Then
            Exit Sub
        End If
        ' Reads from the full path in txtFile, while _FileName supplies only the stored name.
        If Save(txtFile.Text) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub JS_frmFileEmbed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        JS_ActionBar1.SaveEnable = True
        JS_ActionBar1.CloseEnable = True
        Me.CloseButton = True
    End Sub
#End Region

End Class
