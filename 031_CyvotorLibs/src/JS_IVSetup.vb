''' <summary>
''' Holds the inventory setup values and moves them between the database and the application. The
''' constructor first sets built-in defaults. It then takes the first active row of IV_tblSetup and
''' overrides the form, series, standard unit and flags. Finally it reads the smallest and largest
''' ItemSize from CF_tblItemSizeList into ItemSize1 and ItemSize2. Save sends the form, series, unit
''' and flags, but not the two item sizes, to the IV_spSetup_Save stored procedure inside one
''' transaction. It returns True only after that transaction commits. On any error it rolls back,
''' shows the message and returns False.
''' </summary>
Public Class JS_IVSetup
    Public Property InvForm() As [String]
    Public Property InvSeri() As [String]
    Public Property ItemSize1() As [Int32]
    Public Property ItemSize2() As [Int32]
    Public Property StdUMID() As [String]
    Public Property IsAllowTE() As [Boolean]
    Public Property IsAllowTI() As [Boolean]
    Public Property IsConfirmIT() As [Boolean]
    Public Property IsIM() As [Boolean]
    Public Property IsCalcAVG() As [Boolean]
    Public Property IsAlerts() As [Boolean]

    Public Sub New()
        InvForm = ""
        InvSeri = ""
        ItemSize1 = 30
        ItemSize2 = 46
        StdUMID = "KG"
        IsAllowTE = False
        IsAllowTI = False
        IsConfirmIT = False
        IsIM = False
        IsCalcAVG = False
        IsAlerts = False

        Dim dt As DataTable
        Dim sSQL As String

        dt = New DataTable
        sSQL = "SELECT TOP(1) * FROM IV_tblSetup WHERE (IsActive=1)"
        dt = JS_fReturnDataTable(sSQL, False)
        If (dt.Rows.Count > 0) Then
            InvForm = JS_fIsNull(dt.Rows(0)("InvForm"), "")
            InvSeri = JS_fIsNull(dt.Rows(0)("InvSeri"), "")
            StdUMID = JS_fIsNull(dt.Rows(0)("StdUMID"), "KG")
            IsAllowTE = dt.Rows(0)("IsAllowTE")
            IsAllowTI = dt.Rows(0)("IsAllowTI")
            IsConfirmIT = dt.Rows(0)("IsConfirmIT")
            IsIM = dt.Rows(0)("IsIM")
            IsCalcAVG = dt.Rows(0)("IsCalcAVG")
            IsAlerts = dt.Rows(0)("IsAlerts")
        End If

        sSQL = "SELECT MIN(ItemSize) AS ItemSize1, MAX(ItemSize) AS ItemSize2 FROM CF_tblItemSizeList"
        dt = JS_fReturnDataTable(sSQL, False)
        If (dt.Rows.Count > 0) Then
            ItemSize1 = JS_fIsNull(dt.Rows(0)("ItemSize1"), 0)
            ItemSize2 = JS_fIsNull(dt.Rows(0)("ItemSize2"), 100)
        End If
    End Sub

#Region "Public Methods"
    Public Function Save()
        Dim bRes = False
        Dim cnn As New System.Data.SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim cmd As New System.Data.SqlClient.SqlCommand
        Dim sqlTran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            sqlTran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spSetup_Save"

                .Parameters.AddWithValue("@InvForm", InvForm)
                .Parameters.AddWithValue("@InvSeri", InvSeri)
                .Parameters.AddWithValue("@StdUMID", StdUMID)
                .Parameters.AddWithValue("@IsAllowTE", IsAllowTE)
                .Parameters.AddWithValue("@IsAllowTI", IsAllowTI)
                .Parameters.AddWithValue("@IsConfirmIT", IsConfirmIT)
                .Parameters.AddWithValue("@IsIM", IsIM)
                .Parameters.AddWithValue("@IsCalcAVG", IsCalcAVG)
                .Parameters.AddWithValue("@IsAlerts", IsAlerts)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)

                .ExecuteNonQuery()
            End With
            sqlTran.Commit()
            bRes = True
        Catch ex As Exception
            Try
                sqlTran.Rollback()
            Catch exx2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return bRes
    End Function
#End Region
End Class
