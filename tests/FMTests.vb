Imports System.Reflection
Imports System.Windows.Forms
Imports Cyvotor.FM
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 027_CyvotorFM that hold without the database: the filter the report selectors hand to the report
''' procedures, and the check of a maintenance result's jobs before they are saved.
''' </summary>
Public Class FMTests

    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub
    Private Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    <Fact>
    Public Sub Selectors_GiveTheFilterOfTheChosenOption()
        Using _Model As New FM_ModelList With {.TextTitle = "Model"}
            Assert.Equal("%", _Model.Text)
            Assert.Equal("Model: Tất cả; ", _Model.TextSelected)
            CType(GetType(FM_AssetList).GetProperty("txtID", _Flags).GetValue(_Model, Nothing), JS_TextBox).Text = "M*"
            _Model.Value = 2
            Assert.Equal("M%", _Model.Text)
            Assert.Equal("Model: M%; ", _Model.TextSelected)
        End Using
    End Sub

    <Fact>
    Public Sub ResultJob_AnUnfinishedPartNeedsAQuantity()
        Using _Form As New FM_frmMaintenanceResultJob
            Dim _Jobs As New DataTable
            _Jobs.Columns.Add("IsResulted", GetType(Boolean))
            _Jobs.Columns.Add("PartID", GetType(String))
            _Jobs.Columns.Add("InvQty", GetType(Decimal))
            _Jobs.Rows.Add(False, "P01", 2D)
            _Jobs.Rows.Add(True, "P02", 0D)
            _Jobs.Rows.Add(False, DBNull.Value, 0D)
            Dim _Grid As JS_Grid = GetType(FM_frmMaintenanceResultJob).GetProperty("dgvList", _Flags).GetValue(_Form, Nothing)
            _Grid.BindingContext = New BindingContext
            _Grid.DataSource = _Jobs
            Dim _JobCheck As MethodInfo = GetType(FM_frmMaintenanceResultJob).GetMethod("JobCheck", _Flags)
            Assert.True(CBool(_JobCheck.Invoke(_Form, Nothing)))

            _Jobs.Rows.Add(False, "P03", 0D)
            Assert.False(CBool(_JobCheck.Invoke(_Form, Nothing)))
            Assert.Equal("Ô này bắt buộc nhập.", _Grid.Item("InvQty", 3).ErrorText)
            Assert.Equal("", _Grid.Item("InvQty", 1).ErrorText)
        End Using
    End Sub
End Class

