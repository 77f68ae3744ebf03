' Holds the fixed-asset setup value DepStyle. The constructor reads it from the first row of
' FA_tblSetup, and Save writes it back through a stored procedure inside one transaction.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Public Class JS_FASetup
    Public Property DepStyle As String = "01"
    Public Sub New()
        Dim dt As New DataTable
        Dim sql As String = "SELECT TOP(1) * FROM FA_tblSetup"
        dt = JS_fReturnDataTable(sql, False)
        ' An empty setup table keeps the default "01".
        If dt.Rows.Count > 0 Then
            Me.DepStyle = CStr(dt.Rows(0)("DepStyle"))
        End If
    End Sub
    ''' <summary>
    ''' Returns True only after the commit. On failure it rolls back, shows the message and returns
    ''' False.
    ''' </summary>
    Public Function Save()
        Dim iResult As Boolean = False
        Dim Com As SqlCommand = New SqlCommand
        Dim cnn As SqlConnection = New SqlConnection(Common.AP_Code.CNN())
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With Com
                .Connection = cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_spSetup_Save"
                .Parameters.AddWithValue("@DepStyle", Me.DepStyle)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            iResult = True
        Catch ex As Exception
            ' tran is still Nothing if Open or BeginTransaction failed, so the rollback is guarded
            ' and its own error is dropped.
            Try
                tran.Rollback()
            Catch ex1 As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether the save succeeded or not.
            cnn.Close()
            cnn.Dispose()
            Com.Dispose()
        End Try
        Return iResult
    End Function
End Class
