' Loads the rows linked to one ItemID into DataList and exposes them through BindSource for
' binding. Saving happens in two stages: TmpSave sends every non-deleted row of DataList to a
' staging procedure tagged with SessionID, and DataSave then runs a procedure given the same
' ItemID and SessionID, so TmpSave has to run first with matching values. DataDel removes rows by
' ItemID, and DataImp runs an import procedure named by Common.JS_OutputName. Every method except
' TmpSave goes through the shared Data helper.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Public Class CF_clsItemCus
    Public Property MenuAllow As JS_MenuAllow
    Public Property SessionID As String
    Public Property ItemID As String
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource
    Public Sub Data_Get()
        Dim _fName() As String = {"@ItemID"}
        Dim _fValue() As Object = {ItemID}
        If DataList Is Nothing Then DataList = New DataTable
        ' DataList is replaced by the table the helper returns, so any edits held in the previous
        ' table are dropped.
        DataList = Data.JS_fReturnDataTable("CF_spItemCus_Get", _fName, _fValue, True)
        ' Rebinding points bound controls at the new table rather than the old one.
        BindSource.DataSource = DataList
    End Sub
    Public Function TmpSave() As Boolean
        Dim MySQL As String
        Dim _SaveCmd As New SqlCommand()
        Dim _SaveCnn As New SqlConnection(Common.AP_Code.CNN())

        Dim _SaveCmdDel As New SqlCommand()
        Dim _SaveDa As New SqlDataAdapter()
        Dim _dataChanges As DataTable, i As Integer
        TmpSave = False
        Try
            ' Unchanged rows are marked Added so that the adapter sends every row, not just edited
            ' ones. Deleted rows are skipped, and GetChanges later never picks them up. For
            ' example, with one unchanged, one modified and one deleted row, the procedure is
            ' called twice.
            For i = 0 To DataList.Rows.Count - 1
                If Not DataList.Rows(i).RowState = DataRowState.Deleted Then
                    If DataList.Rows(i).RowState = DataRowState.Unchanged Then DataList.Rows(i).SetAdded()
                    ' EndEdit commits any pending edit so that its values are what the adapter
                    ' reads.
                    DataList.Rows(i).EndEdit()
                End If
            Next
            If _SaveCnn.State <> ConnectionState.Open Then _SaveCnn.Open()

            _SaveDa.InsertCommand = _SaveCmd
            With _SaveDa.InsertCommand
                .Connection = _SaveCnn
                ' A timeout of 0 means the command waits without limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "CF_spItemCusTmp_Save"
                .Parameters.AddWithValue("@ItemID", ItemID)
                ' Column-mapped parameters take their value from the same-named column of each row
                ' sent. ItemID and SessionID stay fixed for all rows.
                .Parameters.Add("@ObjectID", SqlDbType.VarChar, 50, "ObjectID")
                .Parameters.Add("@SItemID", SqlDbType.VarChar, 50, "SItemID")
                .Parameters.Add("@OItemID", SqlDbType.VarChar, 50, "OItemID")
                .Parameters.Add("@OItemName", SqlDbType.NVarChar, 250, "OItemName")
                .Parameters.Add("@OBarcode", SqlDbType.VarChar, 20, "OBarcode")
                .Parameters.Add("@OColorName", SqlDbType.NVarChar, 50, "OColorName")
                .Parameters.Add("@PackID", SqlDbType.VarChar, 20, "PackID")
                .Parameters.Add("@BoxPcs", SqlDbType.Decimal, 18, "BoxPcs")
                .Parameters.Add("@BoxL", SqlDbType.Decimal, 18, "BoxL")
                .Parameters.Add("@BoxW", SqlDbType.Decimal, 18, "BoxW")
                .Parameters.Add("@BoxH", SqlDbType.Decimal, 18, "BoxH")
                .Parameters.Add("@BoxVol", SqlDbType.Decimal, 18, "BoxVol")
                .Parameters.Add("@PackPcs", SqlDbType.Decimal, 18, "PackPcs")
                .Parameters.Add("@PackL", SqlDbType.Decimal, 18, "PackL")
                .Parameters.Add("@PackW", SqlDbType.Decimal, 18, "PackW")
                .Parameters.Add("@PackH", SqlDbType.Decimal, 18, "PackH")
                .Parameters.Add("@PackVol", SqlDbType.Decimal, 18, "PackVol")
                .Parameters.Add("@MasterPcs", SqlDbType.Decimal, 18, "MasterPcs")
                .Parameters.Add("@MasterL", SqlDbType.Decimal, 18, "MasterL")
                .Parameters.Add("@MasterW", SqlDbType.Decimal, 18, "MasterW")
                .Parameters.Add("@MasterH", SqlDbType.Decimal, 18, "MasterH")
                .Parameters.Add("@MasterVol", SqlDbType.Decimal, 18, "MasterVol")
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With
            ' Added and modified rows both call the same staging procedure.
            _SaveDa.UpdateCommand = _SaveDa.InsertCommand

            ' GetChanges returns Nothing when no row matches, hence the check. Update works on
            ' this copy, so DataList keeps the row states set above.
            _dataChanges = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If (Not _dataChanges Is Nothing) Then _SaveDa.Update(_dataChanges)
            ' The function returns True only if every step finished. On an exception it shows the
            ' message and returns False.
            TmpSave = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Dispose closes the connection on both success and failure.
            _SaveCnn.Dispose()
        End Try

    End Function
    Public Function DataSave() As Boolean
        Dim _fName() As String
        DataSave = False
        Dim _fValue As Object

        Dim _Name() As String = {"@ItemID", "@SessionID"}
        Dim _Value() As Object = {ItemID, SessionID}
        _fName = _Name
        _fValue = _Value
        ' The result is whatever the helper returns, so the False assigned above is overwritten.
        Return Data.JS_fExecuteNonQuery("CF_spItemCus_Save", _fName, _fValue, True)
    End Function
    Public Function DataDel() As Boolean
        Dim _fName() As String
        DataDel = False
        Dim _fValue As Object

        Dim _Name() As String = {"@ItemID"}
        Dim _Value() As Object = {ItemID}
        _fName = _Name
        _fValue = _Value
        Return Data.JS_fExecuteNonQuery("CF_spItemCus_Del", _fName, _fValue, True)
    End Function
    Public Function DataImp() As Boolean
        Dim _fName() As String
        DataImp = False
        Dim _fValue As Object

        Dim _Name() As String = {"@OutputName"}
        Dim _Value() As Object = {Common.JS_OutputName}
        _fName = _Name
        _fValue = _Value
        ' The import procedure takes only the output name, not ItemID or SessionID.
        Return Data.JS_fExecuteNonQuery("CF_spItemCus_Imp", _fName, _fValue, True)
    End Function

End Class
