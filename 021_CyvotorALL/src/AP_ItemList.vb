Imports System.Data.SqlClient
Imports Cyvotor.Libs

''' <summary>
''' Kind of lines an item list session holds (its iData): ListChk for the stock alert check.
''' </summary>
Public Enum JS_iItemData As Byte
    ListChk = 2
End Enum

''' <summary>
''' Item lines a screen hands to the database under SessionID (AP_tblItemList, through
''' AP_spItemList_Save/_Del): picked items for the screen's own load procedures, the stock print
''' (Print), and the stock checks (BalCheck, AlertCheck). RowAdd adds a line from the item values.
''' </summary>
Public Class AP_ItemList
    Protected List As New DataTable
    Private _Proc As String
    Property SessionID As String = ""
    Property BranchID As String = ""
    Property MRowID As String = ""
    Property iData As Byte = 0
    Property InvAcctID As String = ""
    Property StoreID As String = ""
    Property LocationID As String = ""
    Property ItemID As String = ""
    Property ColorID As String = ""
    Property ItemSize As Integer = 0
    Property InvQty As Decimal = 0
    Property VolQty As Decimal = 0

    Public Sub New()
        Me.New("AP_spItemList")
    End Sub
    ''' <summary>
    ''' _Proc names the procedures: _Proc_Save (one line), _Proc_Del, _Proc_BalCheck, _Proc_Alert.
    ''' </summary>
    Protected Sub New(ByVal _Proc As String)
        Me._Proc = _Proc
        For Each _Col As String In New String() {"InvAcctID", "StoreID", "LocationID", "ItemID", "ColorID"}
            List.Columns.Add(_Col, GetType(String))
        Next
        List.Columns.Add("ItemSize", GetType(Integer))
        List.Columns.Add("InvQty", GetType(Decimal))
        List.Columns.Add("VolQty", GetType(Decimal))
    End Sub

    Public Sub RowAdd()
        List.Rows.Add(InvAcctID, StoreID, LocationID, ItemID, ColorID, ItemSize, InvQty, VolQty)
    End Sub

    ''' <summary>
    ''' Writes every line with the session, branch, document and iData, in place of the lines saved before under the
    ''' session; False after showing the error.
    ''' </summary>
    Public Function Save() As Boolean
        Del()
        Dim _Cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim _Cmd As New SqlCommand(_Proc & "_Save", _Cnn)
        Try
            _Cnn.Open()
            With _Cmd
                .CommandType = CommandType.StoredProcedure
                .CommandTimeout = 0
                For Each _Row As DataRow In List.Rows
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SessionID", SessionID)
                    .Parameters.AddWithValue("@BranchID", BranchID)
                    .Parameters.AddWithValue("@MRowID", MRowID)
                    .Parameters.AddWithValue("@iData", iData)
                    For Each _Col As DataColumn In List.Columns
                        .Parameters.AddWithValue("@" & _Col.ColumnName, _Row(_Col))
                    Next
                    .ExecuteNonQuery()
                Next
            End With
            Return True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            _Cnn.Close() : _Cnn.Dispose() : _Cmd.Dispose()
        End Try
    End Function

    Public Sub Del()
        Data.JS_fExecuteNonQuery(_Proc & "_Del", New String() {"@SessionID"}, New Object() {SessionID}, True)
    End Sub

    ''' <summary>
    ''' Opens the instant stock dialog on the saved lines.
    ''' </summary>
    Public Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "IV"
            .ReportID = "IVB"
            .SessionID = SessionID
            .iData = iData
        End With
        Dim f As New AP_frmIVB
        f.PrintFR = _FR
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' False when saved lines lack stock; those lines are listed to the user.
    ''' </summary>
    Public Function BalCheck() As Boolean
        Return Not ListCheck("_BalCheck", "Danh sách mặt hàng không đủ số lượng tồn kho.")
    End Function

    ''' <summary>
    ''' True when saved lines reach their stock alert level; those lines are listed to the user.
    ''' </summary>
    Public Function AlertCheck() As Boolean
        Return ListCheck("_Alert", "Danh sách mặt hàng đến mức tồn kho cảnh báo.")
    End Function

    Private Function ListCheck(ByVal _Suffix As String, ByVal _Msg As String) As Boolean
        Dim _DataTable As DataTable = Data.JS_fReturnDataTable(_Proc & _Suffix, New String() {"@SessionID", "@BranchID", "@MRowID", "@iData"}, New Object() {SessionID, BranchID, MRowID, iData}, True)
        If _DataTable.Rows.Count <= 0 Then Return False
        Subs.JS_sErrorList(_DataTable, _Msg)
        Return True
    End Function
End Class
