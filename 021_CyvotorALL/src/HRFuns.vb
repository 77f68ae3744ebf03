''' <summary>
''' Wraps two SQL scalar functions, dbo.PITGross and dbo.PITFree, each called with a PIT ID and an
''' amount through a parameterized SELECT. Each returns the single cell of the first row, or 0 when
''' no row comes back. The two functions share no state and need no call order.
''' </summary>
Public Module HRFuns
    Function JS_fPITGross(ByVal _PITID As String, ByVal _IncomeGrossAftDed As Decimal) As Decimal
        Dim _DataTable As New DataTable()
        _DataTable = Cyvotor.Libs.Data.JS_fReturnDataTable("SELECT dbo.PITGross(@PITID,@IncomeGrossAftDed)", New String() {"@PITID", "@IncomeGrossAftDed"}, New Object() {_PITID, _IncomeGrossAftDed}, False)
        If _DataTable.Rows.Count > 0 Then
            Return _DataTable.Rows(0)(0)
        End If
        Return 0
    End Function
    Function JS_fPITFree(ByVal _PITID As String, ByVal _PITAmt As Decimal) As Decimal
        Dim _DataTable As New DataTable()
        _DataTable = Cyvotor.Libs.Data.JS_fReturnDataTable("SELECT dbo.PITFree(@PITID,@PITAmt)", New String() {"@PITID", "@PITAmt"}, New Object() {_PITID, _PITAmt}, False)
        If _DataTable.Rows.Count > 0 Then
            Return _DataTable.Rows(0)(0)
        End If
        Return 0
    End Function
End Module
