' Holds the module's setup row: the constructor loads it at once through DataGet, and DataSave
' writes the three properties back inside a transaction, showing any failure to the user and
' returning False instead of throwing.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar.Rendering
Imports System.Data
Imports System.Data.SqlClient
Public Class QC_clsSetup
    Public Property IsDebt As Boolean
    Public Property DebtAcctID As String
    Public Property ProfileID As String
    Sub New()
        MyBase.New()
        Call DataGet()
    End Sub
    Public Sub DataGet()
        Dim _tmp As New DataTable
        _tmp = JS_fReturnDataTable("QC_spSetup_Get", True)
        If _tmp.Rows.Count > 0 Then
            IsDebt = _tmp.Rows(0)("IsDebt")
            DebtAcctID = JS_fIsNull(_tmp.Rows(0)("DebtAcctID"), "")
            ProfileID = JS_fIsNull(_tmp.Rows(0)("ProfileID"), "")
        Else
            IsDebt = False
            DebtAcctID = ""
            ProfileID = ""
        End If
    End Sub
    Public Function DataSave() As Boolean
        DataSave = False
        Dim CNN As SqlConnection = New SqlConnection(AP_Code.CNN())
        Dim Cmm As SqlCommand = New SqlCommand
        Dim Tran As SqlTransaction = Nothing
        Try
            CNN.Open()
            Tran = CNN.BeginTransaction("A")
            With Cmm
                .Connection = CNN
                ' A timeout of zero lets the command wait without limit.
                .CommandTimeout = 0
                .Transaction = Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "QC_spSetup_Save"
                .Parameters.AddWithValue("@IsDebt", IsDebt)
                .Parameters.AddWithValue("@DebtAcctID", DebtAcctID)
                .Parameters.AddWithValue("@ProfileID", ProfileID)
                .ExecuteNonQuery()
            End With
            Tran.Commit()
            DataSave = True
        Catch ex As Exception
            ' The rollback has its own Try because Tran is still Nothing when Open or
            ' BeginTransaction failed, and a rollback error must not replace the original message
            ' shown below.
            Try
                Tran.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            Cmm.Dispose()
        End Try
    End Function
End Class
