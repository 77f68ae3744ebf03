' Loads production-planning settings from the single active row of PM_tblSetup and writes them
' back through the stored procedure PM_spSetup_Save. The constructor fills the properties from
' that row, callers change them, and Save sends them with the current user's ID inside a
' transaction on its own connection. Save returns True only after the commit succeeds.
Imports Cyvotor.Control
Imports Cyvotor.Collections
Public Class JS_PMSetup
    Public Property IsPBClosedSO() As Boolean
    Public Property IsPPAutoClose() As Boolean
    Public Property IsPPClosedSO() As Boolean
    Public Property IsPMAutoClose() As Boolean
    Public Property IsPMClosedSO() As Boolean
    Public Property IsPPNoneSO() As Boolean
    Public Property IsPMNonePP() As Boolean
    Public Property IsAllowPMChangeF() As Boolean
    Public Property IsAllowPMChangeM() As Boolean
    Public Property IsAllowMEChangeM() As Boolean

    ''' <summary>
    ''' iDenyEarlyDay and iDenyOverDay hold whole-number day counts, and they are sent to the
    ''' procedure as integer parameters.
    ''' </summary>
    Public Property iDenyEarlyDay() As Integer
    Public Property iDenyOverDay() As Integer
    ''' <summary>
    ''' These four properties hold Decimal values rather than flags, despite the Is prefix, and they
    ''' are sent as decimal parameters.
    ''' </summary>
    Public Property IsDenyPPOverSO() As Decimal
    Public Property IsDenyPMOverPP() As Decimal
    Public Property IsDenyMEOverPM() As Decimal
    Public Property IsDenyPFOverPM() As Decimal
    Public Property IsNoneCheckMI() As Boolean
    Public Property IsAllowLessZero() As Boolean
    Public Property IsPMDPlusScrapPer() As Boolean
    Public Property IsColorPP() As Boolean
    Public Property IsColorPM() As Boolean
    Public Property IsPP2PM4PF() As Boolean
    Public Property IsDetailM2F() As Boolean
    ''' <summary>
    ''' iPMJ is a Byte, so a column value outside 0–255 makes the conversion in the constructor
    ''' fail.
    ''' </summary>
    Public Property iPMJ() As Byte
    Public Property IsPLE() As Boolean
    Public Property IsNoneM() As Boolean

    Public Sub New()
        Dim dt As DataTable
        Dim sSQL As String
        ' IsPLE is neither read from the row nor sent by Save, so it stays True unless a caller
        ' changes it, and any change is not stored.
        IsPLE = True

        dt = New DataTable
        ' The query uses TOP(1), so at most one active row is read even if several rows have
        ' IsActive=1.
        sSQL = "SELECT TOP(1) * FROM PM_tblSetup WHERE (IsActive=1)"
        dt = Data.JS_fReturnDataTable(sSQL, False)
        ' If no active row exists, every other property keeps its type default (False or 0), and a
        ' later Save would send those defaults.
        If dt.Rows.Count > 0 Then
            ' Each assignment converts the column value implicitly, so a NULL column makes the
            ' conversion throw and the exception leaves the constructor.
            IsPBClosedSO = dt.Rows(0).Item("IsPBClosedSO")
            IsPPAutoClose = dt.Rows(0).Item("IsPPAutoClose")
            IsPPClosedSO = dt.Rows(0).Item("IsPPClosedSO")
            IsPMAutoClose = dt.Rows(0).Item("IsPMAutoClose")
            IsPMClosedSO = dt.Rows(0).Item("IsPMClosedSO")
            IsPPNoneSO = dt.Rows(0).Item("IsPPNoneSO")
            IsPMNonePP = dt.Rows(0).Item("IsPMNonePP")
            IsAllowPMChangeF = dt.Rows(0).Item("IsAllowPMChangeF")
            IsAllowPMChangeM = dt.Rows(0).Item("IsAllowPMChangeM")
            IsAllowMEChangeM = dt.Rows(0).Item("IsAllowMEChangeM")
            iDenyEarlyDay = dt.Rows(0).Item("iDenyEarlyDay")
            iDenyOverDay = dt.Rows(0).Item("iDenyOverDay")
            IsDenyPPOverSO = dt.Rows(0).Item("IsDenyPPOverSO")
            IsDenyPMOverPP = dt.Rows(0).Item("IsDenyPMOverPP")
            IsDenyMEOverPM = dt.Rows(0).Item("IsDenyMEOverPM")
            IsDenyPFOverPM = dt.Rows(0).Item("IsDenyPFOverPM")
            IsNoneCheckMI = dt.Rows(0).Item("IsNoneCheckMI")
            IsAllowLessZero = dt.Rows(0).Item("IsAllowLessZero")
            IsPMDPlusScrapPer = dt.Rows(0).Item("IsPMDPlusScrapPer")
            IsColorPP = dt.Rows(0).Item("IsColorPP")
            IsColorPM = dt.Rows(0).Item("IsColorPM")
            IsPP2PM4PF = dt.Rows(0).Item("IsPP2PM4PF")
            IsDetailM2F = dt.Rows(0).Item("IsDetailM2F")
            iPMJ = dt.Rows(0).Item("iPMJ")
            IsNoneM = dt.Rows(0).Item("IsNoneM")
        End If
    End Sub
    ''' <summary>
    ''' The function has no As clause, so it returns the Boolean boxed as Object. The result is
    ''' False whenever any step throws.
    ''' </summary>
    Public Function Save()
        Dim bRunSave As Boolean = False
        Dim cmSave As SqlClient.SqlCommand
        Dim cnSave As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        cmSave = New SqlClient.SqlCommand
        Dim myTransSave As SqlClient.SqlTransaction = Nothing

        Try
            cnSave.Open()
            ' The transaction ensures that whatever the procedure changed is undone if the call
            ' fails before the commit.
            myTransSave = cnSave.BeginTransaction("A")
            With cmSave
                .Connection = cnSave
                ' A timeout of 0 makes the command wait without limit for the procedure to finish.
                .CommandTimeout = 0
                .Transaction = myTransSave
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spSetup_Save"
                .Parameters.AddWithValue("@IsPBClosedSO", IsPBClosedSO)
                .Parameters.AddWithValue("@IsPPAutoClose", IsPPAutoClose)
                .Parameters.AddWithValue("@IsPPClosedSO", IsPPClosedSO)
                .Parameters.AddWithValue("@IsPMAutoClose", IsPMAutoClose)
                .Parameters.AddWithValue("@IsPMClosedSO", IsPMClosedSO)
                .Parameters.AddWithValue("@IsPPNoneSO", IsPPNoneSO)
                .Parameters.AddWithValue("@IsPMNonePP", IsPMNonePP)

                .Parameters.AddWithValue("@IsAllowPMChangeF", IsAllowPMChangeF)
                .Parameters.AddWithValue("@IsAllowPMChangeM", IsAllowPMChangeM)
                .Parameters.AddWithValue("@IsAllowMEChangeM", IsAllowMEChangeM)

                .Parameters.AddWithValue("@iDenyEarlyDay", iDenyEarlyDay)
                .Parameters.AddWithValue("@iDenyOverDay", iDenyOverDay)
                .Parameters.AddWithValue("@IsDenyPPOverSO", IsDenyPPOverSO)
                .Parameters.AddWithValue("@IsDenyPMOverPP", IsDenyPMOverPP)
                .Parameters.AddWithValue("@IsDenyMEOverPM", IsDenyMEOverPM)
                .Parameters.AddWithValue("@IsDenyPFOverPM", IsDenyPFOverPM)

                .Parameters.AddWithValue("@IsNoneCheckMI", IsNoneCheckMI)
                .Parameters.AddWithValue("@IsAllowLessZero", IsAllowLessZero)
                .Parameters.AddWithValue("@IsPMDPlusScrapPer", IsPMDPlusScrapPer)
                .Parameters.AddWithValue("@IsColorPP", IsColorPP)
                .Parameters.AddWithValue("@IsColorPM", IsColorPM)
                .Parameters.AddWithValue("@IsPP2PM4PF", IsPP2PM4PF)
                .Parameters.AddWithValue("@IsDetailM2F", IsDetailM2F)
                .Parameters.AddWithValue("@iPMJ", iPMJ)
                .Parameters.AddWithValue("@IsNoneM", IsNoneM)

                ' The user ID is sent as @CreatorID so the saved row records who made the change.
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .ExecuteNonQuery()
            End With
            myTransSave.Commit()
            bRunSave = True
        Catch ex As Exception
            ' The rollback has its own Try block. If Open failed, myTransSave is still Nothing,
            ' and the rollback error would otherwise replace the original one.
            Try
                myTransSave.Rollback()
            Catch ex2 As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block runs on both paths, so the connection and command are released
            ' whether or not the save succeeded.
            cnSave.Close()
            cnSave.Dispose()
            cmSave.Dispose()
        End Try
        Return bRunSave
    End Function
End Class
