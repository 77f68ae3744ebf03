' Fetches a stored file by RowID from AP_tblFileEmbed, writes its bytes to disk, then shows it.
' Save runs first: it returns the written path, or "" when there is no data or no path was chosen,
' and it sets FileExt. Open then relies on that FileExt. For known document and image extensions
' it starts the file itself, and for anything else it shows the file's folder. Start errors in
' Open and OpenFolder are swallowed.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.DataPro

Public Class JS_FileEmbed
    Property RowID As String
    Private Property FileExt As String

    Public Function Save(ByVal _IsOpen As Boolean) As String
        Dim _Sql As String
        Dim _Dt As DataTable
        Dim _FilePath As String = ""
        Dim _FileName As String
        Dim _FileSource() As Byte = Nothing

        _Sql = "SELECT [FileName], FileExt, FileSource FROM AP_tblFileEmbed WHERE (RowID=@RowID)"
        Dim _ParName() As String = {"@RowID"}
        Dim _ParVal() As Object = {Me.RowID}
        _Dt = JS_fReturnDataTable(_Sql, _ParName, _ParVal, False)

        ' Column 1 is FileExt, so a row whose FileExt is null is treated the same as no row, and
        ' "" is returned.
        If _Dt.Rows.Count = 0 OrElse _Dt.Rows(0).Item(1) Is DBNull.Value Then
            MsgBox("Không có gì để Xem cả.")
            Return ""
        End If

        _FileSource = _Dt.Rows(0).Item("FileSource")
        FileExt = _Dt.Rows(0).Item("FileExt")
        _FileName = _Dt.Rows(0).Item("FileName")

        If _IsOpen Then
            ' GetFileName drops any directory part of the stored name, so "C:\a\report.pdf"
            ' becomes temp/report.pdf.
            _FilePath = Environ("temp") & "/" & System.IO.Path.GetFileName(_FileName)
        Else
            Dim _SaveDia As New SaveFileDialog
            With _SaveDia
                .Title = "Chọn thư mục lưu file"
                ' For FileExt "pdf" the filter is "*.pdf|*.pdf".
                .Filter = "*." & FileExt & "|*." & FileExt
                .FileName = _FileName
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    _FilePath = .FileName
                End If
            End With
        End If

        ' An empty path here means the dialog was cancelled, so nothing is written and "" is
        ' returned.
        If Not _FilePath.Equals("") Then
            JS_Byte2File(_FileSource, _FilePath)
        End If
        Return _FilePath
    End Function


    Public Sub Open(ByVal _FilePath As String)
        Dim _Open As Process

        ' FileExt is set only by Save, so call Save on this instance before Open.
        Select Case FileExt
            Case "pdf", "doc", "docx", "xls", "xlsx", "jpg", "jpeg", "bmp", "png", "gif", "tif", "ppt", "pptx", "pps", "ppsx", "txt"
                _Open = New Process
                With _Open
                    .StartInfo.WindowStyle = ProcessWindowStyle.Normal
                    .StartInfo.FileName = _FilePath
                    Try
                        .Start()
                    Catch
                    End Try
                End With
            Case Else
                OpenFolder(_FilePath)
        End Select
    End Sub

    Public Sub OpenFolder(ByVal _FilePath As String)

        Dim _FileInfo As New System.IO.FileInfo(_FilePath)

        Dim _Open As Process
        _Open = New Process
        With _Open
            .StartInfo.WindowStyle = ProcessWindowStyle.Normal
            ' FileName and WorkingDirectory are both the containing directory, not the file.
            .StartInfo.FileName = _FileInfo.DirectoryName
            .StartInfo.WorkingDirectory = _FileInfo.DirectoryName
            Try
                .Start()
            Catch
            End Try
        End With
    End Sub

End Class
