' Loads, saves, deletes, checks and prints one master plan record, each through its own SQL Server
' call. DataLoad runs a find procedure filtered by a WHERE clause the caller builds, and publishes
' the result through BindSource. DataGet builds that clause for one SOMRowID and copies the first
' returned row into the properties. DataSave, DataDel and Print each open their own connection and
' transaction around a single stored procedure, show any error and return False instead of
' throwing. The SessionID made in the constructor is shared by DataLoad and DataSave, and
' DataPrint opens the report only after Print succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Public Class SI_clsMasterPlan
    ''' <summary>
    ''' Each instance keeps one SessionID for its lifetime. BindSource exists from the start, so
    ''' DataLoad can assign its DataSource without a null check.
    ''' </summary>
    Public Sub New()
        SessionID = JS_NewID
        BindSource = New BindingSource
    End Sub
#Region "Properties"
    Public Property MenuAllow As Libs.JS_MenuAllow
    Public Property SessionID As String
    Public Property SOMRowID As String
    Public Property DocumentDate As Date
    Public Property BranchID() As String
    Public Property PeriodID() As String
    Public Property Remarks() As String
    Public Property MemoVN() As String
    Public Property MemoEG() As String
    Public Property iApp As Byte
    Public Property iStatus As Byte
    Public Property IsLocked As Boolean
    Public Property IsClosed As Boolean
    Public Property iSave As Byte
    Public Property DataList As DataTable
    Public Property BindSource As BindingSource
