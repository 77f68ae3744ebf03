' Lets the user attach files to a record and store them in the database. On load, the grid is set
' up and filled from the AP_spFileEmbed_List procedure. Add turns each file picked in a dialog
' into an unsaved row that holds the file's full local path. Save reads each row's file from that
' path as bytes and sends it through Save, which writes one file per call in its own connection
' and transaction.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports System.IO

Public Class JS_frmFileEmbed2
    ''' <summary>
    ''' Shared by File, the Add handler and the grid. New rows are added here and shown through the
    ''' DataSource binding.
    ''' </summary>
    Private _dtFile As New DataTable
    Public Property EntryID As String
    Public Property EntryName As String


    Private Sub GridFile()
        Dim _Col As New JS_GridCol("FEB", dgvFile)
        With dgvFile
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = True
            ' Editable so the Remarks text can be changed before saving. Users may delete rows,
            ' but cannot add blank ones.
            .ReadOnly = False

            .Columns("FileSize").Visible = False
            .Columns("CreatorID").Visible = False
            .Columns("CreatedDate").Visible = False
            .Columns("FileSize").Visible = False
        End With
    End Sub
    Private Sub File()
        ' An empty string is passed for @EntryID, so the list depends only on MenuID and not on
        ' the EntryID property.
        _dtFile = JS_fReturnDataTable("AP_spFileEmbed_List", New String() {"@MenuID", "@EntryID"}, _
                                    New Object() {MenuID, ""}, True)
        dgvFile.DataSource = _dtFile
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GridFile()
        ' GridFile runs first, so column visibility is set before the data is bound.
        File()
        Status = 1
        JS_ActionBar1.AddEnable = True
        JS_ActionBar1.SaveEnable = True
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Dim Dia As New OpenFileDialog
        With Dia
            .Multiselect = True
            .Title = "Chọn file hồ sơ cần lưu trữ"
            .Filter = "All file: *.*|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Rows are only added to the in-memory table. Nothing reaches the database until
                ' Save is clicked.
                For i As Integer = 0 To CInt(.FileNames.Count - 1)
                    Dim dr = _dtFile.NewRow

                    With dr
                        .Item("RowID") = JS_NewID()
                        ' FileName and Remarks both start as the bare name, for example
                        ' "report.PDF". FilePath keeps the full path, which the Save handler needs
                        ' to read the bytes later.
                        .Item("FileName") = Dia.SafeFileNames(i)
                        .Item("FileExt") = GetExt(Dia.FileNames(i))
                        .Item("Remarks") = Dia.SafeFileNames(i)
                        .Item("FilePath") = Dia.FileNames(i)
                    End With
                    _dtFile.Rows.Add(dr)
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns the text after the last dot, in lower case. For example, "C:\docs\report.PDF" gives
    ''' "pdf", "a.tar.gz" gives "gz", and a name with no dot gives "".
    ''' </summary>
    Private Function GetExt(ByVal _FileName As String) As String
        _FileName = Path.GetFileName(_FileName)
        Dim _Pos As Integer = _FileName.LastIndexOf(".")
        If _Pos < 0 Then Return ""
        Dim _Ext As String = _FileName.Substring(_Pos)
        _Ext = _Ext.Substring(1)
        Return _Ext.ToLower
    End Function
    Private Function Save(ByVal _FileName As String, ByVal _FileExt As String, ByVal _FileSize As Decimal, _
                          ByVal _FileSource As Byte(), ByVal _Remarks As String) As Boolean
        Dim bRes As Boolean = False
        Dim cmd As New SqlCommand
        Dim oConn As New SqlConnection(AP_Code.CNN())
        Dim tran As SqlTransaction = Nothing
        Try
            oConn.Open()
            ' Each call commits or rolls back alone. If one file fails, files saved by earlier
            ' calls stay in the database.
            tran = oConn.BeginTransaction("A")
            With cmd
                .Connection = oConn
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spFileEmbed_Save"
                .Parameters.AddWithValue("@RowID", JS_NewID)
                .Parameters.AddWithValue("@MenuID", MenuID)
                .Parameters.AddWithValue("@EntryID", EntryID)
                .Parameters.AddWithValue("@FileName", _FileName)
                .Parameters.AddWithValue("@FileExt", _FileExt)
                .Parameters.AddWithValue("@FileSize", _FileSize)
                .Parameters.AddWithValue("@FileSource", _FileSource)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@Remarks", _Remarks)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            bRes = True
        Catch ex As Exception
            ' If Open throws, tran is still Nothing. Rollback then fails, and that error is
            ' swallowed so the original message is still shown.
            Try
                tran.Rollback()
            Catch ex2 As Exception
            End Try
            JS_fMsgBox(ex.Message, MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Critical, JS_Enum.JS_MsgButton.OKOnly)
        Finally
            oConn.Close()
            oConn.Dispose()
            cmd.Dispose()
        End Try
        ' False after any exception, which has already been shown to the user.
        Return bRes
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        _dtFile.AcceptChanges()
        ' Reads values from the grid's cells rather than from _dtFile's rows, so rows the user
        ' deleted are skipped.
        For intRow As Integer = 0 To dgvFile.RowCount - 1
            Dim _FileName As String = dgvFile.Item("FileName", intRow).Value
            Dim _FileExt As String = dgvFile.Item("FileExt", intRow).Value
            Dim _Remarks As String = Convert.ToString(dgvFile.Item("Remarks", intRow).Value)
            Dim _FileSource As Byte() = JS_sFile2Byte(dgvFile.Item("FilePath", intRow).Value)
            Dim _Info As New IO.FileInfo(dgvFile.Item("FilePath", intRow).Value)
            ' Size is stored in megabytes. For example, 524288 bytes / 1048576 = 0.5.
            Dim _FileSize As Decimal = _Info.Length / (1024 * 1024)
            Save(_FileName, _FileExt, _FileSize, _FileSource, _Remarks)
        Next
        ' Set after every row has been attempted, whatever Save returned for each one.
        DialogResult = DialogResult.OK
    End Sub
End Class
