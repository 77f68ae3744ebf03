' Loads the plan detail rows for one SOMRowID into DataList through a stored procedure, and writes
' them back through another stored procedure. DataSave reads DataList.Rows directly, so DataLoad
' must run, or DataList be set, first. DataSave re-marks the rows so that each row still present
' is sent, then a data adapter calls the save procedure once per row with SessionID attached.
' Errors are shown to the user and reported as False rather than thrown.
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common.AP_Code

Public Class SI_clsMasterPlanSub
    Property SOMRowID As String
    Property SessionID As String
    Property DataList As DataTable

    Sub DataLoad()
        ' Names and values are paired by position, so both arrays must keep the same order.
        Dim eParams() As String = {"@SOMRowID"}
        Dim oValues() As Object = {SOMRowID}

        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("SI_spMasterPlanSub_Load", eParams, oValues, True)
    End Sub

    Function DataSave() As Boolean
        Dim nRetSave As Boolean = False

        Dim cmdInsert As New SqlClient.SqlCommand           'Insert data
        Dim sqlCnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())    'Kết nối đến data
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter              'Data adapter
        Dim TmpList As DataTable
        Try
            'Đánh dấu cập nhập Add New
            For i As Integer = 0 To DataList.Rows.Count - 1 Step 1
                If DataList.Rows(i).RowState = DataRowState.Deleted Then

                Else
                    ' GetChanges below would leave out Unchanged rows; marking them Added makes
                    ' the save procedure receive every row still present. Modified rows keep their
                    ' state, and GetChanges does not include Deleted rows.
                    If DataList.Rows(i).RowState = DataRowState.Unchanged Then DataList.Rows(i).SetAdded()
                    DataList.Rows(i).EndEdit()
                End If

            Next

            'Update data thông thường
            If sqlCnn.State <> ConnectionState.Open Then sqlCnn.Open()
            da.InsertCommand = cmdInsert                           'Gán Data INSERT vào đây
            With da.InsertCommand
                .Connection = sqlCnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "SI_spMasterPlanSubTmp_Save"
                ' Each parameter is bound to a DataList column by its source name, so the adapter
                ' fills it from the current row on every call.
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                .Parameters.Add("@TransID", SqlDbType.VarChar, 50, "TransID")
                .Parameters.Add("@BranchID", SqlDbType.VarChar, 50, "BranchID")
                .Parameters.Add("@ObjectID", SqlDbType.VarChar, 50, "ObjectID")
                .Parameters.Add("@MachineID", SqlDbType.VarChar, 50, "MachineID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 50, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 50, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 8, "ItemSize")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 18, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 18, "VolQty")
                .Parameters.Add("@InvCost", SqlDbType.Decimal, 18, "InvCost")
                .Parameters.Add("@VolCost", SqlDbType.Decimal, 18, "VolCost")
                .Parameters.Add("@WorkHour", SqlDbType.Decimal, 18, "WorkHour")
                .Parameters.Add("@Date1", SqlDbType.DateTime, 18, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 18, "Date2")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 18, "iRow")
                ' SessionID is one fixed value, the same for every row, and is not mapped to a
                ' column.
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With
            ' Added and Modified rows both go through the same save procedure.
            da.UpdateCommand = da.InsertCommand                     'Gán Data UPDATE vào đây
            TmpList = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row matches, so the update is skipped.
            If TmpList IsNot Nothing Then da.Update(TmpList)

            nRetSave = True
        Catch ex As Exception
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            da.Dispose()
            cmd.Dispose()
            cmdInsert.Dispose()
            sqlCnn.Close()
            sqlCnn.Dispose()
        End Try
        Return nRetSave
    End Function
End Class