#End Region
#Region "Methods"
    ''' <summary>
    ''' Registers a session entry with a wildcard CodeID before querying; if Save12 returns False
    ''' the method exits, and DataList and BindSource keep their previous contents. _Where is passed
    ''' on as text, so callers must supply a full clause starting with WHERE, as DataGet does.
    ''' </summary>
    Public Sub DataLoad(ByVal _Where As String)
        Dim Ses As New Libs.JS_Session
        With Ses
            .CFID = "BranchID"
            .SessionID = SessionID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        '---------------------------------
        Dim ParName() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim ParValue() As Object = {SessionID, _Where, JS_OutputName}
        If DataList Is Nothing Then DataList = New DataTable
        ' The result replaces DataList and is rebound, so controls bound to BindSource show the
        ' new rows.
        DataList = Libs.Data.JS_fReturnDataTable("SI_spMasterPlan_Find", ParName, ParValue, True)
        BindSource.DataSource = DataList
    End Sub

    Public Sub DataGet(ByVal _ID As String)
        SOMRowID = _ID
        ' Single quotes are doubled, so an ID like O'B becomes O''B and stays inside the literal.
        Dim _Where As String = " WHERE (P.SOMRowID='" & Replace(SOMRowID, "'", "''") & "')"
        DataLoad(_Where)
        ' When nothing matches, only SOMRowID changes; the other properties keep the values from
        ' any earlier load.
        If DataList IsNot Nothing AndAlso DataList.Rows.Count > 0 Then
            SOMRowID = CType(DataList.Rows(0)("SOMRowID"), String)
            DocumentDate = CType(DataList.Rows(0)("DocumentDate"), Date)
            BranchID = CType(DataList.Rows(0)("BranchID"), String)
            PeriodID = CType(DataList.Rows(0)("PeriodID"), String)
            ' Only the memo and remark columns tolerate NULL; a NULL in any other column read here
            ' makes CType throw InvalidCastException.
            MemoVN = CType(JS_fIsNull(DataList.Rows(0)("MemoVN"), ""), String)
            MemoEG = CType(JS_fIsNull(DataList.Rows(0)("MemoEG"), ""), String)
            Remarks = CType(JS_fIsNull(DataList.Rows(0)("Remarks"), ""), String)
            iApp = CType(DataList.Rows(0)("iApp"), Byte)
            iStatus = CType(DataList.Rows(0)("iStatus"), Byte)
            IsLocked = CType(DataList.Rows(0)("IsLocked"), Boolean)
            IsClosed = CType(DataList.Rows(0)("IsClosed"), Boolean)
        End If
    End Sub

    '------------------------------------------
    Public Function DataSave() As Boolean
        ' Returns True only after the save procedure has run and the transaction has committed. On
        ' any exception the transaction is rolled back, the message is shown, and False is
        ' returned.
        Dim rtn As Boolean = False
        Dim oCnn As New SqlConnection(AP_Code.CNN)
        Dim oCmd As New SqlCommand
        Dim oTrans As SqlTransaction = Nothing
        Try
            oCnn.Open()
            oTrans = oCnn.BeginTransaction("A")
            With oCmd
                .Connection = oCnn
                .CommandTimeout = 0
                .Transaction = oTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spMasterPlan_Save"
                .Parameters.AddWithValue("@SOMRowID", SOMRowID)
                .Parameters.AddWithValue("@DocumentDate", DocumentDate)
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@PeriodID", PeriodID)
                .Parameters.AddWithValue("@MemoVN", MemoVN)
                .Parameters.AddWithValue("@MemoEG", MemoEG)
                .Parameters.AddWithValue("@Remarks", Remarks)
                .Parameters.AddWithValue("@iApp", iApp)
                ' iSave is only read here, so it carries whatever the caller assigned, or 0 if it
                ' was never set.
                .Parameters.AddWithValue("@iSave", iSave)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .ExecuteNonQuery()
            End With
            oTrans.Commit()
            rtn = True
        Catch ex As Exception
            ' If Open or BeginTransaction failed, oTrans is still Nothing and Rollback throws; the
            ' empty inner Catch swallows that, so the original message is still shown.
            Try
                oTrans.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            oCnn.Close()
            oCnn.Dispose()
            oCmd.Dispose()
        End Try
        Return rtn
    End Function

    '------------------------------------------
    Public Function DataDel() As Boolean
        ' Deletes by the current SOMRowID, which DataGet or the caller must have set, using the
        ' same commit-or-rollback and error display as DataSave.
        Dim rtn As Boolean = False
        Dim oCnn As New SqlConnection(AP_Code.CNN)
        Dim oCmd As New SqlCommand
        Dim oTrans As SqlTransaction = Nothing
        Try
            oCnn.Open()
            oTrans = oCnn.BeginTransaction("A")
            With oCmd
                .Connection = oCnn
                .CommandTimeout = 0
                .Transaction = oTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spMasterPlan_Del"
                .Parameters.AddWithValue("@SOMRowID", SOMRowID)
                .ExecuteNonQuery()
            End With
            oTrans.Commit()
            rtn = True
        Catch ex As Exception
            Try
                oTrans.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            oCnn.Close()
            oCnn.Dispose()
            oCmd.Dispose()
        End Try
        Return rtn
    End Function
    '------------------------------------------
    Public Function DataExists() As Boolean
        ' Uses a parameterized query instead of DataLoad's WHERE-string path and skips the session
        ' setup. It returns True when at least one row has the current SOMRowID.
        Dim ds As New DataTable
        Dim ParName() As String = {"@SOMRowID"}
        Dim ParValue() As Object = {SOMRowID}
        Dim sqlQuery As String = "SELECT SOMRowID FROM SI_tblMasterPlan WHERE (SOMRowID=@SOMRowID)"
        ds = Libs.Data.JS_fReturnDataTable(sqlQuery, ParName, ParValue, False)
        If ds.Rows.Count > 0 Then Return True Else Return False
    End Function
    '------------------------------------------
    Public Sub DataPrint()
        ' The report queries read tables whose names embed JS_OutputName, the same value Print
        ' passes to CZ_rptMasterPlan; for example, an output name X gives [zX_CZ_tmpMasterPlan].
        Dim Item As New Libs.JS_MenuRun
        With Item
            .ReportID = MenuAllow.MenuID
            .CanPrt = MenuAllow.CanPrt
            .ModuleID = "SI"
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpMasterPlan]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpMasterPlan1]"
            .SQL2 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpMasterPlan2]"
        End With
        ' The report menu opens only when Print has committed; on failure the error has already
        ' been shown and nothing opens.
        If Print() = True Then FR.MenuFR.JS_MenuFR(Item)
    End Sub
    ''' <summary>
    ''' Runs CZ_rptMasterPlan for the current SOMRowID and output name in its own transaction,
    ''' committing before DataPrint reads the tables, and returns False after showing any error.
    ''' </summary>
    Private Function Print() As Boolean
        Dim rtn As Boolean = False
        Dim oCnn As New SqlConnection(AP_Code.CNN)
        Dim oCmd As New SqlCommand
        Dim oTrans As SqlTransaction = Nothing
        Try
            oCnn.Open()
            oTrans = oCnn.BeginTransaction("A")
            With oCmd
                .Connection = oCnn
                .CommandTimeout = 0
                .Transaction = oTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptMasterPlan"
                .Parameters.AddWithValue("@SOMRowID", SOMRowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            oTrans.Commit()
            rtn = True
        Catch ex As Exception
            Try
                oTrans.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            oCnn.Close()
            oCnn.Dispose()
            oCmd.Dispose()
        End Try
        Return rtn
    End Function
#End Region
End Class
