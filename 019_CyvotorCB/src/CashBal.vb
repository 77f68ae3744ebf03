Imports Cyvotor.Libs

''' <summary>
''' The balance of a cash or bank account (AccountID) in one currency (OrglID) and data book (iData),
''' leaving out the voucher MRowID (CB_spCashBal_Rate). RateGet is its book rate, BaseBal / OrglBal,
''' and 0 when the account holds none of the currency.
''' </summary>
Public Class CashBal
    Public Property MRowID As String = ""
    Public Property AccountID As String = ""
    Public Property OrglID As String = ""
    Public Property iData As Byte = 1

    Public Function RateGet() As Decimal
        Dim _dt As DataTable = Data.JS_fReturnDataTable("CB_spCashBal_Rate", New String() {"@MRowID", "@AccountID", "@OrglID", "@iData"}, New Object() {MRowID, AccountID, OrglID, iData}, True)
        If _dt.Rows.Count = 0 Then Return 0
        Dim _OrglBal As Decimal = Funs.JS_fIsNull(_dt.Rows(0)("OrglBal"), 0)
        If _OrglBal = 0 Then Return 0
        Return Funs.JS_fIsNull(_dt.Rows(0)("BaseBal"), 0) / _OrglBal
    End Function
End Class
