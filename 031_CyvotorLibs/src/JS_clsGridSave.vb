Imports System.Data.SqlClient

''' <summary>
''' Holds one user's saved column settings for one grid, keyed by Grid.Tag and UserID; DataList has
''' one row per column, with GridColData naming the column.
''' </summary>
Public Class JS_clsGridSave
    Public Property SessionID As String
    Public Property UserID As String
    Public Property Grid As JS_Grid
    Public Property DataList As DataTable

#Region "DATA"
    ''' <summary>
    ''' A Nothing Tag is replaced with an empty string so the procedure gets a value, and DataList
    ''' is then replaced by whatever the load procedure returns.
    ''' </summary>
    Sub DataLoad()
        If Grid.Tag Is Nothing Then
            Grid.Tag = ""
        End If
        Dim mArrColName() As String = {"@GridID", "@UserID"}
        Dim mArrColValue() As Object = {Grid.Tag, UserID}
        If DataList Is Nothing Then
            DataList = New DataTable
        End If
        DataList = JS_fReturnDataTable("AP_spGridSave_Load", mArrColName, mArrColValue, True)
    End Sub
    ''' <summary>
    ''' Removes the stored settings for this grid and user; the result is whatever
    ''' JS_fExecuteNonQuery reports.
    ''' </summary>
    Function DataDel() As Boolean
        Dim mArrColName() As String = {"@GridID", "@UserID"}
        Dim mArrColValue() As Object = {Grid.Tag, UserID}
        Return JS_fExecuteNonQuery("AP_spGridSave_Del", mArrColName, mArrColValue, True)
    End Function

    ''' <summary>
    ''' Saving takes two steps tied together by a fresh SessionID. SaveDetail first stages the
    ''' DataList rows under that ID. Then AP_spGridSave_Save runs with the same ID inside a
    ''' transaction. If staging fails, the second step never runs and False is returned.
    ''' </summary>
    Function DataSave() As Boolean
        SessionID = JS_NewID()
        If Not SaveDetail() Then Return False
        Dim OK As Boolean = False
        Dim cnn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim cmd As New SqlClient.SqlCommand
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spGridSave_Save"
                .Parameters.AddWithValue("@UserID", UserID)
                .Parameters.AddWithValue("@GridID", Grid.Tag)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            OK = True
        Catch ex As Exception
            ' tran is still Nothing when Open fails, and Rollback errors are ignored, so the
            ' original message is the one shown.
            Try
                tran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return OK
    End Function

    Private Function SaveDetail() As Boolean
        Dim OK As Boolean = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Try

            ' Unchanged rows are marked Added so a freshly loaded list is sent in full; rows
            ' already deleted are skipped and never reach the staging procedure.
            For i As Integer = 0 To Me.DataList.Rows.Count - 1
                If Me.DataList.Rows(i).RowState = DataRowState.Deleted Then
                Else
                    If Me.DataList.Rows(i).RowState = DataRowState.Unchanged Then
                        Me.DataList.Rows(i).SetAdded()
                    End If
                    Me.DataList.Rows(i).EndEdit()
                End If
            Next

            If cnn.State <> ConnectionState.Open Then cnn.Open()
            da.InsertCommand = cmd
            With da.InsertCommand
                .Connection = cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "AP_spGridSaveTmp_Save"
                .Parameters.AddWithValue("@UserID", UserID)
                .Parameters.AddWithValue("@SearchID", Grid.Tag)
                ' The six source-mapped parameters take each row's values from the DataList column
                ' of the same name, while UserID, Grid.Tag and SessionID are the same for every
                ' row.
                .Parameters.Add("@GridColData", SqlDbType.VarChar, 50, "GridColData")
                .Parameters.Add("@ColumnWidth", SqlDbType.Int, 8, "ColumnWidth")
                .Parameters.Add("@IsAllowEdit", SqlDbType.Bit, 2, "IsAllowEdit")
                .Parameters.Add("@IsAllowView", SqlDbType.Bit, 2, "IsAllowView")
                .Parameters.Add("@IsReadOnly", SqlDbType.Bit, 2, "IsReadOnly")
                .Parameters.Add("@IsVisible", SqlDbType.Bit, 2, "IsVisible")
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With
            ' Modified rows go through the same staging procedure as added ones, so both kinds
            ' reach the server identically.
            da.UpdateCommand = da.InsertCommand
            ' GetChanges returns Nothing when no row is added or modified; Update is then skipped
            ' and OK is still True.
            dt = Me.DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not dt Is Nothing Then
                da.Update(dt)
            End If
            OK = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            da.Dispose()
            cmd.Dispose()
            cnn.Dispose()
        End Try
        Return OK
    End Function
#End Region

#Region "Layout"
    ''' <summary>
    ''' Acts only when Tag is non-empty and the grid sits on a form. Settings are loaded fresh on
    ''' each call, and a grid with no saved rows is left untouched.
    ''' </summary>
    Public Sub Layout()
        If Grid.Tag IsNot Nothing AndAlso Not Grid.Tag.Equals("") Then
        Else
            Exit Sub
        End If
        If Grid.FindForm Is Nothing Then Exit Sub
        DataLoad()
        If DataList.Rows.Count <= 0 Then Exit Sub
        Dim VisibleInt As Integer = -1
        Dim ReadOnlyInt As Integer = -1
        Dim ColumnWidthInt As Integer = -1
        ' Visibility and read-only lookups return -1 when no settings row names the column,
        ' leaving that property as it is; otherwise they return 1 or 0.
        For i As Integer = 0 To Grid.ColumnCount - 1
            VisibleInt = IsVisible(Grid.Columns(i).Name)
            ReadOnlyInt = IsReadOnly(Grid.Columns(i).Name)
            ColumnWidthInt = ColumnWidth(Grid.Columns(i).Name)
            If VisibleInt >= 0 Then
                If VisibleInt = 1 Then
                    Grid.Columns(i).Visible = True
                Else
                    Grid.Columns(i).Visible = False
                End If
            End If
            If ReadOnlyInt >= 0 Then
                ' A read-only column also gets "T" in its header tag, which is cleared to an empty
                ' string when the column is editable.
                If ReadOnlyInt = 1 Then
                    Grid.Columns(i).ReadOnly = True
                    Grid.Columns(i).HeaderCell.Tag = "T"
                Else
                    Grid.Columns(i).ReadOnly = False
                    Grid.Columns(i).HeaderCell.Tag = ""

                End If
            End If
            ' Width differs from the flags: a column with no row (-1) or a stored width of 0
            ' shrinks to MinimumWidth, while a stored 120 sets the width to 120.
            If ColumnWidthInt > 0 Then
                Grid.Columns(i).Width = ColumnWidthInt
            Else
                Grid.Columns(i).Width = Grid.Columns(i).MinimumWidth
            End If
        Next
    End Sub
    ''' <summary>
    ''' Matches rows whose GridColData equals the column name and reads IsVisible from the first
    ''' match only, so any later duplicate rows are ignored.
    ''' </summary>
    Private Function IsVisible(ByVal _ColumnName As String) As Integer
        Dim result As Integer = -1
        Dim dv As New DataView
        Dim query = (From row In DataList
                        Where row.Field(Of String)("GridColData") = _ColumnName).Select(Function(row) row)
        dv = query.AsDataView
        If dv.Count > 0 Then
            If dv(0)("IsVisible") Then
                result = 1
            Else
                result = 0
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Same lookup as IsVisible, reading the IsReadOnly flag.
    ''' </summary>
    Private Function IsReadOnly(ByVal _ColumnName As String) As Integer
        Dim result As Integer = -1
        Dim dv As New DataView
        Dim query = (From row In DataList
                        Where row.Field(Of String)("GridColData") = _ColumnName).Select(Function(row) row)
        dv = query.AsDataView
        If dv.Count > 0 Then
            If dv(0)("IsReadOnly") Then
                result = 1
            Else
                result = 0
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Same lookup, returning the stored ColumnWidth converted to Integer, or -1 when no row
    ''' matches.
    ''' </summary>
    Private Function ColumnWidth(ByVal _ColumnName As String) As Integer
        Dim result As Integer = -1
        Dim dv As New DataView
        Dim query = (From row In DataList
                        Where row.Field(Of String)("GridColData") = _ColumnName).Select(Function(row) row)
        dv = query.AsDataView
        If dv.Count > 0 Then
            result = dv(0)("ColumnWidth")
        End If
        Return result
    End Function
#End Region

End Class
