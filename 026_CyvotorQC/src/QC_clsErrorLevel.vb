' Wraps one error-level record and the list it belongs to: the properties hold a single level,
' DataLoad fills DataList and points BindSource at it for bound controls, and DataGet builds on
' DataLoad to copy the first matching row into the properties. DataSave and DataDel send the
' current properties to stored procedures, so LevelID must be set first, either by DataGet or by
' the caller. DataExists checks an ID separately, and DataPrint needs MenuAllow assigned before it
' runs.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar.Rendering
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.FR
Public Class QC_clsErrorLevel
    Sub New()
        MyBase.New()
    End Sub
    Public Property MenuAllow As JS_MenuAllow
    Public Property LevelID As String
    Public Property LevelName1 As String
    Public Property LevelName2 As String
    Public Property IsLocked As Boolean
    Public Property DataList As DataTable
    Public Property BindSource As BindingSource = New BindingSource
    ''' <summary>
    ''' The whole filter clause, including the WHERE keyword, goes to the find procedure as one
    ''' string, and BindSource is re-pointed on every call so bound controls see the newly returned
    ''' table.
    ''' </summary>
    Public Sub DataLoad(ByVal _Where As String)
        Dim _Name() As String = {"@Where"}
        Dim _Value() As Object = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("QC_spErrorLevel_Find", _Name, _Value, True)
        BindSource.DataSource = DataList
    End Sub
    Public Sub DataGet(ByVal _ID As String)
        Dim _Where As String
        LevelID = _ID
        ' Single quotes are doubled, so an ID such as A'1 becomes A''1 and stays inside the quoted
        ' literal.
        _Where = " WHERE (LevelID='" & Replace(LevelID, "'", "''") & "')"
        Call DataLoad(_Where)
        ' When nothing matches, LevelID still takes the new ID but the names and lock flag keep
        ' whatever values they had before.
        If DataList.Rows.Count > 0 Then
            LevelName1 = DataList.Rows(0)("LevelName1")
            LevelName2 = DataList.Rows(0)("LevelName2")
            IsLocked = DataList.Rows(0)("IsLocked")
        End If
    End Sub
    Public Function DataSave() As Boolean
        DataSave = False
        Dim _Name() As String = {"@LevelID", "@LevelName1", "@LevelName2", "@IsLocked",
                               "@CreatorID"}
        Dim _Value() As Object = {LevelID, LevelName1, LevelName2, IsLocked,
                               JS_UserID}
        DataSave = JS_fExecuteNonQuery("QC_spErrorLevel_Save", _Name, _Value, True)
    End Function
    Public Function DataDel() As Boolean
        DataDel = False
        Dim _Name() As String = {"@LevelID"}
        Dim _Value() As Object = {LevelID}
        DataDel = JS_fExecuteNonQuery("QC_spErrorLevel_Del", _Name, _Value, True)
    End Function
    ''' <summary>
    ''' Uses a local table instead of DataLoad, so DataList and BindSource are left as they were;
    ''' any row count above zero means the ID exists.
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String = " WHERE (LevelID='" & Replace(_ID, "'", "''") & "')"
        Dim _tmp As New DataTable
        Dim _Name() As String = {"@Where"}
        Dim _Value() As Object = {_Where}
        Dim Nbr As Integer
        _tmp = JS_fReturnDataTable("QC_spErrorLevel_Find", _Name, _Value, True)
        Nbr = _tmp.Rows.Count
        If Nbr > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub DataPrint()
        Dim _Menu As New JS_MenuRun
        With _Menu
            .ReportID = Me.MenuAllow.MenuID
            .ModuleID = "QC"
            .SQL = "SELECT * FROM QC_tblErrorLevel"
            .CanPrt = Me.MenuAllow.CanPrt
        End With
        Call JS_MenuFR(_Menu)
    End Sub
End Class
