Imports Cyvotor.BS
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' 029_CyvotorBS against the SQL Server stand-in, through its data classes as its screens use them: a KPI plan saved with
''' its staged groups, indicators and objects, and results imported for the departments of a sheet.
''' </summary>
Public Class BSTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each one points DataDirectory at the
    ''' fixture's store and makes its own connection. It also signs in as the administrator of CN01
    ''' before the data classes run. The test stops here unless JS_sConnectString returns 0.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
    End Sub

    ''' <summary>
    ''' Reads a query's rows. It passes False for plain SQL text, where the stored procedure calls
    ''' below pass True.
    ''' </summary>
    Private Shared Function Rows(ByVal _SQL As String) As DataRowCollection
        Return Data.JS_fReturnDataTable(_SQL, False).Rows
    End Function

    ''' <summary>The plan's lines staged under one session, then the plan saved with them, as BS_frmPlan saves.</summary>
    Private Shared Sub Save(ByVal _Plan As BS_clsPlan, ByVal _KPIs As String())
        ' A new session for every call keeps the lines staged by one save apart from those of
        ' another save of the same plan.
        Dim _Session As String = Funs.JS_NewID()
        Dim _Grp As New BS_clsPlanGrp With {.MRowID = _Plan.MRowID, .SessionID = _Session}
        Dim _KPI As New BS_clsPlanKPI With {.MRowID = _Plan.MRowID, .SessionID = _Session}
        Dim _Obj As New BS_clsPlanObj With {.MRowID = _Plan.MRowID, .SessionID = _Session}
        ' Each list is loaded under this session with the plan's current lines. The objects are
        ' loaded for "D", the value the plan's ApplyID carries.
        _Grp.DataLoad() : _KPI.DataLoad() : _Obj.DataLoad("D")
        ' Groups and KPIs are cleared so that a second call replaces the plan's lines instead of
        ' adding to those loaded. Objects are kept, and 131 adds PKT only when none was loaded, so
        ' a re-save never doubles it.
        _Grp.DataList.Rows.Clear() : _KPI.DataList.Rows.Clear()
        ' One group, TC, takes the whole weight of 100.
        _Grp.DataList.Rows.Add("TC", "Tài chính", 100D)
        For Each _ID As String In _KPIs
            Dim _Row As DataRow = _KPI.DataList.NewRow()
            ' Every KPI gets the same ratio 50, mark 5 and value 1000. Only which KPIs are present
            ' differs between the two saves.
            _Row("KPIID") = _ID : _Row("Ratio") = 50D : _Row("PlanMark") = 5D : _Row("PlanValue") = 1000D
            _KPI.DataList.Rows.Add(_Row)
        Next
        If _Obj.DataList.Rows.Count = 0 Then _Obj.DataList.Rows.Add("PKT")
        ' AndAlso stops at the first list whose save fails, so a failure is reported before the
        ' plan is saved without its lines.
        Assert.True(_Grp.DataSave() AndAlso _KPI.DataSave() AndAlso _Obj.DataSave())
        ' The plan is saved last, under the session its lines were staged in, so its save takes
        ' those lines from staging.
        _Plan.SessionID = _Session
        Assert.True(_Plan.DataSave())
    End Sub

    <Fact>
    Public Sub Plan_IsSavedWithItsLinesAndAnEditReplacesThem()
        ' The plan's group and KPIs must exist in the catalogues first.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO BS_tblGroupList (GroupID, GroupName) VALUES ('TC', N'Tài chính'); " &
            "INSERT INTO BS_tblKPIList (KPIID, KPIName, GroupID) VALUES ('DT', N'Doanh thu', 'TC'), ('LN', N'Lợi nhuận', 'TC')"))
        Dim _Plan As New BS_clsPlan With {.MRowID = Funs.JS_NewID(), .DocumentDate = Today, .BranchID = "CN01", .MQHY = "M",
                                          .MQHYID = "2026/12", .ApplyID = "D", .MemoVN = "Tháng 12", .MemoEG = ""}
        ' The first save has DT and LN, and the second has LN only. After it, BS_tblPlanKPI must
        ' hold LN alone, so the edit replaced the lines and did not add to them.
        Save(_Plan, {"DT", "LN"})
        Save(_Plan, {"LN"})
        _Plan.DataGet(_Plan.MRowID)
        Assert.Equal("2026/12", _Plan.MQHYID)
        Dim _KPIs As DataRowCollection = Rows("SELECT KPIID, PlanValue FROM BS_tblPlanKPI")
        Assert.Equal(1, _KPIs.Count)
        Assert.Equal("LN", _KPIs(0)("KPIID"))
        Assert.Equal("PKT", Rows("SELECT ObjectID FROM BS_tblPlanObj")(0)(0))
        ' The save empties the KPI staging table of every session it used.
        Assert.Equal(0, Rows("SELECT SessionID FROM BS_tblPlanKPITmp").Count)
        Assert.True(_Plan.DataDel())
        Assert.Equal(0, Rows("SELECT KPIID FROM BS_tblPlanKPI").Count)
    End Sub

    <Fact>
    Public Sub ResultImport_GivesEachDepartmentOfTheSheetItsResultAndReplacesItsLines()
        ' The sheet is a table named from this client's OutputName. The import procedures find it
        ' through @OutputName.
        Dim _Sheet As String = "[z" & Common.JS_OutputName & "_BSZ9]"
        ' An earlier result R1 for PKT in the same period is saved with an old line OLD staged
        ' under S0. The import must keep R1 and replace that line.
        Dim _Earlier As New BS_clsResultRatio With {.MRowID = "R1", .PeriodID = "2026/12", .DepartmentID = "PKT", .BranchID = "CN01", .SessionID = "S0"}
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO BS_tblResultRatioDetailTmp (SessionID, KPIID, ResultValue) VALUES ('S0', 'OLD', 1)"))
        Assert.True(_Earlier.DataSave())
        ' Three sheet rows: DT for PKT, DT for PKD, and a PKD row with no KPI.
        Assert.True(Data.JS_fExecuteNonQuery("CREATE TABLE " & _Sheet & " (DepartmentID nvarchar(50), KPIID nvarchar(50), ResultValue decimal(28,4), Ratio decimal(28,4)); " &
            "INSERT INTO " & _Sheet & " VALUES ('PKT', 'DT', 4500, 90), ('PKD', 'DT', 3000, 60), ('PKD', NULL, 1, 1)"))
        ' Of the three sheet rows, the load returns two, so the row with a NULL KPIID is left out.
        Assert.Equal(2, Data.JS_fReturnDataTable("BS_spResultRatioImp_Load", {"@OutputName"}, {Common.JS_OutputName}, True).Rows.Count)
        Assert.True(Data.JS_fExecuteNonQuery("BS_spResultRatioImp_Save", {"@PeriodID", "@BranchID", "@CreatorID", "@OutputName"},
                                             {"2026/12", "CN01", "ADMIN", Common.JS_OutputName}, True))
        ' Ordering by DepartmentID puts PKD first and PKT second.
        Dim _Results As DataRowCollection = Rows("SELECT R.MRowID, R.DepartmentID, D.KPIID, D.ResultValue FROM BS_tblResultRatio R " &
                                                 "INNER JOIN BS_tblResultRatioDetail D ON D.MRowID = R.MRowID ORDER BY R.DepartmentID")
        ' There are two joined rows: PKD's new result, and R1 for PKT with 4500 from the sheet.
        ' OLD no longer shows, so R1's lines were replaced and not added to.
        Assert.Equal(2, _Results.Count)
        Assert.Equal("PKD", _Results(0)("DepartmentID"))
        Assert.Equal("R1", _Results(1)("MRowID"))
        Assert.Equal(4500D, CDec(_Results(1)("ResultValue")))
    End Sub
End Class
