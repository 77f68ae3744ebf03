''' <summary>
''' Fills combo boxes and grid combo columns with lookup lists: system codes, applications, users,
''' branches, departments, years, quarters, periods, transaction types, profiles and automatic
''' formulas. Each routine either builds SQL text or names a stored procedure with parameter arrays.
''' It then sets the display options and the key column on the control and calls DataLoad last.
''' Values quoted into SQL text pass through SqlText, while caller filter fragments are appended as
''' given. Several lists have one overload for JS_ComboEx and one for JS_GridColComboEx; the
''' overloads build the same query but differ in some settings. The module reads the globals
''' AP_Application, JS_Lang, JS_UserID and JS_BranchID but does not assign them.
''' </summary>
Public Module ComboAP

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example
    ''' O'Hara becomes O''Hara.
    ''' </summary>
    Private Function SqlText(ByVal sValue As String) As String
        Return Replace(sValue, "'", "''")
    End Function

#Region "Using AP_Setup table"

    ''' <summary>
    ''' Loads code/name pairs from AP_tblSystemList for one filter group, keyed on CodeID.
    ''' sFillterID is quoted through SqlText, but _Where is a raw SQL condition and must already be
    ''' valid SQL.
    ''' </summary>
    Public Sub JS_sAPSystemList(ByRef cmb As JS_ComboEx, ByVal sFillterID As String, Optional ByVal _Where As String = "")
        Dim _Order As String
        _Order = " ORDER BY CodeID"


        Dim sSQL As String
        Dim sWhere As String
        sWhere = " WHERE (FillterID='" & SqlText(sFillterID) & "')"
        ' The filter-group test is always present, so an extra condition only needs AND; with
        ' sFillterID A and _Where (X=1) the clause is WHERE (FillterID='A') AND (X=1).
        If _Where <> "" Then
            sWhere = sWhere & " AND " & _Where
        End If
        sSQL = "SELECT CodeID, CodeName " & _
                "FROM AP_tblSystemList" & sWhere & _Order
        ' Every display and key setting is assigned before DataLoad, which is the last call in
        ' this block, as in each routine of the module.
        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLValueMember = "CodeID"
            .SQLTableName = "AP_tblSystemList"
            .SQLSearchID = "SYSTEM"
            .SQLSource = sSQL
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Get list of Apps has permission 
    ''' Apps were install in Application settings form
    ''' </summary>
    Public Sub JS_sAPModuleList(ByRef cmb As JS_ComboEx)
        ' Here SQLSource holds a stored procedure name with IsUseSP set, and ParaName and
        ' ParaValue pair up by position, so @iApp receives AP_Application and @LangID receives
        ' JS_Lang.
        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLTableName = "AP_tblModuleList"
            .SQLValueMember = "ModuleID"
            ' SQLException and SQLSearchID are set to empty strings, so no value from an earlier
            ' setup of the same control is kept.
            .SQLException = ""
            .SQLSearchID = ""
            .SQLSource = "AP_spModuleList_Get"
            .IsUseSP = True
            .ParaName = New String() {"@iApp", "@LangID"}
            .ParaValue = New Object() {AP_Application, JS_Lang}
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Lists users from AP_tblUserList keyed on UserID. By default only rows with IsGroup=0 are
    ''' returned; passing an empty _Where drops that default, and _IsLocked True adds (IsLocked=0)
    ''' so locked users are left out.
    ''' </summary>
    Public Sub JS_sAPUserList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "(IsGroup=0)", Optional ByVal _IsLocked As Boolean = False)
        Dim sSQL As String
        Dim _Order As String
        _Order = " ORDER BY UserID"
        ' _Where becomes a full WHERE clause first so the locked test can tell whether to join
        ' with AND or open its own WHERE; with the defaults and _IsLocked True the result is WHERE
        ' (IsGroup=0) AND (IsLocked=0).
        If _Where <> "" Then _Where = " WHERE " & _Where
        If _IsLocked Then
            _Where = IIf(_Where <> "", _Where & " AND ", " WHERE ") & "(IsLocked=0)"
        End If
        sSQL = "SELECT UserID, UserName, DepartmentID, BranchID " + _
                "FROM AP_tblUserList" & _Where & _Order
        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLTableName = "AP_tblUserList"
            .SQLValueMember = "UserID"
            .SQLException = ""
            .SQLSearchID = "AU"
            .SQLSource = sSQL
            .DataLoad()
        End With
    End Sub

