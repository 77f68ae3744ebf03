Imports System.Reflection
Imports Cyvotor.AP
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' 023_CyvotorAP's HRM setup screen [ARS] as the menu opens it, against the SQL Server stand-in: it
''' loads the payroll settings with the names of their options and stores what was edited.
''' </summary>
Public Class APTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Common.JS_IsDesignMode = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, Flags).GetValue(_Obj, Nothing)
    End Function

    <Fact>
    Public Sub HRSetup_LoadsTheSettingsAndSavesWhatWasEdited()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSystemList (FillterID, CodeID, CodeName) VALUES " &
                                             "('iDayOff', '0', N'Chủ nhật'), ('iDayOff', '1', N'Thứ bảy và Chủ nhật'), " &
                                             "('iUF', '0', N'Theo tỷ lệ'), ('iPITFree', '0', N'Không miễn thuế')"))
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE HR_tblSetup SET VLYearBal=2012"))
        Using _Form As New HR_frmSetup With {.MenuRun = New JS_MenuRun With {.MenuID = "ARS"}}
            _Form.Show()
            Application.DoEvents()
            Assert.Equal("Chủ nhật", CType(Member(_Form, "txtiDayOff"), JS_TextBox).Text)
            CType(Member(_Form, "JS_ActionBar1"), JS_ActionBar).Status = 3
            CType(Member(_Form, "nudWorkHour"), JS_NumericUpDown).Value = 7.5D
            CType(Member(_Form, "cmbiDayOff"), JS_ComboEx).Text = "1"
            Assert.Equal("Thứ bảy và Chủ nhật", CType(Member(_Form, "txtiDayOff"), JS_TextBox).Text)
            GetType(HR_frmSetup).GetMethod("JS_ActionBar1_SaveClick", Flags).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal(CByte(1), _Form.Status)
        End Using
        Dim _Row As DataRow = Data.JS_fReturnDataTable("SELECT WorkHour, iDayOff FROM HR_tblSetup WHERE (IsActive=1)", False).Rows(0)
        Assert.Equal(7.5D, CDec(_Row("WorkHour")))
        Assert.Equal(1, CInt(_Row("iDayOff")))
    End Sub
End Class
