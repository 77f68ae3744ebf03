' Form that collects filter choices for a virtual balance inventory report, fills an output table
' through the IV_rptVirtualBalance stored procedure, then shows the report. Load sets default
' filter values. The print click describes the report in a JS_MenuRun, saves the branch, account,
' store and item-group selections under its SessionID, and calls RunSP. The report is shown only
' when RunSP succeeds, and its SQL reads a table named from the same JS_OutputName passed to the
' procedure.
#Region "Option"
Option Strict On
Option Explicit On
#End Region

#Region "Import"
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
#End Region

Public Class IV_rptVirtualBalance
    Inherits JS_Form

#Region "Fields"
    ''' <summary>
    ''' Read only in Load, to decide whether the quantity option is offered.
    ''' </summary>
    Private _AP As New JS_APSetup
#End Region

#Region "Consctructors"
    ''' <summary>
    ''' Initialize a new instance of form IV_rptVirtualBalance
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Form Events"

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsInv=1)"
        CF_AccountSelect1.Value = 2
        CF_AccountSelect1.Text = "15*"
        JS_ActionBar1.PrintEnable = True
        Me.Status = 1
        optQty.Visible = _AP.IsVolQty
    End Sub

#End Region

#Region "Functions More"

    ''' <summary>
    ''' JS_ActionBar1_PrintClick
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' Checked adds 2 to the option's value, e.g. value 1 gives iOption 3 and ReportID
            ' MenuID & ".3"; unchecked keeps the value as is.
            .iOption = CInt(IIf(optQty.IsChecked, optQty.Value + 2, optQty.Value))
            .ReportID = MenuID & "." & .iOption.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .iData = 1
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_StoreSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_IV_tmpVirtualBalance]"
        End With
        ' Each selection save runs before the procedure, and any False result stops printing; the
        ' item group uses SaveN instead of Save.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_StoreSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False
        Dim Cmd As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN)
        Try
            CNN.Open()
            With Cmd
                .Connection = CNN
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptVirtualBalance"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only the end date is passed; the start date and periods are used just by the
                ' report description.
                .Parameters.AddWithValue("@DateEnd", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@IsPO", chkIsPO.Checked)
                .Parameters.AddWithValue("@IsSO", chkIsSO.Checked)
                .Parameters.AddWithValue("@IsPMF", chkIsPMF.Checked)
                .Parameters.AddWithValue("@IsPMD", chkIsPMD.Checked)
                ' The detail flag is always sent as 0 from this form.
                .Parameters.AddWithValue("@iDetail", 0)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs whether or not the procedure succeeded, releasing the connection and command.
            CNN.Close()
            CNN.Dispose()
            Cmd.Dispose()
        End Try
        Return bRunSP
    End Function
#End Region 
End Class
