' Loads the object rows for MRowID and a caller-given apply id into DataList, and passes that
' table to the shared save routine, with ObjectID bound from its column and SessionID fixed.
Imports System.Data
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Public Class BS_clsPlanObj
    Public Property MRowID As String
    Public Property SessionID As String
    Public Property DataList As DataTable
    Public Sub DataLoad(ByVal _ApplyID As String)
        ' Names in _Para and values in _Data line up by index: @MRowID with MRowID, and @ApplyID
        ' with _ApplyID.
        Dim _Para() As String = {"@MRowID", "@ApplyID"}
        Dim _Data() As Object = {Me.MRowID, _ApplyID}
        If (Me.DataList Is Nothing) Then Me.DataList = New DataTable
        Me.DataList = Libs.Data.JS_fReturnDataTable("BS_spPlanObj_Load", _Para, _Data, True)
    End Sub
    Public Function DataSave() As Boolean
        DataList.AcceptChanges()
        Dim _Command As New SqlCommand()
        With _Command
            .Parameters.Clear()
            .CommandText = "BS_spPlanObjTmp_Save"
            .Parameters.Add("@ObjectID", SqlDbType.VarChar, 50, "ObjectID")
            .Parameters.AddWithValue("@SessionID", Me.SessionID)
        End With
        Return Libs.Data.JS_fExecuteDataTable(Me.DataList, _Command)
    End Function
End Class
