Imports System.Reflection
Imports Cyvotor.HI
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 008_CyvotorHI's claims, with the payroll setup read from the SQL Server stand-in: the
''' post-maternity convalescence allowance.
''' </summary>
Public Class HITests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    <Fact>
    Public Sub Convalescence_PaysAQuarterOfTheMinimumSalaryADayAtHomeAndTwoFifthsAway()
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE HR_tblSetup SET MinSalarySI=1000000"))
        Using _Form As New HI_frmConvalescence
            Dim _Emp As New DataTable
            For Each _Col As String In {"MinSalaryInsur", "DayOff2", "DayOff3", "InsurAmt"}
                _Emp.Columns.Add(_Col, GetType(Decimal))
            Next
            _Emp.Rows.Add(0D, 4D, 5D, 0D)
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            GetType(HI_frmConvalescence).GetField("_dtEmp", _Flags).SetValue(_Form, _Emp)
            GetType(HI_frmConvalescence).GetMethod("Calc", _Flags).Invoke(_Form, New Object() {0})
            Assert.Equal(1000000D, CDec(_Emp.Rows(0)("MinSalaryInsur")))
            Assert.Equal(3000000D, CDec(_Emp.Rows(0)("InsurAmt")))
        End Using
    End Sub
End Class
