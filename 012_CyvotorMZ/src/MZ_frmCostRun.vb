Imports Cyvotor.Libs
Imports System.Data.SqlClient

''' <summary>
''' The costing runs of MenuMZ (cost by BOM, norm and mixed methods, the 62x transfer, the data
''' check): for a period, the chosen branches and a data layer, "Thực hiện" runs the screen's
''' SPName. Rows the procedure returns are the problems it found, and are listed.
''' </summary>
Public Class MZ_frmCostRun
    Protected SPName As String = ""

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        Status = 1
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The procedure reads the branch choice saved under the SessionID.
        If Not AP_BranchSelect1.Save(RowID) Then Exit Sub
        JS_sWait(True, "Đang thực hiện...")
        Dim _dt As DataTable = RunSP()
        JS_sWait(False, "")
        If _dt Is Nothing Then Exit Sub
        JS_sAuditLog(MenuID, "Exec", AP_PeriodDate1.PeriodID1, 0D)
        If _dt.Rows.Count > 0 Then
            JS_sErrorList(_dt, Text)
        Else
            JS_sShowAlert("Đã thực hiện xong.", Text)
        End If
    End Sub

    Private Function RunSP() As DataTable
        Dim Cmm As New SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN())
        Try
            Cnn.Open()
            With Cmm
                .Connection = Cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = SPName
                .Parameters.AddWithValue("@SessionID", RowID)
                .Parameters.AddWithValue("@PeriodID", AP_PeriodDate1.PeriodID1)
                .Parameters.AddWithValue("@iData", CByte(JS_iData1.Value))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
            End With
            Dim _dt As New DataTable
            Using da As New SqlDataAdapter(Cmm)
                da.Fill(_dt)
            End Using
            Return _dt
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return Nothing
        Finally
            Cnn.Close() : Cnn.Dispose() : Cmm.Dispose()
        End Try
    End Function
End Class
