Imports System.Data.SqlClient
Imports Cyvotor.Libs

Public Class DM_rptObjectLedger

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsDebt=1)"
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Cyvotor.Libs.JS_MenuRun()
        With _FR
            ' ReportID carries the option, e.g. MenuID + ".1" for option 1, to pick the layout.
            .ReportID = MenuID + "." + JS_Option21.Value.ToString
            .ModuleID = "DM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + CF_ObjectList1.TextSelected
            .CanPrt = CanPrt
            ' Option 1 reads the "A" tables and any other value the "O" tables, e.g. option 2
            ' gives LedgerO and LedgerO1. RunSP uses the same IIf to pick the procedure, so the
            ' two must change together.
            .SQL = "SELECT * FROM [z" + Common.JS_OutputName + "_DM_tmpObjectLedger" & IIf(JS_Option21.Value = 1, "A", "O") & "]"
            .SQL1 = "SELECT * FROM [z" + Common.JS_OutputName + "_DM_tmpObjectLedger" & IIf(JS_Option21.Value = 1, "A1", "O1") & "]"
        End With
        ' Branches and accounts reach the procedure only through SessionID, so both saves must
        ' succeed before it runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then
            Exit Sub
        End If
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then
            Exit Sub
        End If
        ' No viewer opens when the procedure fails.
        If RunSP(_FR) = False Then Exit Sub
        FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' RunSP is never set to False, so a failure returns the default Boolean value, False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As Cyvotor.Libs.JS_MenuRun) As Boolean
        Dim sp As New SqlCommand
        Dim cn As SqlConnection = New SqlConnection(Common.AP_Code.CNN)
        Try
            cn.Open()
            With sp
                .Connection = cn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                ' Gives DM_rptObjectLedgerA for option 1 and DM_rptObjectLedgerO otherwise,
                ' matching the tables named in PrintClick.
                .CommandText = "DM_rptObjectLedger" & IIf(JS_Option21.Value = 1, "A", "O")
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                ' The output name prefixes the tables this procedure fills, which SQL and SQL1
                ' then read.
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' The error is shown and RunSP returns False.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Closes and disposes in Finally, so the connection is freed even after an error.
            cn.Close()
            cn.Dispose()
            sp.Dispose()
        End Try
    End Function

End Class
