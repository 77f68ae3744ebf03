' Loads and stages the detail rows of one offer. DataLoad fills DataList from
' RM_spOfferDetail_Load by MRowID. DataSave marks every row that is not deleted as new and sends
' each one to RM_spOfferDetailTmp_Save, tagged with SessionID. It follows the same pattern as the
' gift-offer staging, without the OfferDate column.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs

Public Class RM_clsOfferDetail
    '*********************************************************************************************
    '*** KHAI BAO CAC BIEN 
    '*********************************************************************************************
    Public Property SessionID As String
    Public Property MRowID As String
    Public Property DataList As DataTable
    '*********************************************************************************************
    '*** CAC THU TUC XU LY DU LIEU gd + don vi
    '*********************************************************************************************
    Public Sub DataLoad()
        '--------------------------------------------------------------------
        Dim _Fieldt() As String = {"@MRowID"}
        ' MRowID must be set before loading, because it is the only filter sent.
        Dim _Values() As Object = {MRowID}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("RM_spOfferDetail_Load", _Fieldt, _Values, True)
    End Sub

    ''' <summary>
    ''' Despite its name, this writes only to the staging procedure; it returns True when every row
    ''' went through and False after showing an error.
    ''' </summary>
    Public Function DataSave() As Boolean
        DataSave = False
        Dim Command1 As New SqlCommand
        Dim _Connection As New SqlConnection(Common.AP_Code.CNN)
        Dim sqlCommand As New SqlCommand
        Dim sqlDataAdapter As New SqlDataAdapter()
        Try

            Dim rowsCount As DataTable
            Dim r As Integer

            For r = 0 To DataList.Rows.Count - 1
                If DataList.Rows(r).RowState = DataRowState.Deleted Then Continue For
                ' Unedited loaded rows become Added so that the full list, not just the edits, is
                ' resent.
                If DataList.Rows(r).RowState = DataRowState.Unchanged Then DataList.Rows(r).SetAdded()
                DataList.Rows(r).EndEdit()
            Next

            ' A value of 1 is ConnectionState.Open; a connection that is not open is opened here
            ' before the adapter uses it.
            If _Connection.State <> 1 Then _Connection.Open()
            '----------------------Xu ly ghi du lieu-------------
            sqlDataAdapter.InsertCommand = Command1
            With sqlDataAdapter.InsertCommand
                .Connection = _Connection
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "RM_spOfferDetailTmp_Save"

                .Parameters.Add("@VIPRowID", SqlDbType.VarChar, 20, "VIPRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 20, "ItemID")
                ' Column-mapped parameters are filled from each row, while @SessionID is the same
                ' for every row in the batch.
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 18, "InvQty")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With
            'Thuc hien cap nhat du lieu
            sqlDataAdapter.UpdateCommand = sqlDataAdapter.InsertCommand
            ' Modified rows reuse the insert command; Nothing is returned when there are no Added
            ' or Modified rows, so Update is skipped.
            rowsCount = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not rowsCount Is Nothing Then sqlDataAdapter.Update(rowsCount)

            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Disposing in Finally closes the connection whether the update succeeded or threw.
            _Connection.Dispose()
        End Try
    End Function
End Class
