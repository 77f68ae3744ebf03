' Loads, stages and deletes the detail lines of one selling plan through stored procedures.
' DataLoad fills DataList by MRowID. The caller edits that table, and DataSave then sends every
' non-deleted row, with SessionID, to a save procedure. DataDel removes a single line by its row
' ID inside its own transaction. DataList must be loaded or assigned before DataSave, and both
' save and delete show any error and return False instead of throwing.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Public Class SI_clsSellingPlanDetail

#Region "Properties"
    Public Property MRowID As String
    Public Property SessionID As String
    Public Property DataList As DataTable
#End Region

#Region "Functions & Subs"
    Public Sub DataLoad()
        Dim _Key(0) As String
        Dim _Value(0) As Object
        _Key(0) = "@MRowID" : _Value(0) = MRowID
        If DataList Is Nothing Then DataList = New DataTable
        ' Replaces any earlier table with the rows returned for MRowID, so pending edits in the
        ' old DataList are lost.
        DataList = JS_fReturnDataTable("SI_spSellingPlanDetail_Load", _Key, _Value, True)
    End Sub

    Public Function DataSave() As Boolean
        DataSave = False
        Dim _Cmd As New SqlClient.SqlCommand
        Dim _CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim _Tran As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim _DA As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter

        Try
            ' Marking unchanged rows as Added makes GetChanges below return every live row, so the
            ' whole list is sent each time, not only the edited lines. Deleted rows are left out
            ' because the Added-or-Modified filter excludes them.
            For _i As Integer = 0 To DataList.Rows.Count - 1
                With DataList.Rows(_i)
                    If .RowState = DataRowState.Deleted Then
                        'Nothing to do
                    Else
                        ' SetAdded throws unless the row is Unchanged, which is why the state is
                        ' checked first. Added and Modified rows already pass the filter.
                        If .RowState = DataRowState.Unchanged Then .SetAdded()
                        .EndEdit()
                    End If
                End With
            Next

            If _CNN.State <> ConnectionState.Open Then _CNN.Open()

            _DA.InsertCommand = _Cmd
            With _DA.InsertCommand
                .Connection = _CNN
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()

                .CommandText = "SI_spSellingPlanTmp_Save"
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 50, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 50, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 8, "ItemSize")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 18, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 18, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 18, "VolQty")
                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 18, "InvUnit")
                .Parameters.Add("@VolUnit", SqlDbType.Decimal, 18, "VolUnit")
                .Parameters.Add("@BaseAmt", SqlDbType.Decimal, 18, "BaseAmt")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                ' Every row is sent with the same session value, while each other parameter takes
                ' that row's value from its named column.
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With

            ' Sharing one command means modified rows also go to the save procedure rather than to
            ' a separate update.
            _DA.UpdateCommand = _DA.InsertCommand
            Dim _Data1 As DataTable = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' Update runs on the copy from GetChanges, so rows in DataList itself keep their Added
            ' or Modified state after saving.
            If _Data1 IsNot Nothing Then _DA.Update(_Data1)

            DataSave = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close()
            _CNN.Dispose()
            _Cmd.Dispose()
            _DA.Dispose()
            _Tran.Dispose()
        End Try
    End Function

    Public Function DataDel(ByVal _RowID As String) As Boolean
        DataDel = False
        Dim _CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim _Cmd As New SqlClient.SqlCommand
        Dim _Tran As SqlClient.SqlTransaction = Nothing
        Try
            _CNN.Open()
            ' The delete runs in a transaction so that a failing procedure is rolled back before
            ' False is returned.
            _Tran = _CNN.BeginTransaction("A")
            With _Cmd
                .Connection = _CNN
                .CommandTimeout = 0
                .Transaction = _Tran
                .Parameters.Clear()

                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSellingPlanDetail_Del"
                .Parameters.AddWithValue("@RowID", _RowID)
                .ExecuteNonQuery()
            End With
            _Tran.Commit()
            DataDel = True
        Catch ex As Exception
            ' If Open failed, _Tran is still Nothing and Rollback throws. The inner Catch swallows
            ' that so the original message is still shown.
            Try
                _Tran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close()
            _CNN.Dispose()
            _Cmd.Dispose()
        End Try
    End Function
#End Region

End Class
