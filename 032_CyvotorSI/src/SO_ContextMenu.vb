' A context menu for selling-order rows that turns each menu click into a JS_MenuRun object
' describing the selected order, then either opens the order or prepares and shows a report. Each
' Run function first stores on that object the SELECT the report will read and its ReportID. It
' then runs one stored procedure that fills a work table whose name is built from "z",
' JS_OutputName and a fixed suffix. It returns True only when the procedure finished without an
' exception. The click handler passes the object to FR.MenuFR.JS_MenuFR only on True, so a report
' is never shown for a failed fill.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports Cyvotor.ALL

<System.ComponentModel.ToolboxItem(False)> Public Class SO_ContextMenu
    Inherits JS_ContextMenu
#Region " Nguyen tac Lap Chung tu va hach toan "
    ''' <summary>
    ''' The clicked item's Tag picks the action; sender is Object, so reading Tag is a late-bound
    ''' call. A Tag that matches no Case does nothing, with no report and no message.
    ''' </summary>
    Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MenuClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' Load runs before every other assignment in this block, so the values set below take
            ' precedence over anything Load puts into the same properties.
            .Load(MenuRun.ReportID)
            .SessionID = MenuRun.SessionID
            .ModuleID = "SI"
            .MenuID = "SO"
            .RowID = MenuRun.RowID
            ' The whole object is passed after SessionID, ModuleID, MenuID and RowID are set, so
            ' JS_fEntryID sees them. EntryID is the key every Run function sends as @SOID.
            .EntryID = Funs.JS_fEntryID(_FR)
            ' Date1 and Date2 form a fixed window, not one chosen by the user. Only RunSOS,
            ' RunSOP, RunSOF, RunSOM and RunSWS pass them on; the other Run functions send only
            ' @SOID and @OutputName.
            .Date1 = New Date(2010, 1, 1)
            .Date2 = New Date(2020, 12, 31)
            ' iOption reaches the procedures as @iOption unchanged; RunSME, RunSMF, RunSMO,
            ' RunSPO, RunSOC, RunSOR, RunSIL and RunBOM do not send it.
            .iOption = 9
            .IsChecked = MenuRun.IsChecked
            ' This must stay after the EntryID assignment, because it reads _FR.EntryID to build
            ' the caption.
            .OptionText = "Đơn hàng: " & _FR.EntryID
        End With
        Select Case sender.Tag
            Case "SO"
                ' MenuID is already "SO"; this branch opens the order itself through
                ' MenuAll.JS_TransOpen and runs no stored procedure.
                _FR.MenuID = "SO"
                MenuAll.JS_TransOpen(_FR)
            Case "SOS"
                ' Every report branch follows the same rule: the Run function fills the work table
                ' and returns True before JS_MenuFR is called with the SQL and ReportID it set.
                If RunSOS(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SOP"
                If RunSOP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SOF"
                If RunSOF(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SOM"
                If RunSOM(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SME" ' Hiện thi KHSX kết nối với Đơn mua hàng
                If RunSME(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SMF" ' Hiện thi KHSX kết nối với Kế hoạch sản xuất
                If RunSMF(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SMO" ' Hiện thi KHSX kết nối với Đơn hàng bán
                If RunSMO(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SPO" ' Hiện thi KHSX kết nối với đơn mua hàng để cung cấp nvl
                If RunSPO(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SWS" ' Tình hình thực hiện đơn hàng bán 
                If RunSWS(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SOC"  ' Hợp đồng bán
                If RunSOC(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SOR"  ' Báo giá bán
                If RunSOR(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "SIL"  ' Bảng giá bán
                If RunSIL(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "BOM" ' Định mức nguyên vật liệu 
                If RunBOM(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
        End Select
    End Sub
    ''' <summary>
    ''' IsChecked picks both the layout suffix and the procedure, so they stay paired. For example,
    ''' True gives ReportID "SIY52.2" with SI_rptSellingOrderSOS2, and False gives "SIY52.1" with
    ''' SI_rptSellingOrderSOS1.
    ''' </summary>
    Public Function RunSOS(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            ' SQL and ReportID are written to _FR before the procedure runs, so they stay changed
            ' even when the function returns False. The bracketed table name uses the same
            ' JS_OutputName that is sent as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingOrderSOS]"
            .ReportID = "SIY52." & IIf(_FR.IsChecked, "2", "1")
        End With
        ' False is the default, so every path that throws, including a failed Open, ends with
        ' False.
        RunSOS = False
        Dim MyCnn As New SqlConnection(AP_Code.CNN), MyCmd As New SqlCommand
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                ' A CommandTimeout of 0 lets the procedure run with no time limit; a long fill
                ' blocks the click until it ends.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = IIf(_FR.IsChecked, "SI_rptSellingOrderSOS2", "SI_rptSellingOrderSOS1")
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                ' The customer filter comes from ObjectID and @InvObjectID comes from BankID.
                ' Neither is assigned in Me_MenuClick, so both carry whatever the object already
                ' held.
                .Parameters.AddWithValue("@CusObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@InvObjectID", _FR.BankID)
                .Parameters.AddWithValue("@SalesmanID", _FR.EmployeeID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                ' @IsBal is fed from IsViewInfo, which Me_MenuClick does not set either.
                .Parameters.AddWithValue("@IsBal", _FR.IsViewInfo)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                ' No rows come back here; the procedure writes the work table, and the report
                ' later reads it through SQL.
                .ExecuteNonQuery()
            End With
            ' Reached only when ExecuteNonQuery returned without throwing.
            RunSOS = True
        Catch ex As Exception
            ' Only the exception text goes to JS_sErrShow; the exception is not rethrown, so the
            ' caller sees only False.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block runs on success and on failure alike. Closing a connection that
            ' never opened does not throw, so this is also reached when Open fails.
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    Public Function RunSOP(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingOrderSOP]"
            .ReportID = "SIY53." & IIf(_FR.IsChecked, "2", "1")
        End With
        RunSOP = False
        Dim MyCnn As New SqlConnection(AP_Code.CNN), MyCmd As New SqlCommand
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = IIf(_FR.IsChecked, "SI_rptSellingOrderSOP2", "SI_rptSellingOrderSOP1")
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SalesmanID", _FR.EmployeeID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@IsBal", _FR.IsViewInfo)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSOP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    Public Function RunSOF(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionSOF]"
            .ReportID = "PMS03"
        End With
        RunSOF = False
        Dim MyCnn As New SqlConnection(AP_Code.CNN), MyCmd As New SqlCommand
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionSOF"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSOF = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same parameter set as RunSOF, but it calls PM_rptProductionSOM and reads the SOM work table
    ''' under ReportID "SOM".
    ''' </summary>
    Public Function RunSOM(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionSOM]"
            .ReportID = "SOM"
        End With
        RunSOM = False
        Dim MyCnn As New SqlConnection(AP_Code.CNN), MyCmd As New SqlCommand
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionSOM"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSOM = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Only the order key and the output name are sent, so the date window, session and filters set
    ''' on _FR have no effect on this report.
    ''' </summary>
    Public Function RunSME(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionOrderSME]"
            .ReportID = "SME"
        End With
        RunSME = False
        Dim MyCmd As New SqlCommand, MyCnn As New SqlConnection(AP_Code.CNN)
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionOrderSME"
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSME = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    Public Function RunSMF(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionOrderSMF]"
            .ReportID = "SMF"
        End With
        RunSMF = False
        Dim MyCnn As New SqlConnection(AP_Code.CNN), MyCmd As New SqlCommand
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionOrderSMF"
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSMF = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same shape as RunSME, filling the SMO work table read under ReportID "SMO".
    ''' </summary>
    Public Function RunSMO(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionOrderSMO]"
            .ReportID = "SMO"
        End With
        RunSMO = False
        Dim MyCmd As New SqlCommand, MyCnn As New SqlConnection(AP_Code.CNN)
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionOrderSMO"
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSMO = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    Public Function RunSPO(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PI_tmpPurchasingOrderSPO]"
            .ReportID = "SPO"
        End With
        RunSPO = False
        Dim MyCmd As New SqlCommand, MyCnn As New SqlConnection(AP_Code.CNN)
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PI_rptPurchasingOrderSPO"
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSPO = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' This report gets two queries over one work table. For example, five lines spread over two
    ''' orders give two rows from SQL and five rows from SQL1.
    ''' </summary>
    Public Function RunSWS(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            ' SQL groups by SOID, SODate and SOObjectName, which yields one row per order header.
            .SQL = "SELECT SOID, SODate, SOObjectName FROM [z" & JS_OutputName & "_SI_tmpSellingOrderSWS] GROUP BY SOID, SODate, SOObjectName"
            ' SQL1 returns every detail row of the same table, ungrouped.
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingOrderSWS]"
            .ReportID = "SWS"
        End With
        RunSWS = False
        Dim MyCmd As New SqlCommand, MyCnn As New SqlConnection(AP_Code.CNN)
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingOrderSWS"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SalesmanID", _FR.EmployeeID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSWS = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    Public Function RunSOC(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingOrderSOC]"
            .ReportID = "SOC"
        End With
        RunSOC = False
        Dim MyCmd As New SqlCommand, MyCnn As New SqlConnection(AP_Code.CNN)
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingOrderSOC"
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSOC = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    Public Function RunSOR(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingOrderSOR]"
            .ReportID = "SOR"
        End With
        RunSOR = False
        Dim MyCmd As New SqlCommand, MyCnn As New SqlConnection(AP_Code.CNN)
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingOrderSOR"
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSOR = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    Public Function RunSIL(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingOrderSIL]"
            .ReportID = "SIL"
        End With
        RunSIL = False
        Dim MyCmd As New SqlCommand, MyCnn As New SqlConnection(AP_Code.CNN)
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingOrderSIL"
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSIL = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' One procedure fills two work tables, BOMF and BOMM. SQL reads the first and SQL1 the second,
    ''' and ReportID "SOBOM" differs from the Tag "BOM" that selects this function.
    ''' </summary>
    Public Function RunBOM(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingOrderBOMF]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingOrderBOMM]"
            .ReportID = "SOBOM"
        End With
        RunBOM = False
        Dim MyCmd As New SqlCommand, MyCnn As New SqlConnection(AP_Code.CNN)
        Try
            MyCnn.Open()
            With MyCmd
                .Connection = MyCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingOrderBOM"
                ' Only @SOID and @OutputName are sent, so both tables depend only on the selected
                ' order and the output name.
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' True means both tables were written by the single call; there is no separate success
            ' for each table.
            RunBOM = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            MyCnn.Close()
            MyCnn.Dispose()
            MyCmd.Dispose()
        End Try
    End Function
#End Region
End Class
