''' <summary>
''' Holds application setup values (accounting periods, decimal places for each kind of number,
''' number separators, currency codes and feature flags), starting from hard-coded defaults. The
''' constructor overwrites these defaults from the first active row of AP_tblSetup and keeps the
''' defaults when no active row exists. Save sends the current values and the current user to the
''' stored procedure AP_spSetup_Save inside one transaction and reports success as a Boolean.
''' IsCached keeps no value of its own and reads and writes Common.AP_IsCached, so every instance
''' and all other code see the same value.
''' </summary>
Public Class JS_APSetup
    Public Property CZID As String = ""

    Public Property PeriodID0 As String = "2012/12"
    Public Property PeriodID1 As String = "2013/01"
    Public Property PeriodID2 As String = "2013/12"
    Public Property PeriodID As String = "2013/12"

    Public Property DecBase As Byte = 0
    Public Property DecOrgl As Byte = 2
    Public Property DecQty As Byte = 2
    Public Property DecPrice As Byte = 2
    Public Property DecRate As Byte = 0
    Public Property DecPer As Byte = 2
    Public Property DecDecimal As String = "."
    Public Property DecGroup As String = ","

    Public Property iBranch As Byte = 0
    Public Property iPanel As Byte = 1
    Public Property BaseID As String = "VND"
    Public Property ForgID As String = "USD"
    Public Property iApp As Byte = 1

    Public Property IsPrintDate As Boolean = True
    Public Property IsDualBook As Boolean = True '//Dung hai so
    Public Property IsColor As Boolean = True
    Public Property IsItemSize As Boolean = True
    Public Property IsLocation As Boolean = True
    Public Property IsLot As Boolean = True
    Public Property IsSeri As Boolean = True '//Dung so serial
    Public Property IsVolQty As Boolean = True
    Public Property IsPkgQty As Boolean = False
    Public Property IsViewUM As Boolean = True '//Hiển thị danh sách đơn vị tính
    Public Property IsInvVAT As Boolean = True '//Screen Inquiry Hóa đơn theo Công nợ, Kết hợp giữa thuế và công nợ
    ''' <summary>
    ''' There is no backing field, so assigning IsCached on any instance changes the shared
    ''' Common.AP_IsCached that other code reads.
    ''' </summary>
    Public Property IsCached As Boolean '//Trường COGS
        Get
            Return Common.AP_IsCached
        End Get
        Set(value As Boolean)
            Common.AP_IsCached = value
        End Set
    End Property
    ''' <summary>
    ''' IsBlackText has no initializer, so it stays False unless an active row supplies a value.
    ''' </summary>
    Public Property IsBlackText As Boolean '//Đen trắng
    Public Property OpenListID As String = "09"
    Public Property FontName As String = "Arial"

    Public Sub New()

        Dim nDT As New DataTable
        Dim sSQL As String
        sSQL = "SELECT * FROM AP_tblSetup WHERE (IsActive=1)"
        nDT = Data.JS_fReturnDataTable(sSQL, False)
        ' Only row 0 is read. The query has no ORDER BY, so if several rows are active, the row
        ' used is whichever the database returns first. Each column converts implicitly from
        ' Object. A DBNull, or a value outside 0–255 for a Byte property, throws partway through,
        ' and properties assigned before it keep their new values.
        If nDT.Rows.Count > 0 Then
            CZID = nDT.Rows(0)("CZID")
            PeriodID = nDT.Rows(0)("PeriodID")

            PeriodID0 = nDT.Rows(0)("PeriodID0")
            PeriodID1 = nDT.Rows(0)("PeriodID1")
            PeriodID2 = nDT.Rows(0)("PeriodID2")

            DecBase = nDT.Rows(0)("DecBase")
            DecOrgl = nDT.Rows(0)("DecOrgl")
            DecQty = nDT.Rows(0)("DecQty")
            DecPrice = nDT.Rows(0)("DecPrice")
            DecRate = nDT.Rows(0)("DecRate")
            DecPer = nDT.Rows(0)("DecPer")
            DecDecimal = nDT.Rows(0)("DecDecimal")
            DecGroup = nDT.Rows(0)("DecGroup")
            BaseID = nDT.Rows(0)("BaseID")
            ForgID = nDT.Rows(0)("ForgID")
            iPanel = nDT.Rows(0)("iPanel")
            iBranch = nDT.Rows(0)("iBranch")
            iApp = nDT.Rows(0)("iApp")
            IsPrintDate = nDT.Rows(0)("IsPrintDate")
            IsDualBook = nDT.Rows(0)("IsDualBook")
            IsColor = nDT.Rows(0)("IsColor")
            IsItemSize = nDT.Rows(0)("IsItemSize")
            IsLocation = nDT.Rows(0)("IsLocation")
            IsLot = nDT.Rows(0)("IsLot")
            IsSeri = nDT.Rows(0)("IsSeri")
            IsVolQty = nDT.Rows(0)("IsVolQty")
            IsPkgQty = nDT.Rows(0)("IsPkgQty")
            IsViewUM = nDT.Rows(0)("IsViewUM")
            IsInvVAT = nDT.Rows(0)("IsInvVAT")
            ' Loading this column writes through to Common.AP_IsCached, so constructing any
            ' JS_APSetup also resets that global value from the table.
            IsCached = nDT.Rows(0)("IsCached")
            IsBlackText = nDT.Rows(0)("IsBlackText")
            FontName = nDT.Rows(0)("FontName")
            OpenListID = nDT.Rows(0)("OpenListID")
        End If
    End Sub

    ''' <summary>
    ''' No return type is declared, so the result comes back as Object holding a Boolean. It is True
    ''' only when the procedure runs and the commit succeeds. Any exception is shown to the user and
    ''' gives False instead of propagating to the caller.
    ''' </summary>
    Public Function Save()

        Dim bSave As Boolean = False

        Dim nCN As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim nCMD As New SqlClient.SqlCommand
        Dim myTrans As SqlClient.SqlTransaction = Nothing
        Try
            nCN.Open()
            myTrans = nCN.BeginTransaction("A")
            With nCMD
                .Connection = nCN
                ' A timeout of 0 makes ADO.NET wait without limit for the procedure to finish.
                .CommandTimeout = 0
                .Transaction = myTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spSetup_Save"
                ' The parameter names must match those declared by AP_spSetup_Save. AddWithValue
                ' infers each SQL type from the property's .NET type, so Byte properties go as
                ' tinyint and Boolean properties as bit.
                .Parameters.AddWithValue("@CZID", CZID)
                .Parameters.AddWithValue("@PeriodID0", PeriodID0)
                .Parameters.AddWithValue("@PeriodID1", PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", PeriodID2)
                .Parameters.AddWithValue("@PeriodID", PeriodID)
                .Parameters.AddWithValue("@DecBase", DecBase)
                .Parameters.AddWithValue("@DecOrgl", DecOrgl)
                .Parameters.AddWithValue("@DecQty", DecQty)
                .Parameters.AddWithValue("@DecPrice", DecPrice)
                .Parameters.AddWithValue("@DecRate", DecRate)
                .Parameters.AddWithValue("@DecPer", DecPer)
                .Parameters.AddWithValue("@DecDecimal", DecDecimal)
                .Parameters.AddWithValue("@DecGroup", DecGroup)
                .Parameters.AddWithValue("@BaseID", BaseID)
                .Parameters.AddWithValue("@ForgID", ForgID)
                .Parameters.AddWithValue("@iBranch", iBranch)
                .Parameters.AddWithValue("@iPanel", iPanel)
                .Parameters.AddWithValue("@iApp", iApp)
                .Parameters.AddWithValue("@IsPrintDate", IsPrintDate)
                .Parameters.AddWithValue("@IsDualBook", IsDualBook)
                .Parameters.AddWithValue("@IsColor", IsColor)
                .Parameters.AddWithValue("@IsItemSize", IsItemSize)
                .Parameters.AddWithValue("@IsLocation", IsLocation)
                .Parameters.AddWithValue("@IsLot", IsLot)
                .Parameters.AddWithValue("@IsSeri", IsSeri)
                .Parameters.AddWithValue("@IsVolQty", IsVolQty)
                .Parameters.AddWithValue("@IsPkgQty", IsPkgQty)
                .Parameters.AddWithValue("@IsViewUM", IsViewUM)
                .Parameters.AddWithValue("@IsInvVAT", IsInvVAT)
                .Parameters.AddWithValue("@IsCached", IsCached)
                .Parameters.AddWithValue("@IsBlackText", IsBlackText)
                .Parameters.AddWithValue("@FontName", FontName)
                .Parameters.AddWithValue("@OpenListID", OpenListID)
                ' The creator is taken from the session user in Common.JS_UserID, not from a
                ' property of this class.
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            bSave = True
        Catch ex As Exception
            Try
                ' The rollback has its own Try. If Open failed, myTrans is still Nothing and the
                ' call throws, and that second error is swallowed so the original message is the
                ' one shown.
                myTrans.Rollback()
            Catch ex2 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both success and failure. Close is harmless on a connection that never
            ' opened, and both objects are released on every path.
            nCN.Close()
            nCN.Dispose()
            nCMD.Dispose()
        End Try
        Return bSave

    End Function


End Class
