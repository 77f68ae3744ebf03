' Follows the same load-then-save flow as the group plan class, keyed by MRowID, but each row
' carries a KPI id with its ratio, plan mark and plan value.
Imports System.Data
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Public Class BS_clsPlanKPI
    Public Property MRowID As String
    Public Property SessionID As String
    Public Property DataList As DataTable
    Public Sub DataLoad()
        Dim _Para() As String = {"@MRowID"}
        Dim _Data() As Object = {Me.MRowID}
        If (Me.DataList Is Nothing) Then Me.DataList = New DataTable
        Me.DataList = Libs.Data.JS_fReturnDataTable("BS_spPlanKPI_Load", _Para, _Data, True)
    End Sub
    Public Function DataSave() As Boolean
        DataList.AcceptChanges()
        Dim _Command As New SqlCommand()
        With _Command
            .Parameters.Clear()
            .CommandText = "BS_spPlanKPITmp_Save"
            ' Each Add with a column name as its fourth argument binds the parameter to that
            ' DataList column, while @SessionID below holds one value shared by the whole command.
            .Parameters.Add("@KPIID", SqlDbType.VarChar, 30, "KPIID")
            .Parameters.Add("@Ratio", SqlDbType.Decimal, 30, "Ratio")
            .Parameters.Add("@PlanMark", SqlDbType.Decimal, 18, "PlanMark")
            .Parameters.Add("@PlanValue", SqlDbType.Decimal, 8, "PlanValue")
            .Parameters.AddWithValue("@SessionID", Me.SessionID)
        End With
        Return Libs.Data.JS_fExecuteDataTable(Me.DataList, _Command)
    End Function
End Class
