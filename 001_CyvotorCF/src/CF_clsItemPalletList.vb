' Manages pallet records. DataLoad fills DataList and BindSource from a find procedure given a
' WHERE clause, and DataGet uses it for one PalletID, copying the first row into the properties.
' DataSave and DataDel send those properties back through procedures. DataExists checks an ID
' without touching DataList, and DataPrint opens a report over the whole pallet table.
Imports Cyvotor.Libs
Imports Microsoft.VisualBasic
Imports Cyvotor.Libs.Funs
Imports System.Data.SqlClient
Public Class CF_clsItemPalletList
    Public Property MenuAllow As JS_MenuAllow
    Public Property PalletID As String
    Public Property PalletText1 As String
    Public Property PalletText2 As String
    Public Property PalletStd As Decimal
    Public Property IsLocked As Boolean
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource
    Public Sub DataLoad(_Where As String)
        Dim _fName() As String = {"@Where"}
        Dim _fValue() As Object = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Data.JS_fReturnDataTable("CF_spItemPalletList_Find", _fName, _fValue, True)
        BindSource.DataSource = DataList
    End Sub
    Public Sub DataGet(_ID As String)
        PalletID = _ID
        ' Single quotes are doubled so the ID stays inside the literal, for example A'1 becomes
        ' 'A''1'.
        Dim _Where As String = " WHERE (PalletID='" & Replace(PalletID, "'", "''") & "')"
        DataLoad(_Where)
        ' When no row is found, PalletID is already the new value but the other properties keep
        ' their previous ones.
        If DataList.Rows.Count > 0 Then
            PalletText1 = DataList.Rows(0).Item("PalletText1")
            ' PalletText2 may be null and maps to an empty string. The other columns are assigned
            ' directly.
            PalletText2 = JS_fIsNull(DataList.Rows(0).Item("PalletText2"), "")
            PalletStd = DataList.Rows(0).Item("PalletStd")
            IsLocked = DataList.Rows(0).Item("IsLocked")
        End If

    End Sub
    Public Function DataSave() As Boolean

        Dim _fName() As String = {"PalletID", "@PalletText1", "@PalletText2", "@PalletStd", "@IsLocked", "@CreatorID"}
        ' CreatorID comes from Common.JS_UserID rather than from a property.
        Dim _fValue() As Object = {PalletID, PalletText1, PalletText2, PalletStd, IsLocked, Common.JS_UserID}
        Return Data.JS_fExecuteNonQuery("CF_spItemPalletList_Save", _fName, _fValue, True)
    End Function

    Public Function DataDel() As Boolean
        Dim _fName() As String
        DataDel = False
        Dim _fValue As Object

        Dim _Name() As String = {"PalletID"}
        Dim _Value() As Object = {PalletID}
        _fName = _Name
        _fValue = _Value
        Return Data.JS_fExecuteNonQuery("CF_spItemPalletList_Del", _fName, _fValue, True)
    End Function
    Public Function DataExists(_ID As String) As Boolean
        Dim _Where As String = " WHERE (PalletID='" & Replace(_ID, "'", "''") & "')"
        Dim _dt As New DataTable
        Dim _fName() As String = {"@Where"}
        Dim _fValue() As Object = {_Where}
        _dt = Data.JS_fReturnDataTable("CF_spItemPalletList_Find", _fName, _fValue, True)
        ' True when one or more rows match.
        If _dt.Rows.Count > 0 Then Return True Else Return False
    End Function
    Public Sub DataPrint()
        Dim _Rept As New JS_MenuRun
        With _Rept
            ' MenuAllow must be set before printing, since its menu ID and print right are read
            ' here.
            .ReportID = MenuAllow.MenuID
            .ModuleID = "CF"
            .SQL = "SELECT * FROM CF_tblItemPalletList"
            .CanPrt = MenuAllow.CanPrt
        End With
        Call FR.MenuFR.JS_MenuFR(_Rept)
    End Sub
End Class
