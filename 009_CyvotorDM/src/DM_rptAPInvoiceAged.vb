' Builds and prints an aged accounts-payable report by invoice. On load it sets up the period,
' object and account selectors and limits the account picker to debt accounts. On print it gathers
' the filter values into a JS_MenuRun and saves the branch and account selections under the
' session ID. It then runs the DM_rptAPInvoiceAged stored procedure and, only if that succeeds,
' hands the run object to the report menu, which reads the table named in its SQL.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR
Imports System.Data
Imports System.Data.SqlClient
''' <summary>
''' Tổng hợp công nợ phải trả theo hóa đơn
''' </summary>
''' <remarks></remarks>
Public Class DM_rptAPInvoiceAged
    Inherits Libs.JS_Form
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '3%')"

        Status = 1

        JS_ActionBar1.PrintEnable = True
        ' Defaults the end date to the current day; RunSP sends it as @DateEnd.
        AP_PeriodDate1.Date2 = Today
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID                           '@ReportID,--Mã biểu báo cáo
            .ModuleID = "DM"                               '@ModuleID,--Mã Module đang gọi hàm báo cáo
            .SessionID = RowID                           '@SessionID,--Mã phiên làm việc
            ''--Các điều kiện in chọn theo từng báo cáo
            .PeriodID1 = AP_PeriodDate1.PeriodID1           '@PeriodID1,--Kỳ1
            .PeriodID2 = AP_PeriodDate1.PeriodID2           '@PeriodID2,--Kỳ2
            .Date1 = AP_PeriodDate1.Date1                  '@Date1,--Ngày 1
            .Date2 = AP_PeriodDate1.Date2                  '@Date2,--Ngày 2
            ' CInt rounds the spinner value to a whole number of days, which the procedure
            ' receives as @iDay for the aging bucket length.
            .Year2 = CInt(nudiDay.Value)               '@Year2, Nhóm tuổi theo chu kỳ (ngày)
            .BranchID = AP_BranchSelect1.Text                '@BranchID,--Mã chi nhánh
            .ObjectID = CF_ObjectList1.Text                '@ObjectID,--Mã đối tượng
            .iData = CByte(JS_iData1.Value)
            ' With the box checked and text "HD*01", EntryID becomes "HD%01", a LIKE pattern.
            ' Unchecked gives "%", which matches any invoice number.
            .EntryID = CStr(IIf(chkInvNo.Checked, Replace(CStr(JS_fIsNull(txtInvNo.Text, "%")), "*", "%"), "%"))                '@EntryID,--Số hóa đơn
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + CF_ObjectList1.TextSelected
            .SQL = "SELECT * FROM [z" + Cyvotor.Libs.Common.JS_OutputName + "_DM_tmpAPInvoiceAged]"
            .CanPrt = CanPrt
        End With


        ' RunSP sends neither branch nor account as a parameter, so these choices reach the
        ' procedure only through saves keyed by the session ID. A failed save stops printing.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then
            Exit Sub
        End If

        If Not CF_AccountSelect1.Save(_FR.SessionID) Then
            Exit Sub
        End If

        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery completes. Any exception is shown to the user and
    ''' yields False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False
        Dim SQLComm As New SqlCommand
        Dim SQLConn = New SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN())

        Try
            SQLConn.Open()
            With SQLComm
                .Connection = SQLConn
                ' Zero removes the command time limit, so a long aging run is not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptAPInvoiceAged"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@DateEnd", _FR.Date2)    '//NGÀY 
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@InvNo", _FR.EntryID)
                .Parameters.AddWithValue("@iDay", _FR.Year2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                ' This is the same prefix used to build the table name in the SQL that the report
                ' selects from.
                .Parameters.AddWithValue("@OutputName", Cyvotor.Libs.Common.JS_OutputName)

                .ExecuteNonQuery()
            End With
            bRunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConn.Close()
            SQLConn.Dispose()
            SQLComm.Dispose()
        End Try

        Return bRunSP
    End Function
End Class
