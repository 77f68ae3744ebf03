Public Module DataLoad
    ''' <summary>
    ''' One JS_Cache instance is shared by every combo this module sets up, so WelvotroCache
    ''' refreshes the same data those combos are handed.
    ''' </summary>
    Private _Cache As JS_Cache = New JS_Cache
    ''' <summary>
    ''' Passes the ID straight to JS_Cache.Refresh, where "CFO" reloads objects, "CFI" reloads items
    ''' and any other ID reloads both.
    ''' </summary>
    Public Sub WelvotroCache(ByVal _CacheID As String)
        _Cache.Refresh(_CacheID)
    End Sub
    Public Sub JS_sObjectList(ByRef cmb As JS_ComboEx, ByVal _iAllow As Byte, ByVal _Option As Byte)
        With cmb
            .ColumnShow = 2
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .FillterVisible = True
            .SQLValueMember = "ObjectID" : .SQLSearchID = "CFO"
            .SQLTableName = "CF_tblObjectList"
            ' CacheID copies SQLSearchID, so the search ID must be one of the keys
            ' JS_Cache.DataGet recognises ("CFO" or "CFI"); any other key returns Nothing there.
            .CacheID = .SQLSearchID
            .iAllow = _iAllow
            .iOption = _Option
            .Cached = _Cache
            ' DataCache runs last, after every property including Cached has been assigned.
            .DataCache()
        End With
    End Sub
    ''' <summary>
    ''' Same settings as the JS_ComboEx overload, applied to the grid column combo type.
    ''' </summary>
    Public Sub JS_sObjectList(ByRef cmb As JS_GridColComboEx, ByVal _iAllow As Byte, ByVal _Option As Byte)
        With cmb
            .ColumnShow = 2
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .FillterVisible = True
            .SQLValueMember = "ObjectID" : .SQLTableName = "CF_tblObjectList" : .SQLSearchID = "CFO"
            .CacheID = .SQLSearchID
            .iAllow = _iAllow
            .iOption = _Option
            .Cached = _Cache
            .DataCache()
        End With
    End Sub
    ''' <summary>
    ''' Item lists take no allow argument: iAllow is always set to 0.
    ''' </summary>
    Public Sub JS_sItemList(ByRef cmb As JS_ComboEx, ByVal _iOption As Byte)
        With cmb
            .ColumnShow = 2
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .FillterVisible = True
            .SQLValueMember = "ItemID" : .SQLTableName = "CF_tblItemList" : .SQLSearchID = "CFI"
            .CacheID = .SQLSearchID
            .iAllow = 0
            .iOption = _iOption
            .Cached = _Cache
            .DataCache()
        End With
    End Sub
    Public Sub JS_sItemList(ByRef cmb As JS_GridColComboEx, ByVal _iOption As Byte)
        With cmb
            .ColumnShow = 2
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .FillterVisible = True
            .SQLValueMember = "ItemID" : .SQLSearchID = "CFI"
            .SQLTableName = "CF_tblItemList"
            .CacheID = .SQLSearchID
            .iAllow = 0
            .iOption = _iOption
            .Cached = _Cache
            .DataCache()
        End With
    End Sub
End Module
Public Class JS_Cache
    Private _Object As JS_Object = New JS_Object
    Private _Item As JS_Item = New JS_Item
    ''' <summary>
    ''' Reload order in the fallback case is objects first, then items.
    ''' </summary>
    Sub Refresh(ByVal _CacheID As String)
        Select Case _CacheID
            Case "CFO" : _Object.DataLoad()
            Case "CFI" : _Item.DataLoad()
            Case Else
                _Object.DataLoad() : _Item.DataLoad()
        End Select
    End Sub
    ''' <summary>
    ''' Items are looked up by option alone, so _iAllow is ignored for "CFI": DataGet("CFI", 5, 1)
    ''' returns _Item(1).
    ''' </summary>
    Function DataGet(ByVal _CacheID As String, ByVal _iAllow As Byte, ByVal _iOption As Byte)
        Select Case _CacheID
            ' Uses the default indexed member of JS_Object with two arguments.
            Case "CFO" : Return _Object(_iAllow, _iOption)
            Case "CFI" : Return _Item(_iOption)
            Case Else
                Return Nothing
        End Select
    End Function
End Class
