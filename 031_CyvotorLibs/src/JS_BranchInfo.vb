' Loads one branch's descriptive details (name, address, tax and insurance codes, contact data,
' representative, title and slogan) from the branch list table and exposes them as read-write
' string properties. All loading happens in the constructor, so a new instance holds a snapshot of
' the row as it was at construction. Later table changes are not seen, and the setters only assign
' the backing fields, so setting a property never writes back to the database.
Imports Cyvotor

Public Class JS_BranchInfo
#Region "Properties"
    ''' <summary>
    ''' Like every backing field below, this stays Nothing when the constructor finds no row for the
    ''' given branch ID. Callers should expect a non-null string only when a row existed.
    ''' </summary>
    Private _BranchName As String
    ''' <summary>
    ''' Tên chi nhánh
    ''' </summary>
    Public Property BranchName() As String
        Get
            Return Me._BranchName
        End Get
        Set(ByVal value As String)
            Me._BranchName = value
        End Set
    End Property
    Private _Address As String
    ''' <summary>
    ''' Địa chỉ
    ''' </summary>
    Public Property Address() As String
        Get
            Return Me._Address
        End Get
        Set(ByVal value As String)
            Me._Address = value
        End Set
    End Property
    Private _TAXCode As String
    ''' <summary>
    ''' Mã số thuế 
    ''' </summary>
    Public Property TAXCode() As String
        Get
            Return Me._TAXCode
        End Get
        Set(ByVal value As String)
            Me._TAXCode = value
        End Set
    End Property
    Private _Tel As String
    ''' <summary>
    ''' Điện thoại
    ''' </summary>
    Public Property Tel() As String
        Get
            Return Me._Tel
        End Get
        Set(ByVal value As String)
            Me._Tel = value
        End Set
    End Property
    Private _Fax As String
    ''' <summary>
    ''' Fax
    ''' </summary>
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set(ByVal value As String)
            Me._Fax = value
        End Set
    End Property
    Private _Email As String
    ''' <summary>
    ''' Email
    ''' </summary>
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set(ByVal value As String)
            Me._Email = value
        End Set
    End Property
    Private _Web As String
    ''' <summary>
    ''' Trang web
    ''' </summary>
    Public Property Web() As String
        Get
            Return Me._Web
        End Get
        Set(ByVal value As String)
            Me._Web = value
        End Set
    End Property
    Private _InsurCode As String
    ''' <summary>
    ''' Mã số bảo hiểm
    ''' </summary>
    Public Property InsurCode() As String
        Get
            Return Me._InsurCode
        End Get
        Set(ByVal value As String)
            Me._InsurCode = value
        End Set
    End Property
    Private _Director As String
    ''' <summary>
    ''' Người đại diện
    ''' </summary>
    Public Property Director() As String
        Get
            Return Me._Director
        End Get
        Set(ByVal value As String)
            Me._Director = value
        End Set
    End Property
    Private _Title As String
    ''' <summary>
    ''' Chức danh
    ''' </summary>
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set(ByVal value As String)
            Me._Title = value
        End Set
    End Property
    Private _Slogan As String
    ''' <summary>
    ''' Khẩu hiệu
    ''' </summary>
    Public Property Slogan() As String
        Get
            Return Me._Slogan
        End Get
        Set(ByVal value As String)
            Me._Slogan = value
        End Set
    End Property

#End Region

#Region "New"
    ''' <summary>
    ''' Khởi tạo thông tin chi nhánh
    ''' </summary>
    Public Sub New(ByVal _BranchID As String)
        Dim BranchTable As New DataTable
        Dim SQL As String = "SELECT * FROM AP_tblBranchList WHERE (BranchID=@BranchID)"
        ' The branch ID is sent as the @BranchID parameter rather than concatenated into the SQL
        ' text, so any characters in it are treated as data.
        BranchTable = JS_fReturnDataTable(SQL, New String() {"@BranchID"}, New Object() {_BranchID}, False)
        ' With no matching row, the constructor leaves every property unset; with several rows,
        ' only the first one is read.
        If BranchTable.Rows.Count > 0 Then
            ' Each column is read through JS_fIsNull with an empty-string fallback. A column name
            ' absent from the result makes the DataRow indexer throw, and with no handler here
            ' that exception reaches whoever constructs the object.
            Me.BranchName = JS_fIsNull(BranchTable.Rows(0)("BranchName"), "")
            ' The database column is BranchAddress, not Address, so renaming either side must keep
            ' this mapping in step.
            Me.Address = JS_fIsNull(BranchTable.Rows(0)("BranchAddress"), "")
            Me.TAXCode = JS_fIsNull(BranchTable.Rows(0)("TAXCode"), "")
            Me.Tel = JS_fIsNull(BranchTable.Rows(0)("Tel"), "")
            Me.Fax = JS_fIsNull(BranchTable.Rows(0)("Fax"), "")
            Me.Director = JS_fIsNull(BranchTable.Rows(0)("Director"), "")
            Me.Title = JS_fIsNull(BranchTable.Rows(0)("Title"), "")
            Me.Slogan = JS_fIsNull(BranchTable.Rows(0)("Slogan"), "")
            Me.InsurCode = JS_fIsNull(BranchTable.Rows(0)("InsurCode"), "")
            Me.Email = JS_fIsNull(BranchTable.Rows(0)("Email"), "")
            ' Web is the last of the eleven columns copied; adding a property needs both a column
            ' in AP_tblBranchList and a matching line here.
            Me.Web = JS_fIsNull(BranchTable.Rows(0)("Web"), "")
        End If
    End Sub
#End Region
End Class
