Imports System.Reflection
Imports Cyvotor.ERP
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The start page's calendar (025 AP_frmMenu) against the SQL Server stand-in: what falls due in the week shown, by
''' the kinds the user chose to see.
''' </summary>
Public Class StartPageTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    <Fact>
    Public Sub Calendar_ShowsEachDaysDueDocumentsOfTheChosenKinds()
        ' Two sales order lines due tomorrow, one the day after; a production order finishing tomorrow; a closed
        ' order and a maintenance item already done stay off.
        Assert.True(Data.JS_fExecuteNonQuery(
            "INSERT INTO SI_tblSellingOrder (MRowID, DocumentID, TransID, IsClosed) VALUES ('SO1', 'DH1', 'SO', 0), ('SO2', 'DH2', 'SO', 0), ('SO3', 'DH3', 'SO', 1); " &
            "INSERT INTO SI_tblSellingOrderDetail (RowID, MRowID, ItemID, InvQty, Date2) VALUES ('L1', 'SO1', 'H01', 10, DATEADD(DAY, 1, GETDATE())), " &
            "('L2', 'SO2', 'H01', 5, DATEADD(DAY, 1, GETDATE())), ('L3', 'SO1', 'H02', 2, DATEADD(DAY, 2, GETDATE())), ('L4', 'SO3', 'H01', 9, DATEADD(DAY, 1, GETDATE())); " &
            "INSERT INTO PM_tblProductionOrder (MRowID, DocumentID, TransID) VALUES ('PM1', 'LSX1', 'PM'); " &
            "INSERT INTO PM_tblProductionOrderF (RowID, MRowID, FItemID, InvQty, Date2) VALUES ('F1', 'PM1', 'H01', 7, DATEADD(DAY, 1, GETDATE())); " &
            "INSERT INTO FM_tblMaintenancePlan (MRowID, AssetID) VALUES ('FP1', 'MAY1'); " &
            "INSERT INTO FM_tblMaintenancePlanDetail (RowID, MRowID, DetailID, PlanDate) VALUES ('P1', 'FP1', 'BT1', DATEADD(DAY, 1, GETDATE())); " &
            "INSERT INTO FM_tblMaintenanceResultDetail (RowID, MRowID, PlanRowID) VALUES ('R1', 'FR1', 'P1')"))
        Dim _Allow As New AP_clsScheduleAllow
        _Allow.DataLoad("ADMIN")
        _Allow.DataList.Rows(0)("IsSO") = True : _Allow.DataList.Rows(0)("IsFM") = True
        Assert.True(_Allow.DataSave())
        ' The ERP calendar's own switch keeps what was saved: off until it is ticked.
        _Allow.DataLoad("ADMIN")
        Assert.False(CBool(_Allow.DataList.Rows(0)("IsERP")))
        _Allow.DataList.Rows(0)("IsERP") = True
        Assert.True(_Allow.DataSave())

        Using _Menu As New AP_frmMenu
            Dim _Schedule As AP_clsScheduleAllow = CType(GetType(AP_frmMenu).GetField("_Schedule", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(_Menu), AP_clsScheduleAllow)
            _Schedule.UserID = "ADMIN"
            _Schedule.DataGet()
            GetType(AP_frmMenu).GetMethod("AppointmentsERP", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_Menu, New Object() {Today, Today.AddDays(6)})
            Dim _Calendar As DevComponents.DotNetBar.Schedule.CalendarView = CType(_Menu.Controls.Find("CalendarView1", True)(0), DevComponents.DotNetBar.Schedule.CalendarView)
            ' One entry a day and kind, each day's first from 8:00.
            Assert.Equal({"2 Đơn hàng đến ngày Giao hàng@" & Today.AddDays(1).ToString("dd") & " 08", "1 Đơn hàng đến ngày Giao hàng@" & Today.AddDays(2).ToString("dd") & " 08"},
                         _Calendar.CalendarModel.Appointments.Select(Function(a) a.Subject & "@" & a.StartTime.ToString("dd HH")))
        End Using
    End Sub
End Class
