Imports System.Reflection
Imports System.Windows.Forms
Imports Cyvotor.HP
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 003_CyvotorHP's entry screens that hold before anything is saved, with the payroll setup
''' read from the SQL Server stand-in: one row per employee and remark in an allowance adjustment.
''' </summary>
Public Class HPTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    <Fact>
    Public Sub AllowanceAdj_AnEmployeeTwiceWithTheSameRemarksIsRefused()
        Using _Form As New HP_frmAllowanceAdj
            Dim _Emp As New DataTable
            _Emp.Columns.Add("EmployeeID", GetType(String)) : _Emp.Columns.Add("Remarks", GetType(String))
            _Emp.Rows.Add("E01", "A") : _Emp.Rows.Add("E01", "B") : _Emp.Rows.Add("E02", "A")
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            GetType(HP_frmAllowanceAdj).GetField("_dtEmp", _Flags).SetValue(_Form, _Emp)
            Dim _Dup As MethodInfo = GetType(HP_frmAllowanceAdj).GetMethod("EmpDuplicated", _Flags)
            Assert.False(CBool(_Dup.Invoke(_Form, Nothing)))

            ' The refusal names the employee in an error box, closed here once it shows.
            _Emp.Rows.Add("E01", "A")
            Dim _Msg As String = ""
            Dim _Timer As New Timer With {.Interval = 300}
            AddHandler _Timer.Tick, Sub()
                                        Dim _Box As Form = Application.OpenForms.OfType(Of JS_frmErrShow)().FirstOrDefault()
                                        If _Box Is Nothing Then Exit Sub
                                        _Timer.Stop()
                                        _Msg = CType(_Box, JS_frmErrShow).Msg
                                        _Box.Close()
                                    End Sub
            _Timer.Start()
            Assert.True(CBool(_Dup.Invoke(_Form, Nothing)))
            Assert.Contains("E01 (2 lần)", _Msg)
        End Using
    End Sub
End Class
