' Keeps the detail grid and the truck grid of an IV_clsIERequired master, and adds a context menu
' that runs two inventory reports. Both grid classes load a DataTable keyed by the master's MRowID
' and write rows back through stored procedures that carry the master's SessionID, so Master must
' be set before any load or save. The truck DataSave sends only MRowID and SessionID and no row
' data; truck rows reach the database only through TmpSave, which tags them with that same
' SessionID. The menu runs a report procedure that fills an output table, then hands a SELECT over
' that table to the report runner.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Subs
Imports System.ComponentModel
''' <summary>
''' Class xử lý chi tiết
''' </summary>
Public Class IV_clsIERequiredDetail
    ''' <summary>
    ''' Supplies MRowID to DataLoad and SessionID to DataSave. If it is Nothing, DataLoad throws,
    ''' while DataSave catches the error, shows it and returns False.
    ''' </summary>
    Public Property Master As IV_clsIERequired
    ''' <summary>
    ''' Each Data* loader replaces this reference with a new table rather than refilling it, so a
    ''' control still bound to the earlier table keeps showing the old rows.
    ''' </summary>
    Public Property DetailList As DataTable

    ''' <summary>
    '''  Load dữ liệu
    ''' </summary>
    Sub DataLoad()
        Dim oPar As String() = {"@MRowID"}
        Dim oVal As Object() = {Master.MRowID}
        If DetailList Is Nothing Then DetailList = New DataTable
        DetailList = JS_fReturnDataTable("IV_spIERequiredDetail_Load", oPar, oVal, True)
    End Sub

    ''' <summary>
    '''  Lưu dữ liệu
    ''' </summary>
    Overloads Function DataSave() As Boolean
        Dim isTrue As Boolean = False
        Dim olCmd As New SqlCommand
        Dim olCnn As New SqlConnection(AP_Code.CNN())
        Dim oCmd As New SqlCommand
        Dim olDA As New SqlDataAdapter

        Try
            Dim odtChange As DataTable

            ' Makes every surviving row an insert candidate and numbers it by position. Deleted
            ' rows are skipped because reading their columns would throw. For rows [A Unchanged, B
            ' Deleted, C Modified], A becomes Added with iRow 1, B is left alone, and C stays
            ' Modified with iRow 3, so gaps follow deleted rows.
            For i As Integer = 0 To DetailList.Rows.Count - 1
                If DetailList.Rows(i).RowState = DataRowState.Deleted Then
                Else
                    ' SetAdded is only allowed on Unchanged rows, hence the guard. Without it,
                    ' rows loaded from the database and left untouched would not be sent.
                    If DetailList.Rows(i).RowState = DataRowState.Unchanged Then DetailList.Rows(i).SetAdded()
                    DetailList.Rows(i)!iRow = i + 1
                    DetailList.Rows(i).EndEdit()
                End If
            Next

            If olCnn.State <> ConnectionState.Open Then olCnn.Open()

            ' One stored procedure serves both insert and update, so Added and Modified rows are
            ' treated alike. Each Add binds a parameter to the named source column, and Update
            ' reads that column from each row. For example, the RowID column feeds @SRowID.
            olDA.InsertCommand = olCmd
            With olDA.InsertCommand
                .Connection = olCnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "IV_spIERequiredDetailTmp_Save"
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@POMRowID", SqlDbType.VarChar, 50, "POMRowID")
                .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                .Parameters.Add("@RQDRowID", SqlDbType.VarChar, 50, "RQDRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@PMFQty", SqlDbType.Decimal, 20, "PMFQty")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                ' This is a fixed value rather than a column mapping, so every row sent in this
                ' save carries the same SessionID.
                .Parameters.AddWithValue("@SessionID", Master.SessionID)
            End With
            olDA.UpdateCommand = olDA.InsertCommand
            ' GetChanges returns Nothing when no row is Added or Modified, which is why the check
            ' follows. Deleted rows are never sent. Update accepts changes on this copy, so rows
            ' in DetailList keep their Added or Modified state.
            odtChange = DetailList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If odtChange IsNot Nothing Then olDA.Update(odtChange)
            isTrue = True
        Catch ex As System.Exception
            ' The error is shown to the user and swallowed, so the caller learns of a failure only
            ' through the False result.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            olCnn.Close()
            olCnn.Dispose()
            olCmd.Dispose()
            olDA.Dispose()
        End Try
        Return isTrue
    End Function

    ''' <summary>
    ''' Xóa dữ liệu dạng luới
    ''' </summary>
    Sub DataClear()
        ' Rows.Clear removes rows outright instead of marking them Deleted, so a later DataSave
        ' has nothing to send for them.
        If DetailList Is Nothing Then Exit Sub
        DetailList.Rows.Clear()
    End Sub

    ''' <summary>
    '''  Load dữ liệu từ đơn đặt hàng nhắc hàng
    ''' </summary>
    Sub DataPMG(_SessionID As String, _TransID As String)
        ' Replaces the grid with rows built from the session and TransID by the PMG procedure.
        Dim oPar As String() = {"@SessionID", "@TransID"}
        Dim oVal As Object() = {_SessionID, _TransID}
        If DetailList Is Nothing Then DetailList = New DataTable
        DetailList = JS_fReturnDataTable("IV_spIERequiredDetail_PMG", oPar, oVal, True)
    End Sub
    ''' <summary>
    '''  Load dữ liệu từ đơn đặt hàng mua
    ''' </summary>
    Sub DataPORS(_SessionID As String)
        ' Replaces the grid with rows the PORS procedure returns for this session.
        Dim oPar As String() = {"@SessionID"}
        Dim oVal As Object() = {_SessionID}
        If DetailList Is Nothing Then DetailList = New DataTable
        DetailList = JS_fReturnDataTable("IV_spIERequiredDetail_PORS", oPar, oVal, True)
    End Sub

    ''' <summary>
    '''  Load dữ liệu từ đơn hàng bán 
    ''' </summary>
    Sub DataSOSR(_SessionID As String)
        ' Replaces the grid with rows the SOSR procedure returns for this session.
        Dim oPar As String() = {"@SessionID"}
        Dim oVal As Object() = {_SessionID}
        If DetailList Is Nothing Then DetailList = New DataTable
        DetailList = JS_fReturnDataTable("IV_spIERequiredDetail_SOSR", oPar, oVal, True)
    End Sub

    ''' <summary>
    ''' Replaces the grid with rows looked up from the RQ and IV transaction IDs and the EntryID.
    ''' </summary>
    Sub DataGetIDC(_RQTransID As String, _IVTransID As String, _EntryID As String)
        Dim oPar As String() = {"@RQTransID", "@IVTransID", "@EntryID"}
        Dim oVal As Object() = {_RQTransID, _IVTransID, _EntryID}
        If DetailList Is Nothing Then DetailList = New DataTable
        DetailList = JS_fReturnDataTable("IV_spIERequiredDetail_GetID", oPar, oVal, True)
    End Sub

