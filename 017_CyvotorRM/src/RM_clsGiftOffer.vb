' Loads, stages and finally saves the gift-offer rows for one offer and one VIP. DataLoad fills
' DataList from RM_spGiftOffer_Get using MRowID and VIPRowID. DataSaveTmp sends every row of
' DataList that is not deleted to RM_spGiftOfferTmp_Save, each tagged with SessionID. DataSave
' then calls RM_spGiftOffer_Save with MRowID, VIPRowID and the same SessionID. SessionID is the
' only value that both the staging and final procedures receive.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs

Public Class RM_clsGiftOffer
    '*********************************************************************************************
    '*** KHAI BAO CAC BIEN 
    '*********************************************************************************************
    Public Property SessionID As String
    ''' <summary>
    ''' Key pair sent to both RM_spGiftOffer_Get and RM_spGiftOffer_Save; VIPRowID here is separate
    ''' from the VIPRowID column inside DataList rows.
    ''' </summary>
    Public Property MRowID As String
    Public Property VIPRowID As String
    Public Property DataList As DataTable
    '*********************************************************************************************
    '*** CAC THU TUC XU LY DU LIEU gd + don vi
    '*********************************************************************************************
    Public Sub DataLoad()
        '--------------------------------------------------------------------
        Dim _Fieldt() As String = {"@MRowID", "@VIPRowID"}
        ' Names and values pair by position, so both arrays must keep the same order and length.
        Dim _Values() As Object = {MRowID, VIPRowID}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("RM_spGiftOffer_Get", _Fieldt, _Values, True)
    End Sub

    ''' <summary>
    ''' Returns True only when the whole loop and adapter update finish; any exception shows a
    ''' message box and leaves the preset False.
    ''' </summary>
    Public Function DataSaveTmp() As Boolean
        DataSaveTmp = False
        Dim Command1 As New SqlCommand
        Dim _Connection As New SqlConnection(Common.AP_Code.CNN)
        Dim sqlCommand As New SqlCommand
        Dim sqlDataAdapter As New SqlDataAdapter()
        Try

            Dim rowsCount As DataTable
            Dim r As Integer

            For r = 0 To DataList.Rows.Count - 1
                If DataList.Rows(r).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added so rows loaded and never edited are still sent;
                ' with five rows (three unchanged, one edited, one deleted), four reach the
                ' procedure.
                If DataList.Rows(r).RowState = DataRowState.Unchanged Then DataList.Rows(r).SetAdded()
                DataList.Rows(r).EndEdit()
            Next

            ' A state value of 1 is ConnectionState.Open, so an already open connection is not
            ' reopened.
            If _Connection.State <> 1 Then _Connection.Open()
            '----------------------Xu ly ghi du lieu-------------
            sqlDataAdapter.InsertCommand = Command1
            With sqlDataAdapter.InsertCommand
                .Connection = _Connection
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "RM_spGiftOfferTmp_Save"

                ' Parameters bound to a source column take that column's value from each row in
                ' turn, while @SessionID keeps one fixed value for every row.
                .Parameters.Add("@OfferDate", SqlDbType.DateTime, 18, "OfferDate")
                .Parameters.Add("@VIPRowID", SqlDbType.VarChar, 20, "VIPRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 20, "ItemID")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With
            'Thuc hien cap nhat du lieu
            sqlDataAdapter.UpdateCommand = sqlDataAdapter.InsertCommand
            ' The update command is the insert command, so Added and Modified rows both go to the
            ' same staging procedure; deleted rows are left out, so no delete command is needed.
            rowsCount = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row qualifies, which is why Update is guarded;
            ' Update works on that copy, not on DataList itself.
            If Not rowsCount Is Nothing Then sqlDataAdapter.Update(rowsCount)

            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Connection.Dispose()
        End Try
    End Function

    Public Function DataSave() As Boolean
        '--------------------------------------------------------------------
        Dim _Fieldt() As String = {"@MRowID", "@VIPRowID", "@SessionID"}
        Dim _Values() As Object = {MRowID, VIPRowID, SessionID}
        ' Sends only the three keys; the rows themselves must already have been staged by
        ' DataSaveTmp under this SessionID.
        Return JS_fExecuteNonQuery("RM_spGiftOffer_Save", _Fieldt, _Values, True)
    End Function

End Class
