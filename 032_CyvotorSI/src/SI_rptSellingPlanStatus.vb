' A report form gathers period, branch, object, salesman, item-group and item filters, then runs
' the SI_rptSellingPlanStatus stored procedure and opens the report viewer. On print, a JS_MenuRun
' carries the filters, the session ID (RowID) and a query on a table whose name is built from
' JS_OutputName. The viewer opens only after the branch and item-group selections are saved and
' the procedure succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR
Imports System.Data.SqlClient
Public Class SI_rptSellingPlanStatus
	Inherits JS_Form

	Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		AP_Period1.Data("")
		CF_ObjectList1.Data(1, 1)
		CF_SaleManID2.Data(1, 3)
		CF_ItemList1.Data(0)
		Status = 1
		JS_ActionBar1.PrintEnable = True
	End Sub
	Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
		Dim _FR As New JS_MenuRun
		With _FR
			.ReportID = MenuID
			.ModuleID = "SI"
			.SessionID = RowID
			.PeriodID1 = AP_Period1.PeriodID1
			.PeriodID2 = AP_Period1.PeriodID2
			.Date1 = AP_Period1.Date1
			.Date2 = AP_Period1.Date2
			.BranchID = AP_BranchSelect1.Text
			.ObjectID = CF_ObjectList1.Text
			.SaleManID = CF_SaleManID2.Text
			.ItemID = CF_ItemList1.Text
			.OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_SaleManID2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
			.CanPrt = CanPrt
			' Doubling "]" keeps JS_OutputName inside the bracketed name; "a]b" gives
			' [za]]b_SI_tmpSellingPlanStatus].
			.SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_SI_tmpSellingPlanStatus]"
		End With
		' A failed save of either selection under the session ID stops before the procedure runs.
		If Not AP_BranchSelect1.Save(_FR.SessionID) Then : Exit Sub : End If
		If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then : Exit Sub : End If
		If RunSP(_FR) Then : MenuFR.JS_MenuFR(_FR) : End If
	End Sub
	Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
		Dim OK As Boolean = False
		Dim cmd As New SqlCommand
		Dim cnn As New SqlConnection(AP_Code.CNN())
		Try
			cnn.Open()
			With cmd
				.Connection = cnn
				' Zero removes the command time limit, so a long report never times out.
				.CommandTimeout = 0
				.Parameters.Clear()
				.CommandType = CommandType.StoredProcedure
				.CommandText = "SI_rptSellingPlanStatus"
				.Parameters.AddWithValue("@SessionID", _FR.SessionID)
				.Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
				.Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
				.Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
				.Parameters.AddWithValue("@SaleManID", _FR.SaleManID)
				.Parameters.AddWithValue("@ItemID", _FR.ItemID)
				.Parameters.AddWithValue("@OutputName", JS_OutputName)
				.ExecuteNonQuery()
			End With
			OK = True
		Catch ex As Exception
			' OK stays False, so PrintClick skips opening the viewer.
			JS_sErrShow(ex.Message, "Thông báo lỗi ...")
		Finally
			cnn.Close()
			cnn.Dispose()
			cmd.Dispose()
		End Try
		Return OK
	End Function
End Class
