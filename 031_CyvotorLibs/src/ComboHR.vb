''' <summary>
''' Loads lookup lists into two kinds of combo control, JS_ComboEx and JS_GridColComboEx. There is
''' one method per list, and most lists have a same-named overload for each control type. Most
''' methods build a SELECT over one table from three parts: an optional caller filter, an optional
''' "(IsLocked=0)" condition and an ORDER BY on the key column. They then assign the control's
''' layout flags, value column, search id and SQL text inside a With block. The employee lists
''' instead pass a stored procedure name with parallel parameter-name and value arrays, and in every
''' method DataLoad is the last call in the With block. The module keeps no state of its own; only
''' the employee lists read JS_UserID.
''' </summary>
Public Module ComboHR
#Region "For JS_ComboEx"

    ''' <summary>
    ''' Loads HC_tblJobTitleList into a JS_ComboEx. _Where is a bare condition without the WHERE
    ''' keyword, and an empty string adds no filter. When _IsLocked is True only rows with
    ''' IsLocked=0 are kept, so the flag excludes locked rows rather than showing them.
    ''' </summary>
    Public Sub JS_sHCJobTitleList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        ' The leading space keeps ORDER BY separate from the table name or from the last WHERE
        ' condition when the pieces are concatenated.
        Dim strOrderBy As String = " ORDER BY JobTitleID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            ' " WHERE " is added here, so callers must pass only the condition; a _Where that
            ' already starts with WHERE would produce the keyword twice.
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            ' IIf picks the joiner: " AND " when a filter already exists, otherwise " WHERE ".
            ' Example: _Where = "A=1" with _IsLocked = True gives " WHERE A=1 AND (IsLocked=0)",
            ' and _Where = "" gives " WHERE (IsLocked=0)". IIf returns Object, and & turns the
            ' result back into text.
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        ' With both arguments at their defaults the text is "SELECT * FROM HC_tblJobTitleList
        ' ORDER BY JobTitleID", so the whole table is loaded.
        strSql = "SELECT * FROM HC_tblJobTitleList" & strWhere & strOrderBy

        With cmb
            ' Three columns are shown here, while the JS_GridColComboEx overload of the same list
            ' shows two.
            .ColumnShow = 3
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            ' The value member is the same column the query sorts on, so rows appear in key order.
            .SQLValueMember = "JobTitleID"
            ' Only this method and the item group method clear SQLException; every other method
            ' leaves whatever value the control already holds.
            .SQLException = ""
            .SQLSearchID = "HCJ"
            .SQLSource = strSql
            ' DataLoad is the final step, run only once the SQL text, value column and layout
            ' flags are all assigned.
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The employee list comes from the stored procedure HR_spEmployeeList_Get rather than a SELECT
    ''' built here. No ORDER BY or lock option is added in this method.
    ''' </summary>
    Public Sub JS_sHREmployeeList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "")
        Dim sPara() As String, oValue() As Object
        If _Where <> "" Then
            ' The WHERE keyword is prefixed before the filter becomes a parameter, so the
            ' procedure receives a whole clause such as " WHERE A=1", or an empty string when no
            ' filter is given. _Where is ByVal, so the caller's variable is not changed.
            _Where = " WHERE " & _Where
        End If
        ' ParaName and ParaValue are matched by position. Index 0 pairs @UserID with JS_UserID,
        ' and index 1 pairs @Where with the clause, so both arrays must keep the same length and
        ' order.
        sPara = New String() {"@UserID", "@Where"}
        oValue = New Object() {JS_UserID, _Where}
        With cmb
            ' Two columns are shown, without column headers and without the filter row.
            .ColumnShow = 2
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .FillterVisible = False
            .SQLValueMember = "EmployeeID"
            .SQLSearchID = "EMP"
            ' SQLSource holds a procedure name here instead of SELECT text, and IsUseSP is set to
            ' True alongside it; the table-based methods never assign IsUseSP.
            .SQLSource = "HR_spEmployeeList_Get"
            .IsUseSP = True
            .ParaName = sPara
            .ParaValue = oValue
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Selects only SalaryScaleID and SalaryScaleName rather than every column, and two columns are
    ''' shown. The filter and lock handling are the same as in the job title list.
    ''' </summary>
    Public Sub JS_sHRSalaryScale(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY SalaryScaleID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        ' Defaults give "SELECT SalaryScaleID, SalaryScaleName FROM HR_tblSalaryScaleList ORDER BY
        ' SalaryScaleID".
        strSql = "SELECT SalaryScaleID, SalaryScaleName FROM HR_tblSalaryScaleList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "SalaryScaleID"
            .SQLSearchID = "HRS"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Uses the same filter and lock pattern over HR_tblAllowanceList, sorted and keyed by
    ''' AllowanceID, with column headers and the filter row visible.
    ''' </summary>
    Public Sub JS_sHRAllowanceList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY AllowanceID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HR_tblAllowanceList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "AllowanceID"
            .SQLSearchID = "HRA"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub


    ''' <summary>
    ''' Uses the same filter and lock pattern over HC_tblExceptionList, keyed and sorted by
    ''' ExceptionID, with headers and the filter row visible.
    ''' </summary>
    Public Sub JS_sHCExceptionList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ExceptionID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblExceptionList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "ExceptionID"
            .SQLSearchID = "HCX"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The work day list is shown without column headers and without the filter row, unlike the
    ''' exception and shift lists beside it.
    ''' </summary>
    Public Sub JS_sHCWorkDayList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY WorkDayID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblWorkDayList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "WorkDayID"
            .SQLSearchID = "HCW"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Takes no filter or lock option, so it always loads the whole HC_tblShiftType table. Rows are
    ''' ordered by iRow rather than by ShiftTypeID, so the display order can differ from key order.
    ''' </summary>
    Public Sub JS_sHCShiftType(ByRef cmb As JS_ComboEx)


        Dim strSql As String = "SELECT * FROM HC_tblShiftType ORDER BY iRow"

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "ShiftTypeID"
            .SQLSearchID = "HCST"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub
    ''' <summary>
    ''' Uses the same filter and lock pattern over HC_tblShiftList, keyed by ShiftID, with headers
    ''' and the filter row visible.
    ''' </summary>
    Public Sub JS_sHCShiftList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ShiftID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblShiftList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "ShiftID"
            .SQLSearchID = "HCF"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Uses the same filter and lock pattern over HC_tblMachineList, keyed and sorted by MachineID.
    ''' </summary>
    Public Sub JS_sHCMachineList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY MachineID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblMachineList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "MachineID"
            .SQLSearchID = "HCMC"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub


    ''' <summary>
    ''' The allowance type list follows the same pattern but hides column headers and the filter
    ''' row.
    ''' </summary>
    Public Sub JS_sHCAllowanceTypeList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY AllowanceTypeID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblAllowanceTypeList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "AllowanceTypeID"
            .SQLSearchID = "HCA"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The salary list has no lock option: only the caller's filter applies, so rows with any
    ''' IsLocked value are loaded unless _Where excludes them. With _Where = "" the text is "SELECT
    ''' * FROM HC_tblSalaryList ORDER BY SalaryID".
    ''' </summary>
    Public Sub JS_sHCSalaryList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsName As Boolean = False)
        Dim strOrderBy As String = " ORDER BY SalaryID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If

        strSql = "SELECT * FROM HC_tblSalaryList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "SalaryID"
            .SQLSearchID = "HCS"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Uses the same filter and lock pattern over HC_tblHospitalList, keyed by HospitalID, with
    ''' headers and the filter row visible.
    ''' </summary>
    Public Sub JS_sHCHospitalList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False, Optional ByVal _IsName As Boolean = False)
        Dim strOrderBy As String = " ORDER BY HospitalID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblHospitalList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "HospitalID"
            .SQLSearchID = "HCH"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Uses the same filter and lock pattern over HC_tblMaritalList. Column headers and the filter
    ''' row are hidden.
    ''' </summary>
    Public Sub JS_sHCMaritalList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY MaritalID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where

        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblMaritalList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "MaritalID"
            .SQLSearchID = "HCM"
            .SQLSource = strSql
            .DataLoad()
        End With

    End Sub


    ''' <summary>
    ''' Uses the same filter and lock pattern over HC_tblEthnicList, keyed by EthnicID, with headers
    ''' and the filter row hidden.
    ''' </summary>
    Public Sub JS_sHCEthnicList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY EthnicID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblEthnicList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "EthnicID"
            .SQLSearchID = "HCE"
            .SQLSource = strSql
            .DataLoad()
        End With

    End Sub

    ''' <summary>
    ''' Uses the same filter and lock pattern over HC_tblReligionList, keyed by ReligionID, with
    ''' headers and the filter row hidden.
    ''' </summary>
    Public Sub JS_sHCReligionList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False, Optional ByVal _IsName As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ReligionID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblReligionList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "ReligionID"

            .SQLSearchID = "HCR"
            .SQLSource = strSql
            .DataLoad()
        End With

    End Sub

    ''' <summary>
    ''' Uses the same filter and lock pattern over HC_tblDegreeList, with headers and the filter row
    ''' visible.
    ''' </summary>
    Public Sub JS_sHCDegreeList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY DegreeID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblDegreeList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "DegreeID"
            .SQLSearchID = "HCD"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Applies only the caller's filter, with no lock option. _Where = "" loads every row of
    ''' HC_tblPregnantList sorted by PregnantID.
    ''' </summary>
    Public Sub JS_sHCPregnantList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "")
        Dim strOrderBy As String = " ORDER BY PregnantID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If

        strSql = "SELECT * FROM HC_tblPregnantList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "PregnantID"
            .SQLSearchID = "HCP"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub
#End Region

#Region "For JS_GridColComboEx"
    ''' <summary>
    ''' The JS_GridColComboEx overloads in this region repeat the queries, value columns and search
    ''' ids of the JS_ComboEx versions above. A change to one list's query has to be made in both
    ''' places to keep the two controls showing the same rows. Here ColumnShow is 2, whereas the
    ''' JS_ComboEx job title list uses 3.
    ''' </summary>
    Public Sub JS_sHCJobTitleList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY JobTitleID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblJobTitleList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "JobTitleID"
            .SQLSearchID = "HCJ"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Grid version of the salary list: as in the combo version, there is no lock option and only
    ''' _Where filters the rows.
    ''' </summary>
    Public Sub JS_sHCSalaryList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsName As Boolean = False)
        Dim strOrderBy As String = " ORDER BY SalaryID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If

        strSql = "SELECT * FROM HC_tblSalaryList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True

            .SQLValueMember = "SalaryID"

            .SQLSearchID = "HCS"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Grid version of the salary scale list, selecting the same two columns and using the same
    ''' filter and lock handling.
    ''' </summary>
    Public Sub JS_sHRSalaryScale(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY SalaryScaleID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT SalaryScaleID, SalaryScaleName FROM HR_tblSalaryScaleList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "SalaryScaleID"
            .SQLSearchID = "HRS"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Grid version of the marital list, with headers and the filter row hidden as in the combo
    ''' version.
    ''' </summary>
    Public Sub JS_sHCMaritalList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY MaritalID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where

        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblMaritalList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "MaritalID"
            .SQLSearchID = "HCM"
            .SQLSource = strSql
            .DataLoad()
        End With

    End Sub


    ''' <summary>
    ''' Grid version of the ethnic list; the query and display settings match the JS_ComboEx
    ''' overload.
    ''' </summary>
    Public Sub JS_sHCEthnicList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY EthnicID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblEthnicList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False

            .SQLValueMember = "EthnicID"

            .SQLSearchID = "HCE"

            .SQLSource = strSql
            .DataLoad()
        End With

    End Sub

    ''' <summary>
    ''' Grid version of the religion list, with the same WHERE building and hidden headers.
    ''' </summary>
    Public Sub JS_sHCReligionList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False, Optional ByVal _IsName As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ReligionID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblReligionList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False

            .SQLValueMember = "ReligionID"
            .SQLSearchID = "HCR"
            .SQLSource = strSql
            .DataLoad()
        End With

    End Sub

    ''' <summary>
    ''' Grid version of the degree list, showing headers and the filter row.
    ''' </summary>
    Public Sub JS_sHCDegreeList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY DegreeID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblDegreeList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "DegreeID"
            .SQLSearchID = "HCD"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub


    ''' <summary>
    ''' Grid version of the hospital list, keyed by HospitalID with the same optional lock filter.
    ''' </summary>
    Public Sub JS_sHCHospitalList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False, Optional ByVal _IsName As Boolean = False)
        Dim strOrderBy As String = " ORDER BY HospitalID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblHospitalList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "HospitalID"
            .SQLSearchID = "HCH"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub


    ''' <summary>
    ''' Grid version of the work day list, with headers and the filter row hidden.
    ''' </summary>
    Public Sub JS_sHCWorkDayList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY WorkDayID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblWorkDayList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "WorkDayID"
            .SQLSearchID = "HCW"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub
    ''' <summary>
    ''' Grid version of the exception list, keyed and sorted by ExceptionID.
    ''' </summary>
    Public Sub JS_sHCExceptionList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ExceptionID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblExceptionList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "ExceptionID"
            .SQLSearchID = "HCX"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Grid version of the shift list; the filter and lock handling are identical to the combo
    ''' version.
    ''' </summary>
    Public Sub JS_sHCShiftList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ShiftID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HC_tblShiftList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLValueMember = "ShiftID"
            .SQLSearchID = "HCF"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    Public Sub JS_sHREmployeeList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "")
        Dim sPara() As String, oValue() As Object
        If _Where <> "" Then
            _Where = " WHERE " & _Where
        End If
        sPara = New String() {"@UserID", "@Where"}
        oValue = New Object() {JS_UserID, _Where}
        With cmb
            .ColumnShow = 2
            .ColumnHeadersVisible = False
            .RowHeadersVisible = True
            .FillterVisible = False
            .SQLValueMember = "EmployeeID"
            .SQLSearchID = "EMP"
            .SQLSource = "HR_spEmployeeList_Get"
            .IsUseSP = True
            .ParaName = sPara
            .ParaValue = oValue
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Grid version of the pregnant list, again with no lock option.
    ''' </summary>
    Public Sub JS_sHCPregnantList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "")
        Dim strOrderBy As String = " ORDER BY PregnantID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If

        strSql = "SELECT * FROM HC_tblPregnantList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "PregnantID"
            .SQLSearchID = "HCP"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

#End Region

#Region "HI"
    ''' <summary>
    ''' Exists only for JS_ComboEx. It loads HI_tblPITTable keyed by PITID, with the usual filter
    ''' and lock handling and with headers and the filter row hidden.
    ''' </summary>
    Public Sub JS_sHIPITList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY PITID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM HI_tblPITTable" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "PITID"
            .SQLSearchID = "PIT"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Exists only for JS_GridColComboEx and has no lock option. Its _Where defaults to
    ''' "(ParentID&lt;&gt;'')", so by default only rows with a non-empty ParentID are loaded.
    ''' Passing "" explicitly removes that condition and loads every group.
    ''' </summary>
    Public Sub JS_sHIInsurGroup(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "(ParentID<>'')")
        Dim strOrderBy As String = " ORDER BY GroupID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        ' With the default the text is "SELECT GroupID, GroupName FROM HI_tblInsurChangedGroup
        ' WHERE (ParentID<>'') ORDER BY GroupID".
        strSql = "SELECT GroupID, GroupName FROM HI_tblInsurChangedGroup" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLValueMember = "GroupID"
            .SQLSearchID = "InsurGroup"
            .SQLSource = strSql
            .DataLoad()
        End With

    End Sub

#End Region

#Region "For CF"
    ''' <summary>
    ''' Restricts the item group list to rows with IsHRM=1 in every call, on top of the caller's
    ''' filter and the optional lock condition.
    ''' </summary>
    Public Sub JS_sHCItemGrpList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ItemGrpID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        ' After this line strWhere is never empty, so the IIf below always takes the " AND "
        ' branch. Example: _Where = "" with _IsLocked = True gives " WHERE (IsHRM=1) AND
        ' (IsLocked=0)", and _Where = "A=1" gives " WHERE A=1 AND (IsHRM=1) AND (IsLocked=0)".
        strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsHRM=1)"
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        ' With defaults the text is "SELECT * FROM CF_tblItemGrpList WHERE (IsHRM=1) ORDER BY
        ' ItemGrpID".
        strSql = "SELECT * FROM CF_tblItemGrpList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .FillterVisible = True
            .SQLValueMember = "ItemGrpID"
            .SQLException = ""
            .SQLSearchID = "CFIG"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

#End Region
End Module
