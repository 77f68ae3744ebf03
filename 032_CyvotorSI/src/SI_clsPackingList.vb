' Holds one packing-list header and moves it between the screen and the database through stored
' procedures. DataLoad records a session permission row and then fills DataList and BindSource
' with the rows that match a WHERE text. DataGet uses DataLoad to copy one row, chosen by MRowID,
' into the properties. DataSave and DataDel each run one procedure inside a transaction on a new
' connection. DataPrint first has Print run a report procedure and then opens a report on the
' table named by the same output name.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class SI_clsPackingList
    Property MenuAllow As JS_MenuAllow
    ''' <summary>
    ''' A new ID is made for each instance and shared by the permission row in DataLoad and by the
    ''' find and save procedures, so all of them work under the same session.
    ''' </summary>
    Property SessionID As String = Funs.JS_NewID
    Property MRowID As String
    Property PackingNo As String = ""
    Property InvoiceNo As String = ""
    Property PackingDate As Date
    Property InvoiceDate As Date
    Property ShipmentDate As Date
    Property BranchID As String
    Property PeriodID As String
    Property ObjectID As String
    Property MemoVN As String
    Property MemoEG As String
    Property OrderNo As String = ""
    Property Payment As String = ""
    Property Consignee As String = ""
    Property LCNo As String = ""
    Property BLNo As String = ""
    Property ContNo As String = ""
    Property SealNo As String = ""
    Property Vessel As String = ""
    Property Port1 As String = ""
    Property Port2 As String = ""
    Property NetWeight As Decimal
    Property GrossWeight As Decimal
    Property Remarks As String = ""
    Property StampID As String
    ''' <summary>
    ''' A new record starts with 2; DataGet replaces it with the stored value.
    ''' </summary>
    Property iApp As Byte = 2

    Property DataList As DataTable
    ''' <summary>
    ''' Created once and kept; DataLoad swaps its DataSource, so controls bound to it follow each
    ''' new result.
    ''' </summary>
    Property BindSource As BindingSource = New BindingSource

#Region "Database Handling'"
    ' Load DataList 
    Sub DataLoad(_Where As String)
        'Lưu danh sách mã được phép dùng
        Dim r As New JS_Session
        ' A BranchID entry with CodeID "%" and iAllow 1 is saved under this SessionID before the
        ' find runs; if Save12 fails, the sub exits and DataList and BindSource keep their old
        ' contents.
        With r
            .CFID = "BranchID"
            .SessionID = Me.SessionID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With

        ' Names and values pair by position, so the two arrays must keep the same order and
        ' length.
        Dim _SessionParams() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim _SessionValues() As Object = {Me.SessionID, _Where, Common.JS_OutputName}

        If DataList Is Nothing Then DataList = New DataTable
        'Xem dữ liệu
        DataList = Data.JS_fReturnDataTable("SI_spPackingList_Find", _SessionParams, _SessionValues, True)
        BindSource.DataSource = DataList
    End Sub

    ' Load DataGet 
    Sub DataGet(_ID As String)
        Me.MRowID = _ID
        ' The ID is quoted and every embedded quote is doubled, so O'K becomes 'O''K' and the
        ' clause stays one string literal.
        Dim _Where As String = " WHERE (MRowID='" & Replace(Me.MRowID, "'", "''") & "')"
        DataLoad(_Where)

        ' If nothing matches, only MRowID has changed and every other property keeps its earlier
        ' value.
        If DataList IsNot Nothing AndAlso DataList.Rows.Count > 0 Then
            Me.MRowID = DataList.Rows(0)("MRowID")
            Me.PackingNo = Funs.JS_fIsNull(DataList.Rows(0)("PackingNo"), "")
            Me.InvoiceNo = Funs.JS_fIsNull(DataList.Rows(0)("InvoiceNo"), "")
            ' Dates, IDs, weights and iApp are assigned without a null fallback, so these columns
            ' must hold values in the found row, or the conversion raises.
            Me.PackingDate = DataList.Rows(0)("PackingDate")
            Me.InvoiceDate = DataList.Rows(0)("InvoiceDate")
            Me.ShipmentDate = DataList.Rows(0)("ShipmentDate")
            Me.BranchID = DataList.Rows(0)("BranchID")
            Me.PeriodID = DataList.Rows(0)("PeriodID")
            Me.ObjectID = DataList.Rows(0)("ObjectID")
            Me.MemoVN = Funs.JS_fIsNull(DataList.Rows(0)("MemoVN"), "")
            Me.MemoEG = Funs.JS_fIsNull(DataList.Rows(0)("MemoEG"), "")
            Me.OrderNo = Funs.JS_fIsNull(DataList.Rows(0)("OrderNo"), "")
            Me.Payment = Funs.JS_fIsNull(DataList.Rows(0)("Payment"), "")
            Me.Consignee = Funs.JS_fIsNull(DataList.Rows(0)("Consignee"), "")
            Me.LCNo = Funs.JS_fIsNull(DataList.Rows(0)("LCNo"), "")
            Me.BLNo = Funs.JS_fIsNull(DataList.Rows(0)("BLNo"), "")
            Me.ContNo = Funs.JS_fIsNull(DataList.Rows(0)("ContNo"), "")
            Me.SealNo = Funs.JS_fIsNull(DataList.Rows(0)("SealNo"), "")
            Me.Vessel = Funs.JS_fIsNull(DataList.Rows(0)("Vessel"), "")
            Me.Port1 = Funs.JS_fIsNull(DataList.Rows(0)("Port1"), "")
            Me.Port2 = Funs.JS_fIsNull(DataList.Rows(0)("Port2"), "")
            Me.NetWeight = DataList.Rows(0)("NetWeight")
            Me.GrossWeight = DataList.Rows(0)("GrossWeight")
            Me.Remarks = Funs.JS_fIsNull(DataList.Rows(0)("Remarks"), "")
            Me.StampID = Funs.JS_fIsNull(DataList.Rows(0)("StampID"), "")
            Me.iApp = DataList.Rows(0)("iApp")
        End If
    End Sub

    ' Dataser Save 
    Function DataSave() As Boolean
        Dim f As Boolean = False
        ' Each call opens its own connection and transaction, and these live only until Finally.
        Dim sql As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim SqlCmd As New SqlClient.SqlCommand

        Dim myTrans As SqlClient.SqlTransaction = Nothing
        Try
            sql.Open()
            myTrans = sql.BeginTransaction("A")
            With SqlCmd
                .Connection = sql
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Transaction = myTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "SI_spPackingList_Save"
                .Parameters.AddWithValue("@MRowID", Me.MRowID)
                .Parameters.AddWithValue("@PackingNo", Me.PackingNo)
                .Parameters.AddWithValue("@InvoiceNo", Me.InvoiceNo)
                .Parameters.AddWithValue("@PackingDate", Me.PackingDate)
                .Parameters.AddWithValue("@InvoiceDate", Me.InvoiceDate)
                .Parameters.AddWithValue("@ShipmentDate", Me.ShipmentDate)
                .Parameters.AddWithValue("@BranchID", Me.BranchID)
                .Parameters.AddWithValue("@PeriodID", Me.PeriodID)
                .Parameters.AddWithValue("@ObjectID", Me.ObjectID)
                .Parameters.AddWithValue("@MemoVN", Me.MemoVN)
                .Parameters.AddWithValue("@MemoEG", Me.MemoEG)
                .Parameters.AddWithValue("@OrderNo", Me.OrderNo)
                .Parameters.AddWithValue("@Payment", Me.Payment)
                .Parameters.AddWithValue("@Consignee", Me.Consignee)
                .Parameters.AddWithValue("@LCNo", Me.LCNo)
                .Parameters.AddWithValue("@BLNo", Me.BLNo)
                .Parameters.AddWithValue("@ContNo", Me.ContNo)
                .Parameters.AddWithValue("@SealNo", Me.SealNo)
                .Parameters.AddWithValue("@Vessel", Me.Vessel)
                .Parameters.AddWithValue("@Port1", Me.Port1)
                .Parameters.AddWithValue("@Port2", Me.Port2)
                .Parameters.AddWithValue("@Remarks", Me.Remarks)
                .Parameters.AddWithValue("@iApp", Me.iApp)
                ' The current user and this SessionID go with the record, which ties the save to
                ' the session used by DataLoad.
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .Parameters.AddWithValue("@SessionID", Me.SessionID)
                .ExecuteNonQuery()
            End With
            ' The commit runs only after ExecuteNonQuery succeeds, so the result becomes True only
            ' when the save is committed.
            myTrans.Commit()
            f = True
        Catch ex As Exception
            ' The rollback has its own Try. If Open failed, myTrans is still Nothing, and this
            ' keeps that second error from hiding the first message.
            Try : myTrans.Rollback() : Catch ex2 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Close and dispose run on success and on failure alike.
            sql.Close()
            sql.Dispose()
            SqlCmd.Dispose()
        End Try
        ' Errors are shown to the user and turned into False; no exception reaches the caller.
        Return f
    End Function

    ' Dataser Del 
    Function DataDel() As Boolean
        Dim f As Boolean = False
        Dim sql As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim SqlCmd As New SqlClient.SqlCommand

        Dim myTrans As SqlClient.SqlTransaction = Nothing
        Try
            sql.Open()
            myTrans = sql.BeginTransaction("A")
            With SqlCmd
                .Connection = sql
                .CommandTimeout = 0
                .Transaction = myTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "SI_spPackingList_Del"
                ' The delete uses whatever MRowID was last set, whether by DataGet or by the
                ' caller.
                .Parameters.AddWithValue("@MRowID", Me.MRowID)
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            f = True
        Catch ex As Exception
            Try : myTrans.Rollback() : Catch ex2 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sql.Close()
            sql.Dispose()
            SqlCmd.Dispose()
        End Try
        Return f
    End Function

    ' DataPrint 
    Sub DataPrint()
        Dim mnu As New JS_MenuRun
        With mnu
            ' MenuAllow must be set before DataPrint runs; reading MenuID from Nothing raises.
            .ReportID = MenuAllow.MenuID
            .CanPrt = MenuAllow.CanPrt
            .ModuleID = "SI"
            ' The table name is built from the same output name that Print passes on; for example,
            ' an output name of ABC gives [zABC_SI_tmpPackingList].
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_SI_tmpPackingList]"
        End With

        ' The report opens only when Print committed; on failure the user sees only the error
        ' message.
        If Print() Then MenuFR.JS_MenuFR(mnu)
    End Sub

    Private Function Print() As Boolean
        Dim f As Boolean = False
        Dim sql As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim SqlCmd As New SqlClient.SqlCommand

        Dim myTrans As SqlClient.SqlTransaction = Nothing
        Try
            sql.Open()
            myTrans = sql.BeginTransaction("A")
            With SqlCmd
                .Connection = sql
                .CommandTimeout = 0
                .Transaction = myTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                ' This runs before the report's SELECT, with the same MRowID and OutputName that
                ' name the table the SELECT reads.
                .CommandText = "CZ_rptPackingList"
                .Parameters.AddWithValue("@MRowID", Me.MRowID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With

            myTrans.Commit()
            f = True
        Catch ex As Exception
            Try : myTrans.Rollback() : Catch ex2 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sql.Close()
            sql.Dispose()
            SqlCmd.Dispose()
        End Try
        Return f
    End Function

#End Region

End Class