#End Region

#Region " Nhóm đơn vị(chi nhánh), phòng ban, kỳ kế toán "
    ''' <summary>
    ''' Get list of organization unit(branch) and write columns into grid
    ''' </summary>
    ''' <param name="_Where">call function using function user defined : AP_ftBranchList</param>
    Public Sub JS_sAPBranchList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsRead As Boolean = True, Optional ByVal _IsWrite As Boolean = True)
        Dim _Order As String
        _Order = " ORDER BY BranchID"

        Dim sSQL As String

        ' Each flag appends its test to the clause built so far and opens WHERE only when nothing
        ' precedes it; with an empty _Where and both flags True the clause is WHERE (IsRead=1) AND
        ' (IsWrite=1), and with both False no WHERE is added.
        If _Where <> "" Then _Where = " WHERE " & _Where
        If _IsRead Then
            _Where = IIf(_Where = "", " WHERE (IsRead=1)", _Where & " AND (IsRead=1)")
        End If
        If _IsWrite Then
            _Where = IIf(_Where = "", " WHERE (IsWrite=1)", _Where & " AND (IsWrite=1)")
        End If

        ' Rows come from the table function AP_ftBranchList called with the session JS_UserID, so
        ' IsRead and IsWrite refer to columns of that function's result.
        sSQL = "SELECT * FROM AP_ftBranchList('" & SqlText(JS_UserID) & "')" & _Where & _Order
        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLValueMember = "BranchID"
            .SQLException = ""
            .SQLSearchID = "AB"
            .SQLSource = sSQL
            .DataLoad()
            ' After loading, the box text is set to JS_BranchID so the session's branch shows; the
            ' grid-column overload does not do this.
            .Text = JS_BranchID

        End With
    End Sub
    ''' <summary>
    ''' Get list of department and write columns into grid
    ''' </summary>
    ''' <param name="_Where">call function using function user defined : AP_ftDepartmentList</param>
    Public Sub JS_sAPDepartmentList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsRead As Boolean = True, Optional ByVal _IsWrite As Boolean = True, Optional ByVal _IsLocked As Boolean = False)
        ' Same construction as the branch list, but over AP_ftDepartmentList and with an extra
        ' _IsLocked flag.
        Dim _Order As String
        _Order = " ORDER BY DepartmentID"

        Dim sSQL As String
        Dim sWhere As String = ""

        If _Where <> "" Then sWhere = " WHERE " & _Where
        ' Tests are added in the order locked, read, write and all are joined with AND, so the
        ' order only changes the text; _IsLocked True with the other defaults gives WHERE
        ' (IsLocked=0) AND (IsRead=1) AND (IsWrite=1).
        If _IsLocked Then
            sWhere = IIf(sWhere <> "", sWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If
        If _IsRead Then
            sWhere = IIf(sWhere <> "", sWhere & " AND ", " WHERE ") & "(IsRead=1)"
        End If
        If _IsWrite Then
            sWhere = IIf(sWhere <> "", sWhere & " AND ", " WHERE ") & "(IsWrite=1)"
        End If
        sSQL = "SELECT * FROM AP_ftDepartmentList('" & SqlText(JS_UserID) & "')" & sWhere & _Order
        With cmb
            .ColumnShow = 2
            ' Unlike most lists here, the filter row and column headers are shown.
            .FillterVisible = True
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .SQLTableName = "AP_tblDepartmentList"
            .SQLValueMember = "DepartmentID"
            .SQLSearchID = "AD"
            .SQLSource = sSQL
            .DataLoad()

        End With
    End Sub

    ''' <summary>
    ''' Get list of year and write columns into grid
    ''' </summary>
    ''' <param name="cmb">grid will be write data</param>
    Public Sub JS_sAPYearList(ByRef cmb As JS_ComboEx)
        Dim sSQL As String
        ' Gives one row per year: YearID is converted to text, and the year's span runs from the
        ' earliest Date1 and HRDate1 to the latest Date2 and HRDate2 across its periods.
        sSQL = "SELECT CONVERT(VARCHAR(10),YearID) AS YearID, MIN(Date1) AS Date1, MAX(Date2) AS Date2, MIN(HRDate1) AS HRDate1, MAX(HRDate2) AS HRDate2 " + _
                "FROM AP_tblPeriodList " + _
                "GROUP BY YearID " + _
                "ORDER BY YearID"

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLValueMember = "YearID"
            .SQLSearchID = ""
            .SQLSource = sSQL
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Get list of quarter and write columns into grid
    ''' </summary>
    ''' <param name="cmb">grid will be write data</param>
    Public Sub JS_sAPQuarterList(ByRef cmb As JS_ComboEx)
        Dim sSQL As String
        ' Gives one row per quarter and year with the same min/max span; sorting is by QuarterID
        ' alone, so rows that share a QuarterID but differ in YearID come in an order the query
        ' does not fix.
        sSQL = "SELECT QuarterID, YearID, MIN(Date1) AS Date1, MAX(Date2) AS Date2, MIN(HRDate1) AS HRDate1, MAX(HRDate2) AS HRDate2 " + _
                "FROM AP_tblPeriodList " + _
                "GROUP BY QuarterID, YearID " + _
                "ORDER BY QuarterID"

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLValueMember = "QuarterID"
            .SQLSearchID = ""
            .SQLSource = sSQL
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Get list of period and write columns into grid
    ''' </summary>
    ''' <param name="cmb">grid will be write data</param>
    Public Sub JS_sAPPeriodList(ByRef cmb As JS_ComboEx, Optional ByVal Where As String = "", Optional ByVal IsRange As Boolean = False)
        ' JS_HRSetup supplies the period bounds and current period when AP_Application is 1, and
        ' JS_APSetup does so for any other value.
        Dim cls As New JS_APSetup
        Dim hr As New JS_HRSetup

        Dim _Order As String
        _Order = " ORDER BY PeriodID"

        Dim sSQL As String
        If Where <> "" Then Where = " WHERE " & Where

        If IsRange Then
            ' With IsRange set, the list is narrowed to the setup's PeriodID1 to PeriodID2, both
            ' ends included by BETWEEN and compared as text; bounds P01 and P03 with an empty
            ' Where give WHERE (PeriodID BETWEEN 'P01' AND 'P03').
            Select Case AP_Application
                Case 1
                    If Where <> "" Then
                        Where = Where & " AND (PeriodID BETWEEN '" & SqlText(hr.PeriodID1) & "' AND '" & SqlText(hr.PeriodID2) & "')"
                    Else
                        Where = " WHERE (PeriodID BETWEEN '" & SqlText(hr.PeriodID1) & "' AND '" & SqlText(hr.PeriodID2) & "')"
                    End If

                Case Else
                    If Where <> "" Then
                        Where = Where & " AND (PeriodID BETWEEN '" & SqlText(cls.PeriodID1) & "' AND '" & SqlText(cls.PeriodID2) & "')"
                    Else
                        Where = " WHERE (PeriodID BETWEEN '" & SqlText(cls.PeriodID1) & "' AND '" & SqlText(cls.PeriodID2) & "')"
                    End If
            End Select
        End If
        sSQL = "SELECT * FROM AP_tblPeriodList" & Where & _Order

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLValueMember = "PeriodID"
            .SQLSearchID = "AFP"
            .SQLSource = sSQL
            .DataLoad()
            ' After DataLoad the current period of the same setup object is selected, whether or
            ' not IsRange is set.
            Select Case AP_Application
                Case 1
                    .SelectedValue = hr.PeriodID
                Case Else
                    .SelectedValue = cls.PeriodID
            End Select
        End With
    End Sub

#End Region

#Region "Data Trans"
    ''' <summary>
    ''' Get list of data trans name and write into grid
    ''' </summary>
    ''' <param name="cmb">grid will be write data</param>
    ''' <param name="_Where">condition is filliter (sql syntax)</param>
    Public Sub JS_sAPTransList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "(IsJournal=1)")
        ' The WHERE clause is built here but handed to AP_spTransSetup_Load as the @Where
        ' parameter instead of being appended to SQL text; an empty _Where is passed on as an
        ' empty string.
        If Not _Where.Equals("") Then
            _Where = " WHERE " & _Where
        End If
        With cmb
            ' Three columns are shown instead of the usual two.
            .ColumnShow = 3
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLValueMember = "TransID"
            .SQLSearchID = "ATR"
            .SQLSource = "AP_spTransSetup_Load"
            .ParaName = New String() {"@Where", "@LangID"}
            .ParaValue = New Object() {_Where, JS_Lang}
            .IsUseSP = True
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Profiles for one transaction type come from AP_spProfileList, with JS_UserID and _TransID
    ''' passed as parameters instead of quoted text, so SqlText is not needed.
    ''' </summary>
    Public Sub JS_sAPProfileList(ByRef cmb As JS_ComboEx, ByVal _TransID As String)
        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLTableName = "AP_tblProfileList"
            .SQLValueMember = "ProfileID"
            .SQLSearchID = "APF"
            .IsUseSP = True
            .SQLSource = "AP_spProfileList"
            .ParaName = New String() {"@UserID", "@TransID"}
            .ParaValue = New Object() {JS_UserID, _TransID}
            .DataLoad()
        End With
    End Sub

#End Region

#Region "cmbColType grid control"
    ''' <summary>
    ''' Grid-column counterpart of the combo system list, with the same query but no extra _Where
    ''' parameter.
    ''' </summary>
    Public Sub JS_sAPSystemList(ByRef cmb As JS_GridColComboEx, ByVal sFillterID As String)
        Dim _Order As String
        _Order = " ORDER BY CodeID"

        Dim sSQL As String
        Dim sWhere As String
        sWhere = " WHERE (FillterID='" & SqlText(sFillterID) & "')"

        sSQL = "SELECT CodeID, CodeName " & _
                "FROM AP_tblSystemList" & sWhere & _Order
        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLValueMember = "CodeID"
            .SQLTableName = "AP_tblSystemList"
            .SQLSearchID = "SYSTEM"
            .SQLSource = sSQL
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Builds the same query as the combo user list, but SQLException is not reset here.
    ''' </summary>
    Public Sub JS_sAPUserList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "(IsGroup=0)", Optional ByVal _IsLocked As Boolean = False)
        Dim sSQL As String
        Dim _Order As String
        _Order = " ORDER BY UserID"
        If _Where <> "" Then _Where = " WHERE " & _Where
        If _IsLocked Then
            _Where = IIf(_Where <> "", _Where & " AND ", " WHERE ") & "(IsLocked=0)"
        End If
        sSQL = "SELECT UserID, UserName, DepartmentID, BranchID " + _
                "FROM AP_tblUserList" & _Where & _Order
        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLTableName = "AP_tblUserList"
            .SQLValueMember = "UserID"
            .SQLSearchID = "AU"
            .SQLSource = sSQL
            .DataLoad()
        End With
    End Sub
    ''' <summary>
    ''' Get list of organization unit(branch) and write columns into grid
    ''' </summary>
    ''' <param name="_Where">call function using function user defined : AP_ftBranchList</param>
    Public Sub JS_sAPBranchList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsRead As Boolean = True, Optional ByVal _IsWrite As Boolean = True)
        ' Builds the same branch clause as the combo overload, but sets no SQLTableName and leaves
        ' the cell text unchanged after loading.
        Dim _Order As String
        _Order = " ORDER BY BranchID"

        Dim sSQL As String

        If _Where <> "" Then _Where = " WHERE " & _Where
        If _IsRead Then
            _Where = IIf(_Where = "", " WHERE (IsRead=1)", _Where & " AND (IsRead=1)")
        End If
        If _IsWrite Then
            _Where = IIf(_Where = "", " WHERE (IsWrite=1)", _Where & " AND (IsWrite=1)")
        End If

        sSQL = "SELECT * FROM AP_ftBranchList('" & SqlText(JS_UserID) & "')" & _Where & _Order
        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLValueMember = "BranchID"
            .SQLSearchID = "AB"
            .SQLSource = sSQL
            .DataLoad()
        End With
    End Sub
    ''' <summary>
    ''' Get list of department and write columns into grid
    ''' </summary>
    ''' <param name="_Where">call function using function user defined : AP_ftDepartmentList</param>
    Public Sub JS_sAPDepartmentList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsRead As Boolean = True, Optional ByVal _IsWrite As Boolean = True, Optional ByVal _IsLocked As Boolean = False)
        ' Uses the same filter construction and settings as the combo department list, applied to
        ' a grid column.
        Dim _Order As String
        _Order = " ORDER BY DepartmentID"

        Dim sSQL As String
        Dim sWhere As String = ""

        If _Where <> "" Then sWhere = " WHERE " & _Where
        If _IsLocked Then
            sWhere = IIf(sWhere <> "", sWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If
        If _IsRead Then
            sWhere = IIf(sWhere <> "", sWhere & " AND ", " WHERE ") & "(IsRead=1)"
        End If
        If _IsWrite Then
            sWhere = IIf(sWhere <> "", sWhere & " AND ", " WHERE ") & "(IsWrite=1)"
        End If
        sSQL = "SELECT * FROM AP_ftDepartmentList('" & SqlText(JS_UserID) & "')" & sWhere & _Order
        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .SQLTableName = "AP_tblDepartmentList"
            .SQLValueMember = "DepartmentID"
            .SQLSearchID = "AD"
            .SQLSource = sSQL
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Get list of period and write columns into grid
    ''' </summary>
    ''' <param name="cmb">grid will be write data</param>
    Public Sub JS_sAPPeriodList(ByRef cmb As JS_GridColComboEx, Optional ByVal Where As String = "", Optional ByVal IsRange As Boolean = False)
        ' Always takes the period bounds from JS_APSetup, whatever AP_Application is, and selects
        ' no current period after loading, unlike the combo overload.
        Dim cls As New JS_APSetup

        Dim _Order As String
        _Order = " ORDER BY PeriodID"

        Dim sSQL As String
        If Where <> "" Then Where = " WHERE " & Where

        If IsRange Then
            If Where <> "" Then
                Where = Where & " AND (PeriodID BETWEEN '" & SqlText(cls.PeriodID1) & "' AND '" & SqlText(cls.PeriodID2) & "')"
            Else
                Where = " WHERE (PeriodID BETWEEN '" & SqlText(cls.PeriodID1) & "' AND '" & SqlText(cls.PeriodID2) & "')"
            End If
        End If
        sSQL = "SELECT * FROM AP_tblPeriodList" & Where & _Order

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .SQLValueMember = "PeriodID"
            .SQLSearchID = "AFP"
            .SQLSource = sSQL
            .DataLoad()

        End With
    End Sub
    ''' <summary>
    ''' Get list of automatic formula and write coulumns into grid (AP005)
    ''' </summary>
    ''' <param name="cmb">grid will be write data </param>
    ''' <remarks>cmbType Grid control</remarks>
    Public Sub JS_sAPAutomatic(ByRef cmb As JS_GridColComboEx)
        ' Lists every row of AP_tblAutomatic ordered by AutomaticID with no filter, and shows the
        ' filter row and column headers.
        Dim sSQL As String
        sSQL = "SELECT * FROM AP_tblAutomatic ORDER BY AutomaticID"
        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .SQLTableName = "AP_tblAutomatic"
            .SQLValueMember = "AutomaticID"
            .SQLSearchID = ""
            .SQLSource = sSQL
            .DataLoad()
        End With
    End Sub
#End Region

End Module
