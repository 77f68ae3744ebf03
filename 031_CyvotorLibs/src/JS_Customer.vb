' Holds one company's registration and module settings and moves them between these properties and
' the database reached through the CNN connection string. TestSVR checks whether that connection
' opens. DataGet reads the CompanyID row through Customer_Get, replaces the flags with defaults
' and saves them when the company is unregistered, then copies the flags into the AP_IsERP,
' AP_IsSME and AP_IsHRM globals. DataSave writes the properties back through Customer_Save inside
' a transaction. CNN and CompanyID must be set before DataGet or DataSave.
Imports System.Data.SqlClient
Public Class JS_Customer
    Private _CNN As String
    Public Property CNN() As String
        Get
            Return _CNN
        End Get
        Set(ByVal Value As String)
            _CNN = Value
        End Set
    End Property
    Private _CompanyID As String
    Public Property CompanyID() As String
        Get
            Return _CompanyID
        End Get
        Set(ByVal Value As String)
            _CompanyID = Value
        End Set
    End Property
    Private _iUser As Integer = 0
    Public Property iUser() As Integer
        Get
            Return _iUser
        End Get
        Set(ByVal Value As Integer)
            _iUser = Value
        End Set
    End Property
    Private _iModule As Integer = 0
    Public Property iModule() As Integer
        Get
            Return _iModule
        End Get
        Set(ByVal Value As Integer)
            _iModule = Value
        End Set
    End Property
    Private _RegPass As String
    Public Property RegPass() As String
        Get
            Return _RegPass
        End Get
        Set(ByVal Value As String)
            _RegPass = Value
        End Set
    End Property
    Private _IsERP As Boolean = False
    Public Property IsERP() As Boolean
        Get
            Return _IsERP
        End Get
        Set(ByVal Value As Boolean)
            _IsERP = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as True, which matches the value DataGet forces for unregistered companies.
    ''' </summary>
    Private _IsSME As Boolean = True
    Public Property IsSME() As Boolean
        Get
            Return _IsSME
        End Get
        Set(ByVal Value As Boolean)
            _IsSME = Value
        End Set
    End Property
    Private _IsHRM As Boolean = False
    Public Property IsHRM() As Boolean
        Get
            Return _IsHRM
        End Get
        Set(ByVal Value As Boolean)
            _IsHRM = Value
        End Set
    End Property

    Private _IsRegisted As Boolean = False
    Public Property IsRegisted() As Boolean
        Get
            Return _IsRegisted
        End Get
        Set(ByVal Value As Boolean)
            _IsRegisted = Value
        End Set
    End Property
    Private _IsLocked As Boolean = False
    Public Property IsLocked() As Boolean
        Get
            Return _IsLocked
        End Get
        Set(ByVal Value As Boolean)
            _IsLocked = Value
        End Set
    End Property


    ''' <summary>
    ''' The connection is new, so Open is always attempted. Any exception is swallowed and reported
    ''' as False, and the connection is closed and disposed either way.
    ''' </summary>
    Public Function TestSVR() As Boolean
        Dim _Result As Boolean = False
        Dim CNN As New SqlConnection(Me.CNN)
        Try
            If CNN.State <> ConnectionState.Open Then
                CNN.Open()
                _Result = True
            End If
        Catch Ex As Exception
        Finally
            If CNN.State = ConnectionState.Open Then CNN.Close()
            CNN.Dispose()
        End Try
        Return _Result
    End Function
    ''' <summary>
    ''' Returns False when no table or no row comes back, and in that case the properties and
    ''' globals keep their earlier values. A DBNull in any column read below makes its CType throw,
    ''' and that exception reaches the caller.
    ''' </summary>
    Public Function DataGet() As Boolean
        Dim dtConfig As New DataTable
        Dim _SQL As New JS_SQL
        _SQL.CNN = Me.CNN

        dtConfig = _SQL.DataTable("Customer_Get", New String() {"@CompanyID"}, New Object() {CompanyID}, True)

        If dtConfig Is Nothing Then Return False
        If dtConfig.Rows.Count <= 0 Then Return False
        With dtConfig.Rows(0)
            IsERP = CType(.Item("IsERP"), Boolean)
            IsSME = CType(.Item("IsSME"), Boolean)
            IsHRM = CType(.Item("IsHRM"), Boolean)
            IsRegisted = CType(.Item("IsRegisted"), Boolean)
            IsLocked = CType(.Item("IsLocked"), Boolean)
            iModule = CType(.Item("iModule"), Integer)
            iUser = CType(.Item("iUser"), Integer)
            RegPass = CType(.Item("RegPass"), String)
        End With
        ' An unregistered company is forced to IsERP False, IsSME True and IsHRM False, then
        ' saved. DataSave's result is discarded, so DataGet still returns True and publishes these
        ' values even when the save fails.
        If IsRegisted = False Then
            IsERP = False
            IsSME = True
            IsHRM = False
            Call DataSave()
        End If
        AP_IsERP = IsERP
        AP_IsSME = IsSME
        AP_IsHRM = IsHRM
        Return True
    End Function
    ''' <summary>
    ''' No return type is declared, so the Boolean result is returned as Object. CNN.Open runs
    ''' before the Try, so a connection failure goes to the caller instead of the error message box.
    ''' </summary>
    Public Function DataSave()
        Dim _Result As Boolean = False
        Dim cmd As New SqlCommand
        Dim CNN As New SqlConnection(Me.CNN)
        CNN.Open()
        Dim tran As SqlTransaction = CNN.BeginTransaction("A")
        Try
            With cmd
                .Connection = CNN
                .CommandTimeout = 0
                .Transaction = tran

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "Customer_Save"
                .Parameters.AddWithValue("@CompanyID", CompanyID)
                ' @DataName and @Remarks come from the JS_SQLData and JS_SQLServer globals, not
                ' from this object's properties.
                .Parameters.AddWithValue("@DataName", JS_SQLData)
                .Parameters.AddWithValue("@RegPass", RegPass)
                .Parameters.AddWithValue("@iModule", iModule)
                .Parameters.AddWithValue("@iUser", iUser)
                .Parameters.AddWithValue("@IsERP", IsERP)
                .Parameters.AddWithValue("@IsSME", IsSME)
                .Parameters.AddWithValue("@IsHRM", IsHRM)
                .Parameters.AddWithValue("@IsRegisted", IsRegisted)
                .Parameters.AddWithValue("@Remarks", JS_SQLServer)
                .ExecuteNonQuery()

                tran.Commit()
                _Result = True
            End With
        Catch Ex As Exception
            ' The rollback sits in its own empty handler, so a failing rollback cannot stop the
            ' original error message from being shown.
            Try : tran.Rollback() : Catch : End Try
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close() : CNN.Dispose() : cmd.Dispose()
        End Try
        Return _Result

    End Function
End Class
