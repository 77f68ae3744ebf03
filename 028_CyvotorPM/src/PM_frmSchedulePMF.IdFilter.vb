' Holds one ID and offers predicates that test whether a DataRow's StoreID or PMID column equals
' it.
Imports Cyvotor.Libs
Imports Cyvotor.CZ.cz_ZDYBB
Imports GanttChart
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class PM_frmSchedulePMF
    Inherits JS_Form

    Friend Class IdFilter
        Public Id As String

        Public Function MatchesStoreID(ByVal row As DataRow) As Boolean
            ' String.Equals compares ordinally and case-sensitively, so an Id of "a1" does not
            ' match a StoreID of "A1".
            Return row.Field(Of String)("StoreID").Equals(Id)
        End Function

        Public Function MatchesPMID(ByVal row As DataRow) As Boolean
            Return row.Field(Of String)("PMID").Equals(Id)
        End Function
    End Class

End Class