''' <summary>
''' 027_CyvotorFM against the SQL Server stand-in, through its screens' own handlers: maintenance plans and a result
''' saved, the document lines their grids add, the plan lines that fall due (FMY04, also on the start page), the plans
''' the items' cycles give (FMZ01), and the first machine of the machine list saved.
''' </summary>
Public Class FMDataTests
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

    ''' <summary>Adds a document for machine _AssetID on the screen, its lines (DetailID and the date column), and saves it.</summary>
    Private Shared Sub AddDocument(ByVal _Form As JS_Form, ByVal _AssetID As String, ByVal _DateCol As String, ByVal ParamArray _Lines As Object())
        FATests.Press(_Form, "JS_ActionBar1_AddClick")
        _Form.Controls.Find("cmbAssetID", True)(0).Text = _AssetID
        _Form.Controls.Find("cmbPeriodID", True)(0).Text = "2026/12"
        Dim _Detail As Object = _Form.GetType().GetField("_Detail", Flags).GetValue(_Form)
        Dim _dt As DataTable = CType(_Detail.GetType().GetProperty("DataList").GetValue(_Detail, Nothing), DataTable)
        For i As Integer = 0 To _Lines.Length - 1 Step 2
            Dim _Row As DataRow = _dt.NewRow()
            _Row("DetailID") = _Lines(i) : _Row(_DateCol) = _Lines(i + 1)
            _dt.Rows.Add(_Row)
        Next
        FATests.Press(_Form, "JS_ActionBar1_SaveClick")
    End Sub

    <Fact>
    Public Sub PlanGenerate_PlansEachItemACycleAfterTheMachinesLastPlanResultOrPurchase()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO FM_tblAssetList (AssetID, AssetName, ModelID, BuyDate) VALUES " &
            "('G01', N'Máy mới', 'GEN', '2026-11-01'), ('G02', N'Máy đã bảo trì', 'GEN', '2026-11-01'); " &
            "INSERT INTO FM_tblDetailList (DetailID, DetailName, ModelID, CycleDay) VALUES ('LOC', N'Thay lọc', 'GEN', 30); " &
            "INSERT INTO FM_tblMaintenanceResult (MRowID, AssetID, InputDate, BranchID, PeriodID) VALUES ('R1', 'G02', '2026-12-05', 'CN01', '2026/12'); " &
            "INSERT INTO FM_tblMaintenanceResultDetail (RowID, MRowID, DetailID, ResultDate) VALUES ('R1.1', 'R1', 'LOC', '2026-12-05')"))
        Using _Form As FM_frmPlanGenerate = FATests.Open(Of FM_frmPlanGenerate)("FMZ01")
            CType(_Form.Controls.Find("AP_Period1", True)(0), Cyvotor.ALL.AP_Period).PeriodID1 = "2026/12"
            CType(_Form.Controls.Find("AP_Period1", True)(0), Cyvotor.ALL.AP_Period).PeriodID2 = "2026/12"
            ' It says what it made; run again, it finds nothing more due and says so.
            Assert.Equal("Đã thực hiện xong: 2 dòng kế hoạch bảo trì.", Generate(_Form))
            Assert.StartsWith("Không có hạng mục nào đến hạn trong kỳ", Generate(_Form))
        End Using
        ' G01 is due 30 days after its purchase and again 30 days later; G02's next change falls in January.
        Assert.Equal({"G01 2026/12 LOC 2026-12-01", "G01 2026/12 LOC 2026-12-31"}, Data.JS_fReturnDataTable("SELECT P.AssetID, P.PeriodID, " &
            "D.DetailID, CONVERT(nvarchar(10), D.PlanDate, 120) FROM FM_tblMaintenancePlanDetail D INNER JOIN FM_tblMaintenancePlan P " &
            "ON P.MRowID = D.MRowID WHERE P.AssetID IN ('G01', 'G02') ORDER BY D.PlanDate", False).AsEnumerable().Select(Function(r) String.Join(" ", r.ItemArray)))
    End Sub

    ''' <summary>Runs the plan generation and hands back the alert it showed.</summary>
    Private Shared Function Generate(ByVal _Form As FM_frmPlanGenerate) As String
        ' The alert stands in a corner of the main form's screen.
        Using _Main As New Form
            Common.AP_MainForm = _Main
            FATests.Press(_Form, "JS_ActionBar1_AddClick")
            Common.AP_MainForm = Nothing
        End Using
        Dim _Alert As JS_frmAlert = Application.OpenForms.OfType(Of JS_frmAlert)().Last()
        Generate = _Alert.Msg
        _Alert.Close()
    End Function

    <Fact>
    Public Sub DocumentLines_AreAddedOnEnteringTheGridAndOnceTheLastHasItsCode()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO FM_tblAssetList (AssetID, AssetName) VALUES ('L01', N'Máy L'); " &
            "INSERT INTO FM_tblDetailList (DetailID, DetailName, CycleDay) VALUES ('LOC2', N'Thay lọc', 30)"))
        ' Each screen, its code column and the table its lines are saved in; a second document follows the first saved.
        For Each _Case As Object() In {New Object() {FATests.Open(Of FM_frmMaintenancePlan)("FMP"), "DetailID", "LOC2", "FM_tblMaintenancePlanDetail"},
                                       New Object() {FATests.Open(Of FM_frmMaintenanceResult)("FMR"), "DetailID", "LOC2", "FM_tblMaintenanceResultDetail"},
                                       New Object() {FATests.Open(Of FM_frmRunningHour)("FMH"), "AssetID", "L01", "FM_tblRunningHourDetail"}}
            Using _Form As JS_Form = _Case(0)
                Dim _Grid As JS_Grid = _Form.Controls.Find("dgvDetail", True)(0)
                Dim _Validated As MethodInfo = _Form.GetType().GetMethod("dgvDetail_CellValidated", Flags)
                FATests.Press(_Form, "JS_ActionBar1_AddClick")
                Assert.False(_Grid.AllowUserToAddRows)
                FATests.Press(_Form, "dgvDetail_Enter") : FATests.Press(_Form, "dgvDetail_Enter")
                Assert.Equal(1, _Grid.RowCount)
                _Validated.Invoke(_Form, {Nothing, New DataGridViewCellEventArgs(0, 0)})
                Assert.Equal(1, _Grid.RowCount)
                _Grid.Item(_Case(1), 0).Value = _Case(2)
                _Validated.Invoke(_Form, {Nothing, New DataGridViewCellEventArgs(0, 0)})
                Assert.Equal(2, _Grid.RowCount)
                ' A result's line typed names no plan line, so its save takes the machine's earliest open one.
                If TypeOf _Form Is FM_frmMaintenanceResult Then Assert.Equal("", _Grid.Item("PlanRowID", 1).Value)
                For Each _Name As String In {"cmbAssetID", "cmbPeriodID", "cldRunDate"}
                    Dim _Found As Control() = _Form.Controls.Find(_Name, True)
                    If _Found.Length = 0 Then Continue For
                    If TypeOf _Found(0) Is JS_Date Then CType(_Found(0), JS_Date).Value = #12/3/2026# Else _Found(0).Text = If(_Name = "cmbAssetID", "L01", "2026/12")
                Next
                FATests.Press(_Form, "JS_ActionBar1_SaveClick")
                ' The trailing empty line is not saved.
                Dim _MRowID As Object = _Form.GetType().GetProperty("lblMRowID", Flags).GetValue(_Form, Nothing)
                Assert.Equal(1, CInt(Data.JS_fReturnDataTable("SELECT COUNT(*) FROM " & _Case(3) & " WHERE MRowID = '" & _MRowID.Text & "'", False).Rows(0)(0)))
                FATests.Press(_Form, "JS_ActionBar1_AddClick")
                FATests.Press(_Form, "dgvDetail_Enter")
                Assert.Equal(1, _Grid.RowCount)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Plans_FallDueUntilAResultDoesTheirLine()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO FM_tblAssetList (AssetID, AssetName) VALUES ('M01', N'Máy 1'), ('M02', N'Máy 2'); " &
            "INSERT INTO FM_tblDetailList (DetailID, DetailName, CycleDay) VALUES ('DAU', N'Thay dầu', 30), ('CUROA', N'Thay curoa', 90)"))
        Using _Form As FM_frmMaintenancePlan = FATests.Open(Of FM_frmMaintenancePlan)("FMP")
            AddDocument(_Form, "M01", "PlanDate", "DAU", #12/5/2026#, "CUROA", #12/20/2026#)
            AddDocument(_Form, "M02", "PlanDate", "DAU", #12/10/2026#)
        End Using
        ' M02's oil change done: the result takes the earliest open plan line of that job.
        Using _Form As FM_frmMaintenanceResult = FATests.Open(Of FM_frmMaintenanceResult)("FMR")
            AddDocument(_Form, "M02", "ResultDate", "DAU", #12/11/2026#)
        End Using

        Using _Form As FM_rptPlanOverDue = FATests.Open(Of FM_rptPlanOverDue)("FMY04")
            CType(_Form.Controls.Find("AP_PeriodDate1", True)(0), Cyvotor.ALL.AP_PeriodDate).Date2 = #12/15/2026#
            FATests.Print(_Form)
        End Using
        ' M01's oil change is 10 days late; its belt change is not due yet, and M02's line is done.
        Assert.Equal({"M01 DAU 10"}, Data.JS_fReturnDataTable("SELECT AssetID, DetailID, OverDays FROM [z" & Common.JS_OutputName &
            "_FM_tmpPlanOverDue] WHERE AssetID LIKE 'M%'", False).AsEnumerable().Select(Function(r) String.Join(" ", r.ItemArray)))
    End Sub

    ''' <summary>A plan, a result and a running-hour sheet deleted while another stays in the list are logged under their own
    ''' machine (the sheet under its row ID), not under the document the list moves to.</summary>
    <Fact>
    Public Sub Delete_LogsTheDeletedDocumentNotTheNextOne()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO FM_tblMaintenancePlan (MRowID, AssetID, PlanDate1, BranchID, PeriodID) VALUES " &
            "('DP1', 'DA1', '2026-12-01', 'CN01', '2026/12'), ('DP2', 'DA2', '2026-12-02', 'CN01', '2026/12'); " &
            "INSERT INTO FM_tblMaintenanceResult (MRowID, AssetID, InputDate, BranchID, PeriodID) VALUES " &
            "('DR1', 'DA1', '2026-12-01', 'CN01', '2026/12'), ('DR2', 'DA2', '2026-12-02', 'CN01', '2026/12'); " &
            "INSERT INTO FM_tblRunningHour (MRowID, RunDate, BranchID, PeriodID) VALUES ('DH1', '2026-12-01', 'CN01', '2026/12'), ('DH2', '2026-12-02', 'CN01', '2026/12')"))
        For Each _Case As Object() In {New Object() {FATests.Open(Of FM_frmMaintenancePlan)("FMP"), "DP", "DA1"},
                                       New Object() {FATests.Open(Of FM_frmMaintenanceResult)("FMR"), "DR", "DA1"},
                                       New Object() {FATests.Open(Of FM_frmRunningHour)("FMH"), "DH", "DH1"}}
            Using _Form As JS_Form = _Case(0)
                _Form.GetType().GetField("_List", Flags).GetValue(_Form).DataLoad(" WHERE P.MRowID IN ('" & _Case(1) & "1', '" & _Case(1) & "2')")
                FATests.Press(_Form, "JS_ActionBar1_DeleteClick")
                Assert.Equal(_Case(2), Data.JS_fReturn1Value("SELECT TOP 1 EntryID FROM UT_tblAuditLog WHERE MenuID = '" & _Form.MenuID & "' AND ActionID = 'Delete' ORDER BY RowID DESC", False))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AssetList_TheFirstMachineSavedLeavesEntry()
        ' The list holds no machine when the screen opens, as on a new database.
        Assert.True(Data.JS_fExecuteNonQuery("DELETE FROM FM_tblAssetList; INSERT INTO FM_tblModelList (ModelID, ModelName) VALUES ('TM', N'Model 1')"))
        Using _Form As FM_frmAssetList = FATests.Open(Of FM_frmAssetList)("FML")
            FATests.Press(_Form, "JS_ActionBarList_AddClick")
            _Form.Controls.Find("txtAssetID", True)(0).Text = "TS01"
            _Form.Controls.Find("txtAssetName", True)(0).Text = "Máy 1"
            _Form.Controls.Find("cmbModelID", True)(0).Text = "TM"
            FATests.Press(_Form, "JS_ActionBarList_SaveClick")
            Assert.Equal(1, CInt(CType(_Form.Controls.Find("JS_ActionBarList", True)(0), JS_ActionBar).Status))
        End Using
        Assert.Equal("Máy 1", Data.JS_fReturnDataTable("SELECT AssetName FROM FM_tblAssetList WHERE AssetID = 'TS01'", False).Rows(0)(0))
    End Sub
End Class
