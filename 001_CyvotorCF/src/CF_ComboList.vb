Imports Cyvotor.Libs

''' <summary>
''' Pickers for the CF lists that the part's screens choose from and that Libs' ComboCF has no
''' JS_ComboEx loader for (zones, provinces, item categories ...): "SELECT * FROM table ORDER BY id",
''' on the same shape as the ComboCF loaders. Table, column and search ID are the screens' own constants.
''' </summary>
Friend Module CF_ComboList
    Friend Sub JS_sCFList(ByRef cmb As JS_ComboEx, ByVal _Table As String, ByVal _ID As String, ByVal _SearchID As String, Optional ByVal _IsLocked As Boolean = False)
        Dim strSql As String = "SELECT * FROM " & _Table & IIf(_IsLocked, " WHERE (IsLocked=0)", "") & " ORDER BY " & _ID
        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = _Table
            .SQLValueMember = _ID
            .SQLSearchID = _SearchID
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub
End Module
