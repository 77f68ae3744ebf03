Imports Cyvotor.Libs

''' <summary>
''' The retail combo lists, on the pattern of Libs' ComboCF: the bill categories of RM_frmRetailList.
''' </summary>
Public Module ComboRM
    ''' <summary>
    ''' The grid-column list reads this query directly: only unlocked retail lists, ordered by
    ''' RetailID.
    ''' </summary>
    Private Const RetailSQL As String = "SELECT * FROM RM_tblRetailList WHERE (IsLocked=0) ORDER BY RetailID"

    Public Sub RM_sRetailList(ByRef cmb As JS_ComboEx)
        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "RM_tblRetailList"
            .SQLValueMember = "RetailID"
            .SQLException = ""
            .SQLSearchID = "RMR"
            .SQLSource = "RM_spRetailList_Load"
            .IsUseSP = True
            .ParaName = New String() {"@UserID"}
            .ParaValue = New Object() {JS_UserID}
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The grid-column version uses RetailSQL with no user parameter and no SQLException, so it
    ''' lists every unlocked retail list.
    ''' </summary>
    Public Sub RM_sRetailList(ByRef cmb As JS_GridColComboEx)
        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "RM_tblRetailList"
            .SQLValueMember = "RetailID"
            .SQLSearchID = "RMR"
            .SQLSource = RetailSQL
            .DataLoad()
        End With
    End Sub
End Module
