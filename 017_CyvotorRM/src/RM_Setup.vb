' Loads the current user's retail setup once, when the object is built, and exposes it as plain
' properties. New calls DataLoad, which runs RM_spSetup_Load for Cyvotor.Libs.Common.JS_UserID and
' copies the returned columns into the matching properties.
Imports Cyvotor.Libs
Imports System.Data

Public Class RM_Setup


    Public Property RetailID As String
    Public Property ObjectID As String
    Public Property SalemanID As String
    Public Property CashAcctID As String
    Public Property PRTypeID As String
    Public Property JobID As String
    Public Property StoreID As String
    Public Property LocationID As String
    Public Property IsPriceMatrix As Boolean
    Public Property IsLockedPrice As Boolean
    Public Property IsAllowLessZero As Boolean
    Public Property InvForm() As String
    Public Property InvCode() As String
    Public Property InvSeri() As String
    Public Property MemoVN As String


    Private Sub DataLoad()
        ' --根据用户编号返回 RM 系统设置信息
        Dim Dt As New DataTable
        Dt = Cyvotor.Libs.Data.JS_fReturnDataTable("RM_spSetup_Load", New String() {"@UserID"}, New Object() {Cyvotor.Libs.Common.JS_UserID}, True)

        ' With no rows, nothing is assigned, so the string properties stay Nothing and the flags
        ' stay False.
        If Dt.Rows.Count > 0 Then
            ' Only the first row is read, and any further rows are ignored.
            With Dt.Rows(0)
                ' Each text column goes through Funs.JS_fIsNull with an empty-string fallback.
                ObjectID = Funs.JS_fIsNull(.Item("ObjectID"), "")
                RetailID = Funs.JS_fIsNull(.Item("RetailID"), "")
                SalemanID = Funs.JS_fIsNull(.Item("SalemanID"), "")
                CashAcctID = Funs.JS_fIsNull(.Item("CashAcctID"), "")
                PRTypeID = Funs.JS_fIsNull(.Item("PRTypeID"), "")
                JobID = Funs.JS_fIsNull(.Item("JobID"), "")
                StoreID = Funs.JS_fIsNull(.Item("StoreID"), "")
                LocationID = Funs.JS_fIsNull(.Item("LocationID"), "")
                ' The three flags are taken straight from the row, with no fallback.
                IsPriceMatrix = .Item("IsPriceMatrix")
                IsLockedPrice = .Item("IsLockedPrice")
                IsAllowLessZero = .Item("IsAllowLessZero")
                InvForm = Funs.JS_fIsNull(.Item("InvForm"), "")
                InvCode = Funs.JS_fIsNull(.Item("InvCode"), "")
                InvSeri = Funs.JS_fIsNull(.Item("InvSeri"), "")
                MemoVN = Funs.JS_fIsNull(.Item("MemoVN"), "")

            End With
        End If
    End Sub

    ''' <summary>
    ''' Every new instance queries the database again.
    ''' </summary>
    Public Sub New()
        DataLoad()
    End Sub

End Class