End Class
''' <summary>
''' Truck grid of the same master. Rows are sent with TmpSave, and DataSave then runs one procedure
''' that uses only MRowID and SessionID.
''' </summary>
Public Class IV_clsIERequiredTruck
    Public Property Master As IV_clsIERequired
    Public Property DetailList As DataTable

    ''' <summary>
    '''  Load dữ liệu
    ''' </summary>
    Sub DataLoad()
        Dim oPar As String() = {"@MRowID"}
        Dim oVal As Object() = {Master.MRowID}
        If DetailList Is Nothing Then DetailList = New DataTable
        DetailList = JS_fReturnDataTable("IV_spIERequiredTruck_Load", oPar, oVal, True)
    End Sub

    ''' <summary>
    '''  Lưu dữ liệu
    ''' </summary>
    Overloads Function DataSave() As Boolean
        Dim isTrue As Boolean = False
        Dim olCnn As New SqlConnection(AP_Code.CNN())
        Dim olCmd As New SqlCommand
        Dim oTran As SqlTransaction = Nothing
        Try
            olCnn.Open()
            ' The single procedure call runs inside a transaction, so a failure inside it is
            ' rolled back before the error is shown.
            oTran = olCnn.BeginTransaction("A")
            With olCmd
                .Connection = olCnn
                .CommandTimeout = 0
                .Transaction = oTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spIERequiredTruck_Save"
                .Parameters.AddWithValue("@MRowID", Master.MRowID)
                .Parameters.AddWithValue("@SessionID", Master.SessionID)
                .ExecuteNonQuery()
            End With
            oTran.Commit()
            isTrue = True
        Catch ex As Exception
            Try
                ' If Open failed, oTran is still Nothing and this call throws. The inner Catch
                ' swallows that, so the original error is still the one shown.
                oTran.Rollback()
            Catch exTran As Exception

            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            olCnn.Close()
            olCnn.Dispose()
            olCmd.Dispose()
        End Try
        Return isTrue
    End Function
    ''' <summary>
    '''  Lưu dữ liệu
    ''' </summary>
    Overloads Function TmpSave() As Boolean
        Dim isTrue As Boolean = False
        Dim olCmd As New SqlCommand
        Dim olCnn As New SqlConnection(AP_Code.CNN())
        Dim oCmd As New SqlCommand
        Dim olDA As New SqlDataAdapter

        Try
            Dim odtChange As DataTable

            ' Same Added marking as the detail save, but without iRow numbering, because the truck
            ' procedure takes no row order.
            For i As Integer = 0 To DetailList.Rows.Count - 1
                If DetailList.Rows(i).RowState = DataRowState.Deleted Then
                Else
                    If DetailList.Rows(i).RowState = DataRowState.Unchanged Then DetailList.Rows(i).SetAdded()
                    DetailList.Rows(i).EndEdit()
                End If
            Next

            If olCnn.State <> ConnectionState.Open Then olCnn.Open()

            olDA.InsertCommand = olCmd
            With olDA.InsertCommand
                .Connection = olCnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "IV_spIERequiredTruckTmp_Save"
                .Parameters.Add("@TransporterID", SqlDbType.VarChar, 20, "TransporterID")
                ' The date comes from the master, so every truck row in one save gets the same
                ' ExpectDate. Only hours and minutes vary per row.
                .Parameters.AddWithValue("@TransDate", Master.ExpectDate)
                .Parameters.Add("@Hour1", SqlDbType.Int, 16, "Hour1")
                .Parameters.Add("@Hour2", SqlDbType.Int, 16, "Hour2")
                .Parameters.Add("@Minute1", SqlDbType.Int, 16, "Minute1")
                .Parameters.Add("@Minute2", SqlDbType.Int, 16, "Minute2")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@SessionID", Master.SessionID)
            End With
            olDA.UpdateCommand = olDA.InsertCommand
            odtChange = DetailList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If odtChange IsNot Nothing Then olDA.Update(odtChange)
            isTrue = True
        Catch ex As System.Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            olCnn.Close()
            olCnn.Dispose()
            olCmd.Dispose()
            olDA.Dispose()
        End Try
        Return isTrue
    End Function


    ''' <summary>
    ''' Xóa dữ liệu dạng luới
    ''' </summary>
    Sub DataClear()
        ' Does nothing when no table has been loaded yet.
        If DetailList Is Nothing Then Exit Sub
        DetailList.Rows.Clear()
    End Sub

