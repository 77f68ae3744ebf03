''' <summary>
''' Builds and prints the journal ledger report. On load it initialises the period picker and
''' enables printing. On print it packs the period, branch, data and option choices into a
''' JS_MenuRun request and saves the branch and transaction selections under the form's RowID as
''' session. It then runs the GJ_rptJournalLedger stored procedure and opens the report viewer only
''' if that call succeeds, with the viewer reading from a table named by the output name.
''' </summary>
Public Class GJ_rptJournalLedger
    Inherits Libs.JS_Form

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")

        Me.Status = 1
        JS_ActionBar1.PrintEnable = True

    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            ' The selected option is appended to the menu ID, so menu "GJ01" with option 2 gives
            ' "GJ01.2".
            .ReportID = Me.MenuID & "." & JS_Option21.Value.ToString
            .ModuleID = "GJ"
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = JS_iData1.Value
            .iOption = JS_Option21.Value
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = Me.CanPrt
            ' Builds the table name as "z" + output name + "_GJ_tmpJournalLedger", doubling any
            ' "]" so the bracketed name stays intact; RunSP passes the same output name to the
            ' procedure.
            .SQL = "SELECT * FROM [z" & CStr(Libs.Common.JS_OutputName).Replace("]", "]]") & "_GJ_tmpJournalLedger]"

        End With
        ' Both selections are saved under the SessionID that RunSP later passes to the procedure;
        ' if either save returns False, nothing runs or prints.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not AP_TransSelect1.Save(_FR.SessionID) Then Exit Sub

        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)

    End Sub
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim _return As Boolean = False
        Dim sp As New SqlClient.SqlCommand
        Dim cn As SqlClient.SqlConnection = Nothing
        Try
            cn = New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())
            cn.Open()
            With sp
                .Connection = cn
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "GJ_rptJournalLedger"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            _return = True
        Catch ex As Exception
            ' The error is shown and swallowed, so _return stays False and the caller skips the
            ' viewer.
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            If cn IsNot Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            sp.Dispose()
        End Try
        Return _return
    End Function

End Class
