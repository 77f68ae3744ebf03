Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Public Class HI_frmPITCalc

    ''' <summary>
    ''' Loads the period picker with an empty argument and turns on the edit action that starts the
    ''' calculation.
    ''' </summary>
    Private Sub HI_frmPITCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CanEdit = True
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Each step must succeed, in this order: the branch selection and then the department
        ' selection are saved under RowID, and the first failure exits before the stored procedure
        ' runs.
        If Not BefRun() Then Exit Sub
        If Not AP_BranchSelect1.Save(RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(RowID) Then Exit Sub
        If Run() Then
            Subs.JS_sAuditLog(MenuID, "Exec", AP_PeriodDate1.PeriodID1, 0D)
            Funs.JS_fMsgBox("Đã thực hiện tính Thuế TNCN thành công.", MsgBoxStyle.OkCancel, Libs.JS_Enum.JS_MsgImage.Information, Libs.JS_Enum.JS_MsgButton.OK)
        End If
    End Sub

    ''' <summary>
    ''' Always returns True as written, so this check never stops a run.
    ''' </summary>
    Private Function BefRun() As Boolean
        BefRun = True
    End Function
    Private Function Run() As Boolean
        Run = False
        ' VB array bounds are upper indices: (3) holds four parameters, 0 to 3.
        Dim SParameter(3) As SqlParameter
        SParameter(0) = New SqlParameter
        SParameter(0).ParameterName = "@SessionID"
        ' The same RowID passed to both Save calls goes to the procedure as @SessionID.
        SParameter(0).Value = RowID
        SParameter(1) = New SqlParameter
        SParameter(1).ParameterName = "@PeriodID"
        ' The procedure gets PeriodID2, while the audit entry records PeriodID1.
        SParameter(1).Value = AP_PeriodDate1.PeriodID2
        SParameter(2) = New SqlParameter
        SParameter(2).ParameterName = "@BranchID"
        SParameter(2).Value = JS_BranchID
        SParameter(3) = New SqlParameter
        SParameter(3).ParameterName = "@UserID"
        SParameter(3).Value = JS_UserID
        ' Run stays False on failure, so no audit entry or message follows.
        If Data.JS_fExecuteNonQueryNoTrans("HI_spPIT_Calc", SParameter, True) Then Run = True
    End Function

End Class
