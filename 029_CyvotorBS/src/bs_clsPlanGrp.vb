' Reads the rows stored for MRowID through a stored procedure into DataList, and writes that table
' back under the caller's SessionID through a save procedure; set MRowID before DataLoad and
' SessionID before DataSave.
Imports System.Data
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Public Class BS_clsPlanGrp
    Public Property MRowID As String
    Public Property SessionID As String
    Public Property DataList As DataTable
    Public Sub DataLoad()
        Dim _Para() As String = {"@MRowID"}
        Dim _Data() As Object = {Me.MRowID}
        If (Me.DataList Is Nothing) Then Me.DataList = New DataTable
        Me.DataList = Libs.Data.JS_fReturnDataTable("BS_spPlanGrp_Load", _Para, _Data, True)
    End Sub
    Public Function DataSave() As Boolean
        ' DataList must not be Nothing here, so call DataLoad or assign a table first.
        DataList.AcceptChanges()
        Dim _Command As New SqlCommand()
        With _Command
            .Parameters.Clear()
            .CommandText = "BS_spPlanGrpTmp_Save"
            .Parameters.Add("@GroupID", SqlDbType.VarChar, 30, "GroupID")
            .Parameters.Add("@Ratio", SqlDbType.Decimal, 30, "Ratio")
            .Parameters.AddWithValue("@SessionID", Me.SessionID)
        End With
        Return Libs.Data.JS_fExecuteDataTable(Me.DataList, _Command)
    End Function
End Class
