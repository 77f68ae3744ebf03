''' <summary>
''' Holds one branch's HR and payroll settings, which start from built-in defaults and are replaced
''' in the constructor by the first row that HR_spSetup_Get returns for JS_BranchID. Save1 writes
''' the general settings through HR_spSetup_Save, and Save2 writes only the three period IDs through
''' HR_spPeriodLocked_Save. The two saves are independent and can run in either order; each opens
''' its own connection and transaction. Neither one reloads the object, so the properties keep
''' whatever the caller last set. Both return the success flag as an untyped Object, so callers may
''' need to convert it to Boolean.
''' </summary>
Public Class JS_HRSetup
    ''' <summary>
    ''' Field initializers run in declaration order, so this helper must stay above the PeriodID
    ''' properties that read from it, or they would see Nothing.
    ''' </summary>
    Private _AP As New JS_APSetup
    Property WorkHour As Decimal = 8
    Property HourStart As Decimal = 8
    Property HourEnd As Decimal = 17
    Property DecHour As Byte = 2
    Property DecDay As Byte = 2
    Property iDayOff As Byte = 0
    Property MinInsurDay As Decimal = 11
    Property MinSalarySI As Decimal = 1150000
    Property MaxSalarySI As Decimal = 23000000
    Property MaxSalaryHI As Decimal = 23000000
    Property MaxSalaryJL As Decimal = 62000000
    Property InsurSocialE As Decimal = 8
    Property InsurSocialC As Decimal = 18
    Property InsurHealthE As Decimal = 1.5D
    Property InsurHealthC As Decimal = 3
    Property InsurJoblessE As Decimal = 1
    Property InsurJoblessC As Decimal = 1
    Property MaxSalaryUF As Decimal = 11500000
    Property iUF As Byte = 0
    Property RatioUFE As Decimal = 1
    Property RatioUFC As Decimal = 2
    Property AmtUFE As Decimal = 0
    Property AmtUFC As Decimal = 0
    Property iPITFree As Byte = 0
    Property IsUseScale As Boolean = False
    Property iYearSN As Integer = 0
    Property VLYearBal As Integer = 2012
    Property VLYearSave As Byte = 3
    Property iVLYearCalc As Byte = 0
    Property iBranch As Byte = 0
    Property SIAcctID As String = ""
    Property HIAcctID As String = ""
    Property JLAcctID As String = ""
    Property UFAcctID As String = ""
    Property PITAcctID As String = ""
    ''' <summary>
    ''' These three period IDs start from the helper's values and are overwritten from the setup row
    ''' only when that row has a non-null value.
    ''' </summary>
    Property PeriodID As String = _AP.PeriodID
    Property PeriodID1 As String = _AP.PeriodID1
    Property PeriodID2 As String = _AP.PeriodID2
    Property DayStd As Decimal = 26
    Property IsBonusCalcTG As Boolean = False
    Property IsSumBonusRate As Boolean = True
    Property IsNullTimeIn As Boolean = False
    Property IsNullTimeOut As Boolean = False
    Property IsSkill2Bonus As Boolean = False
    ''' <summary>
    ''' Loads the settings once at construction, and every later read uses these in-memory copies.
    ''' </summary>
    Sub New()
        Dim _tbl As New DataTable
        ' The last argument and the stored procedure's handling of @BranchID are defined
        ' elsewhere; only the first row of the result is used.
        _tbl = Data.JS_fReturnDataTable("HR_spSetup_Get", New String() {"@BranchID"}, New Object() {JS_BranchID}, True)
        ' If no row comes back, every property keeps its declared default, for example WorkHour 8
        ' and DayStd 26.
        If _tbl.Rows.Count > 0 Then
            ' Values from the row are converted implicitly from Object to each property's type. A
            ' DBNull in any of these columns, or a value outside 0–255 for a Byte property, raises
            ' an exception out of the constructor instead of keeping the default.
            WorkHour = _tbl.Rows(0).Item("WorkHour")
            DecHour = _tbl.Rows(0).Item("DecHour")
            DecDay = _tbl.Rows(0).Item("DecDay")
            iDayOff = _tbl.Rows(0).Item("iDayOff")
            MinInsurDay = _tbl.Rows(0).Item("MinInsurDay")
            MinSalarySI = _tbl.Rows(0).Item("MinSalarySI")
            MaxSalarySI = _tbl.Rows(0).Item("MaxSalarySI")
            InsurSocialE = _tbl.Rows(0).Item("InsurSocialE")
            InsurSocialC = _tbl.Rows(0).Item("InsurSocialC")
            MaxSalaryHI = _tbl.Rows(0).Item("MaxSalaryHI")
            InsurHealthE = _tbl.Rows(0).Item("InsurHealthE")
            InsurHealthC = _tbl.Rows(0).Item("InsurHealthC")
            MaxSalaryJL = _tbl.Rows(0).Item("MaxSalaryJL")
            InsurJoblessE = _tbl.Rows(0).Item("InsurJoblessE")
            InsurJoblessC = _tbl.Rows(0).Item("InsurJoblessC")
            iUF = _tbl.Rows(0).Item("iUF")
            MaxSalaryUF = _tbl.Rows(0).Item("MaxSalaryUF")
            RatioUFE = _tbl.Rows(0).Item("RatioUFE")
            RatioUFC = _tbl.Rows(0).Item("RatioUFC")
            AmtUFE = _tbl.Rows(0).Item("AmtUFE")
            AmtUFC = _tbl.Rows(0).Item("AmtUFC")
            iPITFree = _tbl.Rows(0).Item("iPITFree")
            DayStd = _tbl.Rows(0).Item("DayStd")
            iYearSN = _tbl.Rows(0).Item("iYearSN")
            VLYearBal = _tbl.Rows(0).Item("VLYearBal")
            VLYearSave = _tbl.Rows(0).Item("VLYearSave")
            iVLYearCalc = _tbl.Rows(0).Item("iVLYearCalc")
            iBranch = _tbl.Rows(0).Item("iBranch")
            IsUseScale = _tbl.Rows(0).Item("IsUseScale")
            IsBonusCalcTG = _tbl.Rows(0).Item("IsBonusCalcTG")
            IsSumBonusRate = _tbl.Rows(0).Item("IsSumBonusRate")
            IsNullTimeIn = _tbl.Rows(0).Item("IsNullTimeIn")
            IsNullTimeOut = _tbl.Rows(0).Item("IsNullTimeOut")
            IsSkill2Bonus = _tbl.Rows(0).Item("IsSkill2Bonus")
            ' Only the account and period columns go through JS_fIsNull, so a null here becomes an
            ' empty string and does not throw.
            SIAcctID = Funs.JS_fIsNull(_tbl.Rows(0).Item("SIAcctID"), "")
            HIAcctID = Funs.JS_fIsNull(_tbl.Rows(0).Item("HIAcctID"), "")
            JLAcctID = Funs.JS_fIsNull(_tbl.Rows(0).Item("JLAcctID"), "")
            UFAcctID = Funs.JS_fIsNull(_tbl.Rows(0).Item("UFAcctID"), "")
            PITAcctID = Funs.JS_fIsNull(_tbl.Rows(0).Item("PITAcctID"), "")
            ' A null PeriodID column falls back to the helper's PeriodID, which is the same value
            ' the initializer set, so the default survives a partial row.
            PeriodID = Funs.JS_fIsNull(_tbl.Rows(0).Item("PeriodID"), _AP.PeriodID)
            PeriodID1 = Funs.JS_fIsNull(_tbl.Rows(0).Item("PeriodID1"), _AP.PeriodID1)
            PeriodID2 = Funs.JS_fIsNull(_tbl.Rows(0).Item("PeriodID2"), _AP.PeriodID2)
        End If
    End Sub
    Function Save1()
        Dim _result As Boolean = False
        Dim _cnn As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim _cmd As New SqlClient.SqlCommand
        Dim _tran As SqlClient.SqlTransaction = Nothing
        Try
            _cnn.Open()
            ' The transaction is bound to the command below. A single stored procedure call still
            ' runs inside it, so a failure part-way through can be rolled back.
            _tran = _cnn.BeginTransaction("A")
            With _cmd
                .Connection = _cnn
                ' A timeout of 0 lets the command wait with no time limit.
                .CommandTimeout = 0
                .Transaction = _tran
                ' Each save creates a fresh command, so clearing has no effect here, but it keeps
                ' the parameter set exact if the code is ever changed to reuse a command.
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spSetup_Save"
                .Parameters.AddWithValue("@WorkHour", WorkHour)
                .Parameters.AddWithValue("@DayStd", DayStd)
                .Parameters.AddWithValue("@DecHour", DecHour)
                .Parameters.AddWithValue("@DecDay", DecDay)
                .Parameters.AddWithValue("@iDayOff", iDayOff)
                .Parameters.AddWithValue("@MinInsurDay", MinInsurDay)
                .Parameters.AddWithValue("@MinSalarySI", MinSalarySI)
                .Parameters.AddWithValue("@MaxSalarySI", MaxSalarySI)
                .Parameters.AddWithValue("@InsurSocialE", InsurSocialE)
                .Parameters.AddWithValue("@InsurSocialC", InsurSocialC)
                .Parameters.AddWithValue("@MaxSalaryHI", MaxSalaryHI)
                .Parameters.AddWithValue("@InsurHealthE", InsurHealthE)
                .Parameters.AddWithValue("@InsurHealthC", InsurHealthC)
                .Parameters.AddWithValue("@MaxSalaryJL", MaxSalaryJL)
                .Parameters.AddWithValue("@InsurJoblessE", InsurJoblessE)
                .Parameters.AddWithValue("@InsurJoblessC", InsurJoblessC)
                .Parameters.AddWithValue("@iUF", iUF)
                .Parameters.AddWithValue("@MaxSalaryUF", MaxSalaryUF)
                .Parameters.AddWithValue("@RatioUFE", RatioUFE)
                .Parameters.AddWithValue("@RatioUFC", RatioUFC)
                .Parameters.AddWithValue("@AmtUFE", AmtUFE)
                .Parameters.AddWithValue("@AmtUFC", AmtUFC)
                .Parameters.AddWithValue("@iPITFree", iPITFree)
                .Parameters.AddWithValue("@IsUseScale", IsUseScale)
                .Parameters.AddWithValue("@IsBonusCalcTG", IsBonusCalcTG)
                .Parameters.AddWithValue("@IsSumBonusRate", IsSumBonusRate)
                .Parameters.AddWithValue("@IsNullTimeIn", IsNullTimeIn)
                .Parameters.AddWithValue("@IsNullTimeOut", IsNullTimeOut)
                .Parameters.AddWithValue("@IsSkill2Bonus", IsSkill2Bonus)
                .Parameters.AddWithValue("@iYearSN", iYearSN)
                .Parameters.AddWithValue("@VLYearBal", VLYearBal)
                .Parameters.AddWithValue("@VLYearSave", VLYearSave)
                .Parameters.AddWithValue("@iVLYearCalc", iVLYearCalc)
                .Parameters.AddWithValue("@iBranch", iBranch)
                .Parameters.AddWithValue("@SIAcctID", SIAcctID)
                .Parameters.AddWithValue("@HIAcctID", HIAcctID)
                .Parameters.AddWithValue("@JLAcctID", JLAcctID)
                .Parameters.AddWithValue("@UFAcctID", UFAcctID)
                .Parameters.AddWithValue("@PITAcctID", PITAcctID)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            ' The result flag is set only after the commit, so a failed commit leaves it False.
            _tran.Commit()
            _result = True
        Catch ex As Exception
            ' If Open or BeginTransaction threw, _tran is still Nothing and Rollback fails. The
            ' inner Catch swallows that failure so the original error message is still shown.
            Try
                _tran.Rollback()
            Catch ex2 As Exception

            End Try
            ' The error is reported here and not rethrown, so callers find out about failure only
            ' through the returned False.
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both the success and failure paths, closing and disposing the connection and
            ' command whether or not the commit happened.
            _cnn.Close()
            _cnn.Dispose()
            _cmd.Dispose()
        End Try
        Return _result
    End Function

    ''' <summary>
    ''' Saves only the period IDs through HR_spPeriodLocked_Save, keyed by the current JS_BranchID.
    ''' It uses the same transaction, error display and return pattern as Save1.
    ''' </summary>
    Function Save2()
        Dim _result As Boolean = False
        Dim _cnn As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim _cmd As New SqlClient.SqlCommand
        Dim _tran As SqlClient.SqlTransaction = Nothing
        Try
            _cnn.Open()
            _tran = _cnn.BeginTransaction("A")
            With _cmd
                .Connection = _cnn
                .CommandTimeout = 0
                .Transaction = _tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spPeriodLocked_Save"
                ' Unlike Save1, this call passes the branch explicitly, and it carries no creator
                ' ID.
                .Parameters.AddWithValue("@BranchID", JS_BranchID)
                ' These are the values loaded or defaulted in the constructor unless the caller
                ' has changed them since.
                .Parameters.AddWithValue("@PeriodID", PeriodID)
                .Parameters.AddWithValue("@PeriodID1", PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", PeriodID2)
                .ExecuteNonQuery()
            End With
            _tran.Commit()
            _result = True
        Catch ex As Exception
            Try
                _tran.Rollback()
            Catch ex2 As Exception

            End Try
            ' As in Save1, the error is shown and swallowed, so a False return is the only signal
            ' of failure.
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cnn.Close()
            _cnn.Dispose()
            _cmd.Dispose()
        End Try
        ' The return value is True only after a successful commit, and it reaches callers as a
        ' boxed Boolean because the function declares no return type.
        Return _result
    End Function
End Class
