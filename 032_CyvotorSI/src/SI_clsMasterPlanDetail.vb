' Loads the detail rows of one master plan and writes them back through a single stored procedure.
' DataLoad fills DataList for SOMRowID. DataSave marks every non-deleted row as pending, then lets
' a SqlDataAdapter call the save procedure once for each added or modified row, passing SessionID
' with each call.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Public Class SI_clsMasterPlanDetail
    Public Property SOMRowID As String
    Public Property SessionID As String
    Public Property DataList As DataTable
#Region "Methods"
    ''' <summary>
    ''' SOMRowID must be set first; the loaded table replaces DataList entirely.
    ''' </summary>
    Public Sub DataLoad()
        Dim ParName() As String = {"@SOMRowID"}
        Dim ParValue() As Object = {SOMRowID}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Libs.Data.JS_fReturnDataTable("SI_spMasterPlanDetail_Load", ParName, ParValue, True)
    End Sub
    ''' <summary>
    ''' Returns True when the adapter finishes; any exception, including a DataList of Nothing, is
    ''' shown to the user and yields False. The calls run without a transaction, so an error on one
    ''' row leaves the calls for earlier rows already applied.
    ''' </summary>
    Public Function DataSave() As Boolean
        Dim rtn As Boolean = False
        Dim Cmd As New SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN)
        Dim CB As New SqlCommand
        Dim daD As New SqlDataAdapter
        Try
            Dim dtD As DataTable
            Dim N As Integer
            'Xét phần chi tiết
            For N = 0 To DataList.Rows.Count - 1
                ' Deleted rows are left alone; with no DeleteCommand and the Added-or-Modified
                ' filter below, they are never sent.
                If DataList.Rows(N).RowState = DataRowState.Deleted Then
                    '--- Phần chi tiết
                Else
                    ' SetAdded is only allowed on Unchanged rows, hence the check. It turns
                    ' untouched rows into inserts so the whole grid is resent, while Modified and
                    ' Added rows keep their state.
                    If DataList.Rows(N).RowState = DataRowState.Unchanged Then DataList.Rows(N).SetAdded()
                    DataList.Rows(N).EndEdit()
                End If
            Next
            '----------------------------
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            '----------------------------
            daD.InsertCommand = Cmd
            With daD.InsertCommand
                .Connection = Cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "SI_spMasterPlanDetailTmp_Save"
                ' Each Add with a source column binds the parameter to that row column, so the
                ' adapter fills it row by row; SessionID is a fixed value shared by every call.
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 50, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 50, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 8, "ItemSize")
                .Parameters.Add("@InvQtyRQ", SqlDbType.Decimal, 18, "InvQtyRQ")
                .Parameters.Add("@VolQtyRQ", SqlDbType.Decimal, 18, "VolQtyRQ")
                .Parameters.Add("@InvQtyBA", SqlDbType.Decimal, 18, "InvQtyBA")
                .Parameters.Add("@VolQtyBA", SqlDbType.Decimal, 18, "VolQtyBA")
                .Parameters.Add("@InvQtyPR", SqlDbType.Decimal, 18, "InvQtyPR")
                .Parameters.Add("@VolQtyPR", SqlDbType.Decimal, 18, "VolQtyPR")
                .Parameters.Add("@InvQtyMR", SqlDbType.Decimal, 18, "InvQtyMR")
                .Parameters.Add("@VolQtyMR", SqlDbType.Decimal, 18, "VolQtyMR")
                .Parameters.Add("@InvQtyOR", SqlDbType.Decimal, 18, "InvQtyOR")
                .Parameters.Add("@VolQtyOR", SqlDbType.Decimal, 18, "VolQtyOR")
                .Parameters.Add("@InvQtyAJ", SqlDbType.Decimal, 18, "InvQtyAJ")
                .Parameters.Add("@VolQtyAJ", SqlDbType.Decimal, 18, "VolQtyAJ")
                .Parameters.Add("@InvQtyPO", SqlDbType.Decimal, 18, "InvQtyPO")
                .Parameters.Add("@VolQtyPO", SqlDbType.Decimal, 18, "VolQtyPO")
                .Parameters.Add("@InvQtyPM", SqlDbType.Decimal, 18, "InvQtyPM")
                .Parameters.Add("@VolQtyPM", SqlDbType.Decimal, 18, "VolQtyPM")
                .Parameters.Add("@InvQtyOM", SqlDbType.Decimal, 18, "InvQtyOM")
                .Parameters.Add("@VolQtyOM", SqlDbType.Decimal, 18, "VolQtyOM")
                .Parameters.Add("@IsDiff", SqlDbType.Bit, 2, "IsDiff")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 18, "iRow")
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With
            ' Pointing UpdateCommand at the insert command sends Modified rows to the same
            ' procedure. For example, rows that are Unchanged, Modified and Deleted produce two
            ' procedure calls.
            daD.UpdateCommand = daD.InsertCommand
            ' GetChanges returns a copy, or Nothing when the table is empty or every row is
            ' deleted. Update accepts changes only on that copy, so DataList rows stay Added after
            ' saving.
            dtD = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not dtD Is Nothing Then daD.Update(dtD)
            rtn = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
        End Try
        Return rtn
    End Function

#End Region
End Class
