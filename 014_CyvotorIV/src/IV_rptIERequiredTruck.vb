' Runs a report form: loading sets defaults, and printing gathers the chosen period, dates,
' branch, object and option into a JS_MenuRun. The print steps run in a fixed order. First the
' branch selection is saved under the session ID, then RunSP runs the stored procedure, then the
' run object is passed to the report viewer. Any failed step stops the sequence.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.Windows.Forms
Public Class IV_rptIERequiredTruck
    Inherits Libs.JS_Form
#Region "Khai bao bien noi bo"
    Private _AP As New Libs.JS_APSetup
#End Region

#Region "Form Events"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
        ' Both dates start as today, so printing straight away covers a single day.
        AP_PeriodDate1.Date1 = Today
        AP_PeriodDate1.Date2 = Today
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick


        Dim _frpt As New JS_MenuRun
        With _frpt

            .ReportID = MenuID
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iOption = JS_Option31.Value
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected
            .CanPrt = CanPrt

            ' The report reads a table named from JS_OutputName. RunSP passes the same name to the
            ' procedure as @OutputName, so the two must stay in step.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_IV_tmpIERequiredTruck]"

        End With
        ' A false return here means neither the procedure nor the viewer runs.
        If Not AP_BranchSelect1.Save(_frpt.SessionID) Then : Exit Sub : End If
        If Not RunSP(_frpt) Then : Exit Sub : End If
        FR.MenuFR.JS_MenuFR(_frpt)

    End Sub

#End Region
    Private Function RunSP(ByVal _FR As libs.JS_MenuRun) As Boolean
        RunSP = False
        Dim _myCommand As New SqlCommand
        Dim _mycnn As New SqlConnection(AP_Code.CNN)
        Try
            _mycnn.Open()
            With _myCommand

                .Connection = _mycnn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "IV_rptIERequiredTruck"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@Fillter", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With

            ' Set only when the procedure finishes without throwing; any error shows a message box
            ' and returns False.
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are closed and disposed whether or not the call failed.
            _mycnn.Close()
            _mycnn.Dispose()
            _myCommand.Dispose()
        End Try
    End Function

End Class
