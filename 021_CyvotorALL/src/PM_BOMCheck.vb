Imports Cyvotor.Libs

''' <summary>
''' Checks that each product line of a grid (columns named by FItemID, FColorID, FItemSize) has a
''' verified production norm (PM_spProductionNorm_Verified); the lines without one are listed.
''' </summary>
Public Class PM_BOMCheck
    Property Grid As DataGridView
    Property FItemID As String = "FItemID"
    Property FColorID As String = "FColorID"
    Property FItemSize As String = "FItemSize"

    ''' <summary>
    ''' The number of product lines without a verified norm: 0 when every line has one.
    ''' </summary>
    Public Function Check() As Integer
        Dim _Missing As New DataTable
        _Missing.Columns.Add("ItemID") : _Missing.Columns.Add("ColorID") : _Missing.Columns.Add("ItemSize")
        For Each _Row As DataGridViewRow In Grid.Rows
            If _Row.IsNewRow Then Continue For
            Dim _ItemID As String = Funs.JS_fIsNull(_Row.Cells(FItemID).Value, "")
            If _ItemID.Equals("") Then Continue For
            Dim _ColorID As String = Funs.JS_fIsNull(_Row.Cells(FColorID).Value, "")
            Dim _ItemSize As Object = Funs.JS_fIsNull(_Row.Cells(FItemSize).Value, 0)
            Dim _DataTable As DataTable = Data.JS_fReturnDataTable("PM_spProductionNorm_Verified", New String() {"@MRowID", "@FItemID", "@FColorID", "@FItemSize"}, New Object() {"", _ItemID, _ColorID, _ItemSize}, True)
            If _DataTable.Rows.Count <= 0 Then _Missing.Rows.Add(_ItemID, _ColorID, _ItemSize)
        Next
        If _Missing.Rows.Count > 0 Then Subs.JS_sErrorList(_Missing, "Các sản phẩm chưa có định mức sản xuất được duyệt.")
        Return _Missing.Rows.Count
    End Function
End Class
