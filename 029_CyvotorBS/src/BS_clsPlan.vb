Imports Cyvotor.Libs

''' <summary>
''' Holds one plan record's fields. Records are read through BS_spPlan_Find using a WHERE-clause
''' string, and saved or deleted through stored procedures keyed by MRowID.
''' </summary>
Public Class BS_clsPlan
#Region "Property"
    Public Property MenuAllow As JS_MenuAllow
    Public Property SessionID As String
    Public Property MRowID As String
    Public Property DocumentDate As DateTime
    Public Property MemoVN As String
    Public Property MemoEG As String
    Public Property BranchID As String
    Public Property MQHY As String
    Public Property MQHYID As String
    Public Property ApplyID As String
    ''' <summary>
    ''' Starts at 2 until DataGet copies the stored value from a found row.
    ''' </summary>
    Public Property iApp As Byte = 2
    Public Property IsLocked As Boolean = False
    Public Property IsClosed As Boolean = False

    Public Property DataList As DataTable
    ''' <summary>
    ''' Each DataLoad rebinds this to the new DataList, so bound controls show the latest query
    ''' result.
    ''' </summary>
    Public Property BindSource As New BindingSource()
#End Region
#Region "Methods"

#Region "DataLoad"
    ''' <summary>
    ''' Sends the raw WHERE text to the find procedure and replaces DataList with the returned table
    ''' on every call.
    ''' </summary>
    Public Sub DataLoad(ByVal _Where As String)
        Dim pt As String() = {"@Where"}
        Dim pv As Object() = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("BS_spPlan_Find", pt, pv, True)
        BindSource.DataSource = DataList
    End Sub
#End Region
#Region "DataGet"
    Public Sub DataGet(ByVal _ID As String)
        MRowID = _ID
        ' Doubling single quotes keeps the ID inside the SQL literal, so O'Hare becomes 'O''Hare'.
        Dim _Where As String = " WHERE (MRowID='" & Replace(MRowID, "'", "''") & "')"
        DataLoad(_Where)
        ' When no row matches, MRowID still changes but every other property keeps its earlier
        ' value.
        If DataList.Rows.Count > 0 Then
            DocumentDate = DataList.Rows(0)("DocumentDate")
            ' Only the two memo columns map database nulls to an empty string; the other columns
            ' are assigned directly.
            MemoVN = JS_fIsNull(DataList.Rows(0)("MemoVN"), "")
            MemoEG = JS_fIsNull(DataList.Rows(0)("MemoEG"), "")
            BranchID = DataList.Rows(0)("BranchID")
            MQHY = DataList.Rows(0)("MQHY")
            MQHYID = DataList.Rows(0)("MQHYID")
            ApplyID = DataList.Rows(0)("ApplyID")
            iApp = DataList.Rows(0)("iApp")
            IsLocked = DataList.Rows(0)("IsLocked")
            IsClosed = DataList.Rows(0)("IsClosed")
        End If

    End Sub
#End Region
#Region "DataSave"
    ''' <summary>
    ''' Names in pt pair with values in pv by position, so both arrays must change together;
    ''' CreatorID comes from JS_UserID.
    ''' </summary>
    Public Function DataSave() As Boolean
        Dim pt As String() = {"MRowID", "@DocumentDate", "@MemoVN", "@MemoEG" _
                              , "@BranchID", "@MQHY", "@MQHYID", "@ApplyID" _
                              , "@iApp", "@CreatorID", "@SessionID"}
        Dim pv As Object() = {MRowID, DocumentDate, MemoVN, MemoEG _
                              , BranchID, MQHY, MQHYID, ApplyID _
                              , iApp, JS_UserID, SessionID}
        Return JS_fExecuteNonQuery("BS_spPlan_Save", pt, pv, True)
    End Function
#End Region
#Region "DataDel"
    Public Function DataDel() As Boolean
        Dim s As Boolean = False
        Dim pt As String() = {"MRowID"}
        Dim pv As Object() = {MRowID}
        Return JS_fExecuteNonQuery("BS_spPlan_Del", pt, pv, True)
    End Function
#End Region
#Region "DataExists"
    ''' <summary>
    ''' Runs the same lookup as DataGet into a local table, which leaves DataList and BindSource
    ''' untouched.
    ''' </summary>
    Public Function DataExists() As Boolean
        Dim _Where As String = " WHERE (MRowID='" & Replace(MRowID, "'", "''") & "')"
        Dim dt As New DataTable
        Dim pt As String() = {"@Where"}
        Dim pv As Object() = {_Where}
        dt = JS_fReturnDataTable("BS_spPlan_Find", pt, pv, True)
        If dt.Rows.Count > 0 Then Return True Else Return False
    End Function
#End Region

#Region "Sub Menu"

    ''' <summary>
    ''' MenuAllow must be set first, or reading MenuID throws; the report query covers the whole
    ''' table, not just MRowID.
    ''' </summary>
    Public Sub DataPrint()
        Dim r As New JS_MenuRun
        With r
            .ReportID = MenuAllow.MenuID
            .ModuleID = "BS"
            .SQL = "SELECT * FROM BS_tblPlan"
            .CanPrt = MenuAllow.CanPrt
        End With
        FR.MenuFR.JS_MenuFR(r)
    End Sub

#End Region

#End Region
End Class