End Class

''' <summary>
''' Mô tả cấu trúc menu
''' </summary>
<ToolboxItem(False)> Public Class IV_ContextMenu
    Inherits JS_ContextMenu
    ''' <summary>
    ''' Báo cáo 
    ''' </summary>
    Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MenuClick
        ' Builds the report run settings from the current menu entry. The stored ReportID is
        ' replaced below once a report procedure succeeds.
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .Load(MenuRun.ReportID)
            .ModuleID = "IV"
            .ItemID = MenuRun.EntryID
        End With
        ' Year1 also selects the report variant and is sent as @iGroup, so any value above 10 is
        ' forced to 3. For example, 12 becomes 3 while 10 stays 10.
        If _FR.Year1 > 10 Then _FR.Year1 = 3
        ' Only the tags IVC and IVD start a report. A menu item with any other tag does nothing.
        Select Case sender.Tag
            Case "IVC"
                If RunIVC(_FR) Then
                    ' With Year1 = 2 and iOption = 3, the ID becomes IVX14.21. With iOption = 2,
                    ' it becomes IVX14.22. The report is opened only if RunIVC returned True.
                    _FR.ReportID = "IVX14." & _FR.Year1.ToString & IIf({1, 3}.Contains(_FR.iOption), "1", "2")
                    FR.MenuFR.JS_MenuFR(_FR)
                End If
            Case "IVD"
                If RunIVD(_FR) Then
                    _FR.ReportID = "IVX13." & _FR.Year1.ToString & IIf({1, 3}.Contains(_FR.iOption), "1", "2")
                    FR.MenuFR.JS_MenuFR(_FR)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Run tại đây
    ''' </summary>
    Public Function RunIVC(_FR As Libs.JS_MenuRun) As Boolean
        ' The SELECT is set before the procedure runs and names the same output table that the
        ' procedure is told to fill through @OutputName. SQL is left set even when the run fails.
        _FR.SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_IV_tmpItemStoreCard]"
        Dim isTrue As Boolean = False
        Dim clsCmd As New SqlCommand
        Dim clsCnn As New SqlConnection(AP_Code.CNN())
        Try
            clsCnn.Open()
            With clsCmd
                .Connection = clsCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptItemStoreCard"
                ' The date range, item and data option all come from the menu settings. @iDetail
                ' is fixed at 0, and @iGroup reuses Year1 after the clamp above.
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iDetail", 0)
                .Parameters.AddWithValue("@iGroup", _FR.Year1)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            isTrue = True
        Catch ex As System.Exception
            ' Failures are shown and turned into False, which stops the caller from opening the
            ' report.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            clsCnn.Close()
            clsCnn.Dispose()
            clsCmd.Dispose()
        End Try

        Return isTrue
    End Function
    ''' <summary>
    ''' Run tại đây
    ''' </summary>
    Public Function RunIVD(_FR As Libs.JS_MenuRun) As Boolean
        ' Same pattern as RunIVC, but it reads the detail output table that IV_rptItemStoreDetail
        ' fills.
        _FR.SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_IV_tmpItemStoreDetail]"
        Dim isTrue As Boolean = False
        Dim clsCmd As New SqlCommand
        Dim clsCnn As New SqlConnection(AP_Code.CNN())
        Try
            clsCnn.Open()
            With clsCmd
                .Connection = clsCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptItemStoreDetail"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iDetail", 0) 'tuy chinh
                .Parameters.AddWithValue("@iGroup", _FR.Year1)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            isTrue = True
        Catch ex As System.Exception
            ' As in RunIVC, the error is shown and False keeps the IVX13 report from opening.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            clsCnn.Close()
            clsCnn.Dispose()
            clsCmd.Dispose()
        End Try

        Return isTrue
    End Function

End Class
