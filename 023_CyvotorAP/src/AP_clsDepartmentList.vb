''' <summary>
''' Holds one department record and a list of departments, read and written through stored
''' procedures in Libs.Data. DataLoad fills DataList from a WHERE clause and binds it to BindSource.
''' DataGet uses DataLoad to fetch one department by ID and copies its first row into the
''' properties. DataSave sends every property to the save procedure, and DataDel deletes by the
''' current DepartmentID, so that ID must be set first. DataPrint reads MenuAllow, which must be
''' assigned before the call.
''' </summary>
Public Class AP_clsDepartmentList
    Public Property MenuAllow As Libs.JS_MenuAllow
    Public Property DepartmentID As String
    Public Property DepartmentName As String
    Public Property BranchID As String
    Public Property ManagerID As String
    Public Property ManagerName As String
    Public Property SalaryAcctID As String
    Public Property CostAcctID As String
    Public Property JobID As String
    Public Property CostID As String
    Public Property ACode1ID As String
    Public Property ACode2ID As String
    Public Property ACode3ID As String
    Public Property ACode4ID As String
    Public Property ACode5ID As String
    Public Property iEmpMin As Integer
    Public Property AverageEmployees As Integer
    Public Property iEmpMax As Integer
    Public Property IsLocked As Boolean = False
    Public Property DataList As Data.DataTable
    Public Property BindSource As New BindingSource

    ''' <summary>
    ''' The caller's clause travels as one parameter, so it must be valid for the find procedure,
    ''' for example " WHERE (DepartmentID='X')".
    ''' </summary>
    Sub DataLoad(ByVal _Where As String)
        Dim sP(0) As String
        Dim oD(0) As Object

        sP(0) = "@Where"
        oD(0) = _Where
        If DataList Is Nothing Then
            DataList = New Data.DataTable
        End If

        ' Each call replaces DataList with a new table. Pointing BindSource at it lets bound
        ' controls show the new rows.
        DataList = Libs.Data.JS_fReturnDataTable("AP_spDepartmentList_Find", sP, oD, True)
        BindSource.DataSource = DataList
    End Sub

    Sub DataGet(ByVal _ID As String)
        DepartmentID = _ID
        ' Doubling single quotes keeps an ID such as O'Neil inside the quoted literal, where it
        ' becomes O''Neil.
        Dim _Where As String = " WHERE (DepartmentID='" & Replace(DepartmentID, "'", "''") & "')"
        DataLoad(_Where)

        ' When no row matches, the other properties keep their earlier values, but DepartmentID
        ' already holds the new ID.
        If DataList.Rows.Count > 0 Then
            ' This column is assigned without JS_fIsNull, unlike the text columns below, which
            ' turn a database null into "".
            DepartmentName = DataList.Rows(0).Item("DepartmentName")
            BranchID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("BranchID"), "")
            ManagerID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("ManagerID"), "")
            ManagerName = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("ManagerName"), "")
            SalaryAcctID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("SalaryAcctID"), "")
            CostAcctID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("CostAcctID"), "")
            JobID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("JobID"), "")
            CostID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("CostID"), "")
            ACode1ID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("ACode1ID"), "")
            ACode2ID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("ACode2ID"), "")
            ACode3ID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("ACode3ID"), "")
            ACode4ID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("ACode4ID"), "")
            ACode5ID = Libs.Funs.JS_fIsNull(DataList.Rows(0).Item("ACode5ID"), "")
            ' The numeric and Boolean columns are also assigned without null handling.
            iEmpMin = DataList.Rows(0).Item("iEmpMin")
            iEmpMax = DataList.Rows(0).Item("iEmpMax")
            ' The iEmpAVG column feeds AverageEmployees.
            AverageEmployees = DataList.Rows(0).Item("iEmpAVG")
            IsLocked = DataList.Rows(0).Item("IsLocked")
        End If
    End Sub

    Function DataSave() As Boolean
        ' Names and values pair by position, so both arrays must keep the same order. For example,
        ' the 16th name, @iEmpAVG, takes AverageEmployees.
        Dim sP() As String = {"DepartmentID", "@DepartmentName", "@BranchID", "@ManagerID", "@ManagerName", _
                              "@SalaryAcctID", "@CostAcctID", "@JobID", "@CostID", _
                              "@ACode1ID", "@ACode2ID", "@ACode3ID", "@ACode4ID", _
                              "@ACode5ID", "@iEmpMin", "@iEmpAVG", "@iEmpMax", "@IsLocked", _
                              "@CreatorID"}
        Dim oD() As Object = {DepartmentID, DepartmentName, BranchID, ManagerID, ManagerName, _
                              SalaryAcctID, CostAcctID, JobID, CostID, _
                              ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, _
                              iEmpMin, AverageEmployees, iEmpMax, IsLocked, Libs.Common.JS_UserID}
        Return Libs.Data.JS_fExecuteNonQuery("AP_spDepartmentList_Save", sP, oD, True)
    End Function

    ''' <summary>
    ''' Deletes the department held in the DepartmentID property, because the method takes no
    ''' argument.
    ''' </summary>
    Function DataDel() As Boolean
        Dim bTrans As Boolean = False
        Dim sP() As String = {"DepartmentID"}
        Dim oD() As Object = {DepartmentID}

        Return Libs.Data.JS_fExecuteNonQuery("AP_spDepartmentList_Del", sP, oD, True)
    End Function

    Function DataExists(ByVal _ID As String) As Boolean
        ' Uses the same quote escaping as DataGet but a separate table, so DataList and the
        ' properties stay unchanged.
        Dim _Where As String = " WHERE (DepartmentID='" & Replace(_ID, "'", "''") & "')"
        Dim dt As New Data.DataTable

        Dim sP() As String = {"@Where"}
        Dim oD() As Object = {_Where}
        dt = Libs.Data.JS_fReturnDataTable("AP_spDepartmentList_Find", sP, oD, True)
        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Sub DataPrint()
        Dim R As New Libs.JS_MenuRun
        With R
            .ReportID = MenuAllow.MenuID
            .ModuleID = "AP"
            ' The report query covers the whole table, not the filter last used by DataLoad.
            .SQL = "SELECT * FROM AP_tblDepartmentList"
            .CanPrt = MenuAllow.CanPrt
        End With

        FR.MenuFR.JS_MenuFR(R)
    End Sub
End Class
