' Holds one asset-transfer record as properties and moves it to and from the database through
' stored procedures. DataGet builds a RowID filter and calls DataLoad, which fills DataList;
' DataGet then copies the first row into the properties. DataSave sends the properties and the
' current user ID to the save procedure. DataDel deletes by RowID. Each of these two methods uses
' its own connection and transaction and returns True only after commit.
Imports Cyvotor.Libs

Public Class FM_clsAssetTranfer
  Property RowID As String
  Property DocumentID As String
  Property DocumentDate As Date
  Property AssetID As String
  Property ManagerID As String
  Property DepartmentID As String
  Property BranchID As String
  Property StatusID As String
  Property Remarks As String
  Property IsLocked As Boolean

  ''' <summary>
  ''' Result of the latest DataLoad; DataGet reads only its first row.
  ''' </summary>
  Property DataList As DataTable

  Sub DataLoad(_Where As String)
    Dim _ParName() As String = {"@AssetID", "@Where"}
    ' AssetID is sent as it stands at call time, because DataGet does not reset it before loading.
    Dim _ParValue() As Object = {AssetID, _Where}

    ' The new table is replaced right away by the query result on the next line.
    If DataList Is Nothing Then DataList = New DataTable
    DataList = JS_fReturnDataTable("FM_spAssetTranfer_Load", _ParName, _ParValue, True)
  End Sub

  Sub DataGet(_MRowID As String)
    RowID = _MRowID

    ' Quotes are doubled so a RowID of O'Neil becomes O''Neil inside the literal.
    Dim _Where As String = " WHERE (RowID='" & Replace(RowID, "'", "''") & "')"
    DataLoad(_Where)

    ' With no match, the other properties keep their earlier values, while RowID keeps the
    ' requested value.
    If DataList.Rows.Count > 0 Then
      RowID = DataList.Rows(0)("RowID")
      DocumentID = JS_fIsNull(DataList.Rows(0)("DocumentID"), "")
      ' DocumentDate, AssetID and IsLocked skip JS_fIsNull, unlike the other fields.
      DocumentDate = DataList.Rows(0)("DocumentDate")
      AssetID = DataList.Rows(0)("AssetID")
      ManagerID = JS_fIsNull(DataList.Rows(0)("ManagerID"), "")
      DepartmentID = JS_fIsNull(DataList.Rows(0)("DepartmentID"), "")
      BranchID = JS_fIsNull(DataList.Rows(0)("BranchID"), "")
      StatusID = JS_fIsNull(DataList.Rows(0)("StatusID"), "")
      Remarks = JS_fIsNull(DataList.Rows(0)("Remarks"), "")
      IsLocked = DataList.Rows(0)("IsLocked")
    End If
  End Sub

  Function DataSave() As Boolean
    DataSave = False

    Dim SQLDatabase As New SqlClient.SqlConnection(AP_Code.CNN())
    Dim SQLCmd As New SqlClient.SqlCommand

    Dim SQLTran As SqlClient.SqlTransaction

    Try
      SQLDatabase.Open()
      SQLTran = SQLDatabase.BeginTransaction("A")
      With SQLCmd
        .Connection = SQLDatabase
        ' A timeout of 0 lets the command run without a time limit.
        .CommandTimeout = 0
        .Transaction = SQLTran
        .Parameters.Clear()
        .CommandType = CommandType.StoredProcedure
        .CommandText = "FM_spAssetTranfer_Save"
        ' IsLocked is not passed; the procedure receives RowID and the nine fields that follow.
        .Parameters.AddWithValue("@RowID", RowID)
        .Parameters.AddWithValue("@DocumentID", DocumentID)
        .Parameters.AddWithValue("@DocumentDate", DocumentDate)
        .Parameters.AddWithValue("@AssetID", AssetID)
        .Parameters.AddWithValue("@ManagerID", ManagerID)
        .Parameters.AddWithValue("@DepartmentID", DepartmentID)
        .Parameters.AddWithValue("@BranchID", BranchID)
        .Parameters.AddWithValue("@StatusID", StatusID)
        .Parameters.AddWithValue("@Remarks", Remarks)
        .Parameters.AddWithValue("@CreatorID", JS_UserID)
        .ExecuteNonQuery()
      End With
      SQLTran.Commit()
      DataSave = True
    Catch ex As Exception
      Try
        ' Rollback errors are swallowed, so the original error message is the one shown.
        SQLTran.Rollback()
      Catch exRollback As Exception
      End Try
      JS_sErrShow(ex.Message, "Thông báo lỗi ...")
    Finally
      ' Runs on both success and failure, closing the connection.
      SQLDatabase.Close()
      SQLDatabase.Dispose()
      SQLCmd.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' Deletes by the argument, not by the RowID property.
  ''' </summary>
  Function DataDel(_MRowID As String) As Boolean
    DataDel = False

    Dim SQLDatabase As New SqlClient.SqlConnection(AP_Code.CNN())
    Dim SQLCmd As New SqlClient.SqlCommand

    Dim SQLTran As SqlClient.SqlTransaction

    Try
      SQLDatabase.Open()
      SQLTran = SQLDatabase.BeginTransaction("A")
      With SQLCmd
        .Connection = SQLDatabase
        .CommandTimeout = 0
        .Transaction = SQLTran
        .Parameters.Clear()
        .CommandType = CommandType.StoredProcedure
        .CommandText = "FM_spAssetTranfer_Del"
        .Parameters.AddWithValue("@RowID", _MRowID)
        .ExecuteNonQuery()
      End With
      SQLTran.Commit()
      DataDel = True
    Catch ex As Exception
      Try
        SQLTran.Rollback()
      Catch exRollback As Exception
      End Try
      JS_sErrShow(ex.Message, "Thông báo lỗi ...")
    Finally
      SQLDatabase.Close()
      SQLDatabase.Dispose()
      SQLCmd.Dispose()
    End Try
  End Function

End Class
