' Wraps one error-list entry, which ties an error to a group and a level through GroupID and
' LevelID. DataLoad fills DataList with the rows matching a filter and binds it to BindSource,
' DataGet uses it to load one entry's properties from the first matching row, and DataSave and
' DataDel push the current properties to stored procedures. DataExists checks an ID without
' touching DataList, and DataPrint hands a joined query to the report runner.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar.Rendering
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.FR
Public Class QC_clsErrorList
    Sub New()
        MyBase.New()
    End Sub
    Public Property MenuAllow As JS_MenuAllow
    Public Property ErrorID As String
    Public Property ErrorName1 As String
    Public Property ErrorName2 As String
    Public Property GroupID As String
    Public Property LevelID As String
    Public Property IsLocked As Boolean
    Public Property DataList As DataTable
    Public Property BindSource As BindingSource = New BindingSource
    Public Sub DataLoad(ByVal _Where As String)
        Dim _Name() As String = {"@Where"}
        Dim _Value() As Object = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("QC_spErrorList_Find", _Name, _Value, True)
        BindSource.DataSource = DataList
    End Sub
    ''' <summary>
    ''' When no row matches, ErrorID takes the new ID while the names, group, level and lock flag
    ''' keep their earlier values.
    ''' </summary>
    Public Sub DataGet(ByVal _ID As String)
        Dim _Where As String
        ErrorID = _ID
        _Where = " WHERE (ErrorID='" & Replace(ErrorID, "'", "''") & "')"
        Call DataLoad(_Where)
        If DataList.Rows.Count > 0 Then
            ErrorName1 = DataList.Rows(0)("ErrorName1")
            ErrorName2 = DataList.Rows(0)("ErrorName2")
            GroupID = DataList.Rows(0)("GroupID")
            LevelID = DataList.Rows(0)("LevelID")
            IsLocked = DataList.Rows(0)("IsLocked")
        End If
    End Sub
    ''' <summary>
    ''' Names and values are kept in matching order, position for position, and the creator is
    ''' always the current user in JS_UserID rather than a property of this object.
    ''' </summary>
    Public Function DataSave() As Boolean
        DataSave = False
        Dim _Name() As String = {"@ErrorID", "@ErrorName1", "@ErrorName2",
                                 "@GroupID", "@LevelID",
                                 "@IsLocked",
                                 "@CreatorID"}
        Dim _Value() As Object = {ErrorID, ErrorName1, ErrorName2,
                                  GroupID, LevelID,
                                  IsLocked,
                                  JS_UserID}
        DataSave = JS_fExecuteNonQuery("QC_spErrorList_Save", _Name, _Value, True)
    End Function
    Public Function DataDel() As Boolean
        DataDel = False
        Dim _Name() As String = {"@ErrorID"}
        Dim _Value() As Object = {ErrorID}
        DataDel = JS_fExecuteNonQuery("QC_spErrorList_Del", _Name, _Value, True)
    End Function
    ''' <summary>
    ''' Runs the same find procedure into a local table, so DataList and BindSource stay as they
    ''' were; any row count above zero means the ID is taken.
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String = " WHERE (ErrorID='" & Replace(_ID, "'", "''") & "')"
        Dim _tmp As New DataTable
        Dim _Name() As String = {"@Where"}
        Dim _Value() As Object = {_Where}
        Dim Nbr As Integer
        _tmp = JS_fReturnDataTable("QC_spErrorList_Find", _Name, _Value, True)
        Nbr = _tmp.Rows.Count
        If Nbr > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' MenuAllow must be assigned first, since its MenuID and CanPrt are read without a check.
    ''' </summary>
    Public Sub DataPrint()
        Dim _Menu As New JS_MenuRun
        With _Menu
            .ReportID = Me.MenuAllow.MenuID
            .ModuleID = "QC"
            ' The LEFT JOINs keep errors whose group or level has no match, with the looked-up
            ' names coming back null for those rows.
            .SQL = "SELECT E.*, G.GroupName1, L.LevelName1 FROM QC_tblErrorList E LEFT JOIN QC_tblErrorGroup G ON G.GroupID = E.GroupID LEFT JOIN QC_tblErrorLevel L ON L.LevelID = E.LevelID"
            .CanPrt = Me.MenuAllow.CanPrt
        End With
        Call JS_MenuFR(_Menu)
    End Sub
End Class
