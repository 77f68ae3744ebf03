Imports Cyvotor.Libs
Imports Cyvotor.FR

''' <summary>
''' Holds one stage record with its ParentID and IsParent flag, using the same find, get, save and
''' delete cycle. DataSave and DataDel act on the current StageID, so DataGet or assignment must set
''' it first.
''' </summary>
Public Class CF_clsStageList
    Public Property MenuAllow As JS_MenuAllow
    Public Property StageID As String
    Public Property StageName As String
    Public Property ParentID As String
    ''' <summary>
    ''' Both flags start as False, so a new stage saved without DataGet sends False for them.
    ''' </summary>
    Public Property IsParent As Boolean = False
    Public Property IsLocked As Boolean = False
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource()
    Sub DataLoad(ByVal _Where As String)
        Dim _ParamName() As String = {"@Where"}
        Dim _ParamValue() As Object = {_Where}
        ' Any table created here is immediately replaced by the find result on the next line.
        If Me.DataList Is Nothing Then Me.DataList = New DataTable()
        Me.DataList = Data.JS_fReturnDataTable("CF_spStageList_Find", _ParamName, _ParamValue, True)
        Me.BindSource.DataSource = Me.DataList
    End Sub
    Sub DataGet(ByVal _ID As String)
        Me.StageID = _ID
        ' The ID goes into a quoted literal, with each single quote doubled.
        Dim _Where As String = " WHERE (StageID='" & Replace(Me.StageID, "'", "''") & "')"
        Me.DataLoad(_Where)
        ' With no matching row, StageName, ParentID and both flags keep their previous values.
        If Me.DataList.Rows.Count > 0 Then
            Me.StageName = Me.DataList.Rows(0)("StageName")
            ' A stage loaded with a null ParentID holds an empty string, and that is what DataSave
            ' sends back.
            Me.ParentID = JS_fIsNull(Me.DataList.Rows(0)("ParentID"), "")
            Me.IsParent = Me.DataList.Rows(0)("IsParent")
            Me.IsLocked = Me.DataList.Rows(0)("IsLocked")
        End If
    End Sub
    Function DataSave() As Boolean
        ' The order of names must match the value array below entry for entry. The creator again
        ' comes from JS_UserID.
        Dim _ParamName() As String = {"StageID", "@StageName", "@ParentID", "@IsParent", "@IsLocked", "@CreatorID"}
        Dim _ParamValue() As Object = {Me.StageID, Me.StageName, Me.ParentID, Me.IsParent, Me.IsLocked, JS_UserID}
        Return Data.JS_fExecuteNonQuery("CF_spStageList_Save", _ParamName, _ParamValue, True)
    End Function
    Function DataDel() As Boolean
        Dim _Return As Boolean = False
        Dim _ParamName() As String = {"StageID"}
        Dim _ParamValue() As Object = {Me.StageID}
        Return Data.JS_fExecuteNonQuery("CF_spStageList_Del", _ParamName, _ParamValue, True)
    End Function
    ''' <summary>
    ''' Checks for a matching row without touching DataList, so a bound grid is not reloaded.
    ''' </summary>
    Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String = " WHERE (StageID='" & Replace(_ID, "'", "''") & "')"
        Dim _Dt As New DataTable
        Dim _ParamName() As String = {"@Where"}
        Dim _ParamValue() As Object = {_Where}
        _Dt = Data.JS_fReturnDataTable("CF_spStageList_Find", _ParamName, _ParamValue, True)
        If _Dt.Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function

    Sub DataPrint()
        Dim _MR As New JS_MenuRun
        With _MR
            .ReportID = Me.MenuAllow.MenuID
            .ModuleID = "BS"
            ' The printed report covers every stage, independent of the rows currently in
            ' DataList.
            .SQL = "SELECT * FROM CF_tblStageList"
            .CanPrt = Me.MenuAllow.CanPrt
        End With
        JS_MenuFR(_MR)
    End Sub
End Class
