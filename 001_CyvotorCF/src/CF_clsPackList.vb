Imports Cyvotor.Libs
Imports Cyvotor.FR

''' <summary>
''' Holds one pack record as properties plus DataList, the rows found by the last DataLoad. DataGet
''' copies the first matching row into the properties. DataSave and DataDel send the current
''' property values, so the properties must be filled by DataGet or by assignment before either is
''' called.
''' </summary>
Public Class CF_clsPackList
    Public Property MenuAllow As JS_MenuAllow
    Public Property PackID As String
    Public Property PackName1 As String
    Public Property PackName2 As String
    Public Property iPack As Byte
    Public Property PackText1 As String
    Public Property PackText2 As String
    Public Property PackText3 As String
    Public Property IsLocked As Boolean
    Public Property DataList As DataTable
    ''' <summary>
    ''' BindSource is created once and only has its DataSource swapped on each load, so controls
    ''' bound to it stay bound when DataList is replaced.
    ''' </summary>
    Public Property BindSource As New BindingSource()
    Sub DataLoad(ByVal _Where As String)
        Dim _ParamName() As String = {"@Where"}
        Dim _ParamValue() As Object = {_Where}
        If Me.DataList Is Nothing Then Me.DataList = New DataTable()
        Me.DataList = Data.JS_fReturnDataTable("CF_spPackList_Find", _ParamName, _ParamValue, True)
        Me.BindSource.DataSource = Me.DataList
    End Sub
    Sub DataGet(ByVal _ID As String)
        Me.PackID = _ID
        ' Single quotes are doubled so they stay inside the quoted literal, e.g. A'1 becomes WHERE
        ' (PackID='A''1').
        Dim _Where As String = " WHERE (PackID='" & Replace(Me.PackID, "'", "''") & "')"
        Me.DataLoad(_Where)
        ' If no row matches, only PackID changes and the other properties keep their earlier
        ' values.
        If Me.DataList.Rows.Count > 0 Then
            Me.PackName1 = Me.DataList.Rows(0)("PackName1")
            ' JS_fIsNull turns a null column into an empty string. PackName1, iPack and IsLocked
            ' are assigned without that mapping.
            Me.PackName2 = JS_fIsNull(Me.DataList.Rows(0)("PackName2"), "")
            Me.iPack = Me.DataList.Rows(0)("iPack")
            Me.PackText1 = JS_fIsNull(Me.DataList.Rows(0)("PackText1"), "")
            Me.PackText2 = JS_fIsNull(Me.DataList.Rows(0)("PackText2"), "")
            Me.PackText3 = JS_fIsNull(Me.DataList.Rows(0)("PackText3"), "")
            Me.IsLocked = Me.DataList.Rows(0)("IsLocked")
        End If
    End Sub
    Function DataSave() As Boolean
        ' Names and values are paired by position, so both arrays must keep the same order.
        ' CreatorID is taken from JS_UserID, not from this object.
        Dim _ParamName() As String = {"PackID", "@PackName1", "@PackName2", "@iPack", "@PackText1", "@PackText2", "@PackText3", "@IsLocked", "@CreatorID"}
        Dim _ParamValue() As Object = {Me.PackID, Me.PackName1, Me.PackName2, Me.iPack, Me.PackText1, Me.PackText2, Me.PackText3, Me.IsLocked, JS_UserID}
        Return Data.JS_fExecuteNonQuery("CF_spPackList_Save", _ParamName, _ParamValue, True)
    End Function
    Function DataDel() As Boolean
        Dim _Return As Boolean = False
        Dim _ParamName() As String = {"PackID"}
        Dim _ParamValue() As Object = {Me.PackID}
        Return Data.JS_fExecuteNonQuery("CF_spPackList_Del", _ParamName, _ParamValue, True)
    End Function
    ''' <summary>
    ''' Runs the same find as DataLoad into a local table, so DataList and BindSource are left
    ''' unchanged. Returns True when at least one row matches.
    ''' </summary>
    Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String = " WHERE (PackID='" & Replace(_ID, "'", "''") & "')"
        Dim _Dt As New DataTable
        Dim _ParamName() As String = {"@Where"}
        Dim _ParamValue() As Object = {_Where}
        _Dt = Data.JS_fReturnDataTable("CF_spPackList_Find", _ParamName, _ParamValue, True)
        If _Dt.Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' MenuAllow must be set before this call, since it supplies the report ID and the print right
    ''' passed to JS_MenuFR.
    ''' </summary>
    Sub DataPrint()
        Dim _MR As New JS_MenuRun
        With _MR
            .ReportID = Me.MenuAllow.MenuID
            .ModuleID = "CF"
            ' The report reads the whole table, whatever filter the last DataLoad used.
            .SQL = "SELECT * FROM CF_tblPackList"
            .CanPrt = Me.MenuAllow.CanPrt
        End With
        JS_MenuFR(_MR)
    End Sub
End Class
