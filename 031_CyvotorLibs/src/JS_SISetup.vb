' Loads the sales and invoicing settings from the active row of SI_tblSetup when an instance is
' constructed, and writes them back through the SI_spSetup_Save stored procedure. Properties start
' at their declared defaults, are overwritten from the database, may be changed by the caller and
' are then passed one-for-one to Save. Both paths report errors through JS_sErrShow instead of
' throwing.
Imports System.Windows.Forms
Imports Cyvotor.Libs.Common
Imports System.Net.Mail

Public Class JS_SISetup
    Public Property IsSQAutoClose() As Boolean = True 'Chay AutoClose yeu câu báo giá
    Public Property IsSOAutoClose() As Boolean = True 'Cho phép chạy chức năng AutoClose PX Bán Hàng
    Public Property iDenyEarlyDay() As Integer = 0 ' Cấm xuất bán trước (số ngày)
    Public Property iDenyOverDay() As Integer = 0 ' Cấm xuất bán vượt (số ngày)
    ''' <summary>
    ''' Byte keeps this value between 0 and 255, so a larger value stored in the column makes the
    ''' conversion in the constructor throw.
    ''' </summary>
    Public Property iDebtLimit() As Byte = 0 'Giới hạn công nợ (triệu đồng)
    Public Property iDebtOverDue() As Byte = 0 'Giới hạn công nợ quá hạn (số ngày)
    Public Property IsDenySIOverSO() As Boolean = False 'Cấm xuất bán vượt số lượng cho phép
    Public Property IsColorSO() As Boolean = False
    Public Property IsPriceMatrixSO() As Boolean = False
    Public Property IsPriceMatrixSI() As Boolean = False
    Public Property IsDiscMatrixSO() As Boolean = False
    Public Property IsDiscMatrixSI() As Boolean = False
    Public Property IsLockedPrice() As Boolean = False 'Chi cho phép sửa giá được bán ở PX Bán hàng
    Public Property IsLockedDisc() As Boolean = False 'Chi cho phép sửa tỷ lệ CK được bán ở PX Bán hàng
    Public Property InvForm() As String = ""
    Public Property InvCode() As String = ""
    Public Property InvSeri() As String = ""
    Public Property InvFormEX() As String = ""
    Public Property InvCodeEX() As String = ""
    Public Property InvSeriEX() As String = ""

    ''' <summary>
    ''' Only the first returned row is read, so extra active rows are ignored; with no active row
    ''' every property keeps its declared default.
    ''' </summary>
    Public Sub New()
        Try
            Dim dtS As New DataTable

            Dim strSQL As String = "SELECT * FROM SI_tblSetup WHERE (IsActive=1)"

            dtS = JS_fReturnDataTable(strSQL, False)
            If dtS.Rows.Count > 0 Then
                ' These columns are assigned straight from the row by implicit conversion with no
                ' null check, so a NULL or out-of-range value throws, the catch shows the message,
                ' and every property after the failing one keeps its default.
                IsSQAutoClose = dtS.Rows(0)("IsSQAutoClose")
                IsSOAutoClose = dtS.Rows(0)("IsSOAutoClose")
                IsColorSO = dtS.Rows(0)("IsColorSO")
                IsPriceMatrixSO = dtS.Rows(0)("IsPriceMatrixSO")
                IsPriceMatrixSI = dtS.Rows(0)("IsPriceMatrixSI")
                IsDiscMatrixSO = dtS.Rows(0)("IsDiscMatrixSO")
                IsDiscMatrixSI = dtS.Rows(0)("IsDiscMatrixSI")

                IsLockedPrice = dtS.Rows(0)("IsLockedPrice")
                IsLockedDisc = dtS.Rows(0)("IsLockedDisc")
                IsDenySIOverSO = dtS.Rows(0)("IsDenySIOverSO")
                iDenyEarlyDay = dtS.Rows(0)("iDenyEarlyDay")
                iDenyOverDay = dtS.Rows(0)("iDenyOverDay")
                iDebtLimit = dtS.Rows(0)("iDebtLimit")
                iDebtOverDue = dtS.Rows(0)("iDebtOverDue")

                ' Unlike the columns above, these text columns are passed through Funs.JS_fIsNull
                ' with an empty-string second argument instead of being assigned directly.
                InvForm = Funs.JS_fIsNull(dtS.Rows(0)("InvForm"), "")
                InvCode = Funs.JS_fIsNull(dtS.Rows(0)("InvCode"), "")
                InvSeri = Funs.JS_fIsNull(dtS.Rows(0)("InvSeri"), "")

                InvFormEX = Funs.JS_fIsNull(dtS.Rows(0)("InvFormEX"), "")
                InvCodeEX = Funs.JS_fIsNull(dtS.Rows(0)("InvCodeEX"), "")
                InvSeriEX = Funs.JS_fIsNull(dtS.Rows(0)("InvSeriEX"), "")
            End If
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after the stored procedure has run and the transaction has committed; any
    ''' failure returns False after a rollback attempt and an error message.
    ''' </summary>
    Public Function Save()
        Dim isSave As Boolean = False

        Dim conn As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim cmd As New SqlClient.SqlCommand

        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            conn.Open()
            ' The procedure runs inside one transaction, so its changes are either committed
            ' together or rolled back in the catch.
            tran = conn.BeginTransaction("A")
            With cmd
                .Connection = conn
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSetup_Save"
                ' Parameters bind by name to the stored procedure, and AddWithValue takes each SQL
                ' type from the property's .NET type, so iDebtLimit and iDebtOverDue go out as
                ' Byte values.
                .Parameters.AddWithValue("@IsSQAutoClose", IsSQAutoClose)
                .Parameters.AddWithValue("@IsSOAutoClose", IsSOAutoClose)
                .Parameters.AddWithValue("@iDenyEarlyDay", iDenyEarlyDay)
                .Parameters.AddWithValue("@iDenyOverDay", iDenyOverDay)
                .Parameters.AddWithValue("@iDebtLimit", iDebtLimit)
                .Parameters.AddWithValue("@iDebtOverDue", iDebtOverDue)
                .Parameters.AddWithValue("@IsDenySIOverSO", IsDenySIOverSO)

                .Parameters.AddWithValue("@IsColorSO", IsColorSO)
                .Parameters.AddWithValue("@IsPriceMatrixSO", IsPriceMatrixSO)
                .Parameters.AddWithValue("@IsPriceMatrixSI", IsPriceMatrixSI)
                .Parameters.AddWithValue("@IsDiscMatrixSO", IsDiscMatrixSO)
                .Parameters.AddWithValue("@IsDiscMatrixSI", IsDiscMatrixSI)
                .Parameters.AddWithValue("@IsLockedPrice", IsLockedPrice)
                .Parameters.AddWithValue("@IsLockedDisc", IsLockedDisc)
                .Parameters.AddWithValue("@InvForm", InvForm)
                .Parameters.AddWithValue("@InvCode", InvCode)
                .Parameters.AddWithValue("@InvSeri", InvSeri)

                .Parameters.AddWithValue("@InvFormEX", InvFormEX)
                .Parameters.AddWithValue("@InvCodeEX", InvCodeEX)
                .Parameters.AddWithValue("@InvSeriEX", InvSeriEX)

                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            isSave = True
        Catch ex As Exception
            ' Rollback has its own Try because tran is still Nothing when Open or BeginTransaction
            ' failed, and an error there must not stop the original message from being shown.
            Try
                tran.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Finally releases the connection and command on both the success and the failure
            ' path.
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try

        Return isSave
    End Function

   
End Class
