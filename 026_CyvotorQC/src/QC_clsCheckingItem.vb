Imports Cyvotor.Libs
Imports System.Data.SqlClient
''' <summary>
''' Items of one quality check (QC_frmChecking, tab "Hàng kiểm tra"): loaded by MRowID and sent to
''' QC_spCheckingItemTmp_Save under SessionID, which QC_spChecking_Save then takes in.
''' </summary>
Public Class QC_clsCheckingItem
    Property MRowID As String
    Property SessionID As String
    Property DataList As DataTable

    ''' <summary>
    ''' The empty table made here is replaced straight away by the table the procedure returns.
    ''' </summary>
    Sub DataLoad()
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("QC_spCheckingItem_Load", New String() {"@MRowID"}, New Object() {MRowID}, True)
    End Sub

    ''' <summary>
    ''' Returns True once the rows are sent. On any error, it shows the message and returns False.
    ''' </summary>
    Function DataSave() As Boolean
        DataSave = False
        Dim cnn As New SqlConnection(AP_Code.CNN), cmd As New SqlCommand, da As New SqlDataAdapter
        Try
            ' Every row still in the list is sent, not only the edited ones.
            For Each _Row As DataRow In DataList.Rows
                ' SetAdded is allowed only on Unchanged rows, which is why the state is checked
                ' first. Added and Modified rows are already picked up by GetChanges below.
                If _Row.RowState = DataRowState.Unchanged Then _Row.SetAdded()
            Next
            cnn.Open()
            With cmd
                .Connection = cnn : .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "QC_spCheckingItemTmp_Save"
                .Parameters.Add("@RowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 50, "ItemID")
                .Parameters.Add("@CateID", SqlDbType.VarChar, 50, "CateID")
                .Parameters.Add("@StandardID", SqlDbType.VarChar, 50, "StandardID")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 18, "InvQty")
                .Parameters.Add("@InvQtyE", SqlDbType.Decimal, 18, "InvQtyE")
                .Parameters.Add("@Amount", SqlDbType.Decimal, 18, "Amount")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 8, "iRow")
                ' Every other parameter takes its value from that row's column at Update time,
                ' while @SessionID has the same value for each row.
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With
            ' Because inserts and updates share one command, each sent row becomes one call to the
            ' same procedure.
            da.InsertCommand = cmd : da.UpdateCommand = cmd
            ' Deleted rows are left out, so a removed item is not sent. GetChanges returns Nothing
            ' when nothing qualifies (an empty list, for example), and the method still returns
            ' True. Update works on this copy, so DataList keeps its row states.
            Dim _dt As DataTable = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If _dt IsNot Nothing Then da.Update(_dt)
            DataSave = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function
End Class
