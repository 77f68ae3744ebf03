' Reads, saves, deletes and prints offer headers. A new instance gets a fresh SessionID and an
' empty BindingSource. DataLoad fills DataList for a list view and binds it, while DataGet copies
' one header's fields into the properties. DataSave and DataDel each run a single stored procedure
' inside their own transaction. DataPrint first runs the print procedure through Print and opens
' the report only when that succeeds. SessionID is sent to RM_spOffer_Save under the same
' parameter name that RM_clsGiftOffer and RM_clsOfferDetail use when they stage rows.
Option Explicit On
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data
Public Class RM_clsOffer
    '*********************************************************************************************
    '*** KHAI BAO CAC BIEN 
    '*********************************************************************************************
    Public Property MenuAllow As JS_MenuAllow
    '----------------------------------
    Public Property SessionID As String
    Public Property MRowID As String
    Public Property GiftID As String
    Public Property OfferDate As Date
    Public Property MemoVN As String
    Public Property MemoEG As String
    Public Property BranchID As String
    Public Property iSave As Byte
    Public Property DataList As DataTable

    Public Property BindSource As BindingSource

    '*********************************************************************************************
    '*** CAC THU TUC XU LY DU LIEU
    '*********************************************************************************************
    Sub New()
        ' Each instance gets its own session value at construction, so it stays fixed for the life
        ' of the object unless a caller replaces it.
        SessionID = Funs.JS_NewID()

        BindSource = New BindingSource
    End Sub

    ''' <summary>
    ''' _Where is passed to RM_spOffer_Find as given, so the caller must build and escape it.
    ''' </summary>
    Public Sub DataLoad(_Where As String)
        '---------------------------------------------------------------------------
        Dim _Fieldt() As String = {"@Where"}
        Dim _Values() As Object = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("RM_spOffer_Find", _Fieldt, _Values, True)
        ' Rebinding here lets controls tied to BindSource show the newly returned table.
        BindSource.DataSource = DataList
    End Sub

    Public Sub DataGet(_QCMRowID As String)
        MRowID = _QCMRowID
        '--------------------------------------------------------------------
        Dim _Where As String = " WHERE (MRowID='" & Replace(MRowID, "'", "''") & "')"
        Dim _Fieldt() As String = {"@Where"}
        Dim _Values() As Object = {_Where}
        Dim _DataList As New DataTable
        _DataList = JS_fReturnDataTable("RM_spOffer_Find", _Fieldt, _Values, True)
        ' When no row matches, MRowID is still replaced, but the other properties keep whatever
        ' values they held before.
        If _DataList.Rows.Count > 0 Then
            GiftID = _DataList.Rows(0)("GiftID")
            OfferDate = _DataList.Rows(0)("OfferDate")
            ' Only the two memo columns go through JS_fIsNull; the other columns are assigned
            ' directly from the row.
            MemoVN = JS_fIsNull(_DataList.Rows(0)("MemoVN"), "")
            MemoEG = JS_fIsNull(_DataList.Rows(0)("MemoEG"), "")
            BranchID = _DataList.Rows(0)("BranchID")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after the commit; any failure shows a message and returns False.
    ''' </summary>
    Public Function DataSave() As Boolean
        DataSave = False
        Dim _Connection As New SqlConnection(Common.AP_Code.CNN)
        Dim sqlCommand As New SqlCommand

        Dim sqlTran As SqlTransaction
        Try
            _Connection.Open()
            sqlTran = _Connection.BeginTransaction("A")
            With sqlCommand
                .Connection = _Connection
                .CommandTimeout = 0
                .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_spOffer_Save"

                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@GiftID", GiftID)
                .Parameters.AddWithValue("@OfferDate", OfferDate)
                .Parameters.AddWithValue("@MemoVN", MemoVN)
                .Parameters.AddWithValue("@MemoEG", MemoEG)
                .Parameters.AddWithValue("@BranchID", BranchID)
                ' The creator comes from the logged-in user in Common, not from a property of this
                ' class.
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .Parameters.AddWithValue("@iSave", iSave)

                .Parameters.AddWithValue("@SessionID", SessionID)

                .ExecuteNonQuery()
            End With
            sqlTran.Commit()
            Return True
        Catch ex As Exception
            Try
                ' Rollback is wrapped in its own Try so that a failed rollback (for example when
                ' Open threw and no transaction exists) does not hide the original error message.
                sqlTran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Connection.Close()
            _Connection.Dispose()
            sqlCommand.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes by MRowID alone, using the same transaction and error pattern as DataSave.
    ''' </summary>
    Public Function DataDel() As Boolean
        DataDel = False
        Dim _Connection As New SqlConnection(Common.AP_Code.CNN)
        Dim sqlCommand As New SqlCommand

        Dim sqlTran As SqlTransaction
        Try
            _Connection.Open()
            sqlTran = _Connection.BeginTransaction("A")
            With sqlCommand
                .Connection = _Connection
                .CommandTimeout = 0
                .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_spOffer_Del"

                .Parameters.AddWithValue("@MRowID", MRowID)

                .ExecuteNonQuery()
            End With
            sqlTran.Commit()
            Return True
        Catch ex As Exception
            Try
                sqlTran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Connection.Close()
            _Connection.Dispose()
            sqlCommand.Dispose()
        End Try
    End Function

    Public Sub DataPrint()
        Dim oAllow As New JS_MenuRun
        With oAllow
            ' MenuAllow must be assigned before printing, because its MenuID and CanPrt are read
            ' here.
            .ReportID = MenuAllow.MenuID
            .CanPrt = MenuAllow.CanPrt
            .ModuleID = "QC"
            ' Both queries embed JS_OutputName in the table name, the same value Print passes to
            ' RM_spOffer_Prt as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_RM_tmpOffer]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_RM_tmpOffer1]"
        End With
        ' The report window opens only if Print committed; on failure the user sees only the error
        ' message from Print.
        If Print() Then FR.MenuFR.JS_MenuFR(oAllow)
    End Sub

    ''' <summary>
    ''' Runs RM_spOffer_Prt for the current MRowID in a transaction and reports success as True or
    ''' False.
    ''' </summary>
    Private Function Print() As Boolean
        Print = False
        Dim _Connection As New SqlConnection(Common.AP_Code.CNN)
        Dim sqlCommand As New SqlCommand

        Dim sqlTran As SqlTransaction
        Try
            _Connection.Open()
            sqlTran = _Connection.BeginTransaction("A")
            With sqlCommand
                .Connection = _Connection
                .CommandTimeout = 0
                .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_spOffer_Prt"

                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With
            sqlTran.Commit()
            Return True
        Catch ex As Exception
            Try
                sqlTran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Connection.Close()
            _Connection.Dispose()
            sqlCommand.Dispose()
        End Try
    End Function


End Class
