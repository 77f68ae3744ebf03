' Collects a day count and a date range for one branch, machine and SOMRowID, then runs the
' SI_spMasterPlanInsert stored procedure inside a transaction. The caller sets the three
' properties before showing the form. Saving runs BefSave, then Save, and closes with OK only when
' both succeed; Close returns Cancel.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Public Class SI_frmMasterPlanInsert
    ''' <summary>
    ''' These three must be set before Load, which copies two into text boxes; all three go
    ''' unchanged into the procedure parameters.
    ''' </summary>
    Public Property BranchID As String
    Public Property MachineID As String
    Public Property SOMRowID As String

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtBranchID.Text = BranchID
        txtMachineID.Text = MachineID
        Status = 1
        JS_ActionBar1.SaveEnable = True
        JS_ActionBar1.CloseEnable = True

        ' Each opening starts at zero days with today in both date pickers.
        nudDayInsert.Value = 0
        cldDate1.Value = Today
        cldDate2.Value = Today

    End Sub

    Private Sub JS_ActionBar1_CloseClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.CloseClick
        DialogResult = DialogResult.Cancel
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then
            Exit Sub
        End If
        If Save() = False Then
            Exit Sub
        End If
        DialogResult = DialogResult.OK

    End Sub
#Region "Function"


    ''' <summary>
    ''' Kiểm tra dữ liệu trước khi lưu dữ liệu
    ''' </summary>
    ''' <remarks></remarks>
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(nudDayInsert, 2, "") Then Return False
        ' The range is checked only when chkDate2 is ticked; e.g. Date1 on the 10th and Date2 on
        ' the 8th gives a DateDiff of -2, which blocks the save.
        If chkDate2.Checked Then
            If DateDiff(DateInterval.Day, cldDate1.Value, cldDate2.Value) < 0 Then
                AP_Err.SetError(cldDate1, "Từ ngày phải <= Đến ngày")
                AP_Err.SetError(cldDate2, "Từ ngày phải <= Đến ngày")
                Return False
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Lưu dữ liệu Khai báo
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Save() As Boolean
        Dim bExec As Boolean = False
        Dim Cnn As New SqlConnection(AP_Code.CNN())
        Dim Cmd As New SqlCommand
        Dim Tran As SqlTransaction = Nothing
        Try
            Cnn.Open()
            ' Committing only after the procedure returns means an exception leaves nothing
            ' applied.
            Tran = Cnn.BeginTransaction("A")
            With Cmd
                .Connection = Cnn
                .CommandTimeout = 0
                .Transaction = Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spMasterPlanInsert"
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@SOMRowID", SOMRowID)
                .Parameters.AddWithValue("@MachineID", MachineID)
                .Parameters.AddWithValue("@DayInsert", nudDayInsert.Value)
                .Parameters.AddWithValue("@Date1", cldDate1.Value)
                .Parameters.AddWithValue("@Date2", cldDate2.Value)
                ' Date2 is always sent; @IsDate2 tells the procedure whether to use it.
                .Parameters.AddWithValue("@IsDate2", chkDate2.Checked)
                .ExecuteNonQuery()

            End With  'With Cmd
            Tran.Commit()
            bExec = True
        Catch Ex As Exception

            ' Rollback errors are swallowed, including when Open failed and Tran is still Nothing,
            ' so the first error's message is shown.
            Try
                Tran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close() : Cnn.Dispose() : Cmd.Dispose()
        End Try
        ' False after any failure, which keeps the dialog open.
        Return bExec
    End Function
#End Region
End Class
