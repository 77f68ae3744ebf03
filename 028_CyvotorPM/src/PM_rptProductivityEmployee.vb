' A report form that runs a stored procedure and then opens its output. Loading resets the period,
' employee and item pickers and enables printing. A print click fills a JS_MenuRun with the
' module, report, session, dates and picker values. It then saves the branch and item-group
' selections under the session ID and calls RunSP. Only when every step succeeds is the request
' passed to MenuFR.JS_MenuFR. The report's SQL and the procedure's @OutputName both use
' JS_OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient
Imports Cyvotor.FR

#Region " Class declaration "
Public Class PM_rptProductivityEmployee
#Region " Class contructor "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
#End Region 'Class contructor   
#End Region 'Class declaration

#Region " ActionBar event handlers "

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        'Khai bÃ¡o FR
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "PM"
            .ReportID = MenuID
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .ItemID = CF_ItemList1.Text
            ' The selected texts of the four pickers are joined with no separator.
            .OptionText = AP_BranchSelect1.TextSelected + HR_EmployeeList1.TextSelected + CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The table name embeds JS_OutputName, the same value RunSP sends as @OutputName, so
            ' the report reads the table named for this output.
            .SQL = "SELECT * FROM [z" + JS_OutputName + "_PM_tmpProductivityEmployee]"
        End With

        'Save thÃ´ng tin cá»§a form vÃ o bÃ¬nh pháº¡m vi trong cÃ¡c stored store
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        ' Both saves are keyed by the session ID that RunSP also passes as @SessionID, and a
        ' failed save exits before the procedure runs.
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

#End Region 'ActionBar event handlers

#Region " Report Store "
    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Result As Boolean = False
        Dim _SQLComm As New SqlCommand
        Dim _SQLCnn As SqlConnection = Nothing
        ' Open is inside the Try, so a connection failure is shown to the user and the
        ' function returns False.
        Try
            _SQLCnn = New SqlConnection(AP_Code.CNN)
            _SQLCnn.Open()
            With _SQLComm
                .Connection = _SQLCnn
                ' A timeout of zero removes the limit, so a long report run blocks until the
                ' procedure finishes.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductivityEmployee"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only if ExecuteNonQuery did not throw; any exception leaves the
            ' result False after the message is shown.
            _Result = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection is still Nothing if its constructor threw, hence the check before
            ' closing.
            If _SQLCnn IsNot Nothing Then
                _SQLCnn.Close()
                _SQLCnn.Dispose()
            End If
            _SQLComm.Dispose()
        End Try
        Return _Result
    End Function
#End Region
End Class
