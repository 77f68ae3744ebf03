''' <summary>
''' Shared helpers for DataTable rows, message and wait UI, audit and password writes, grid header
''' localisation and yearly calendar generation. The row helpers change the passed table in place:
''' JS_sDataAddRow and JS_sDataRow fill defaults by column type, and the JS_sDel* routines
''' repeatedly rescan and remove rows. The UI helpers find AP_frmMain or AP_frmMenu in
''' Application.OpenForms and call their late-bound Wait or Msg members, doing nothing when the form
''' is not open. Database work goes through stored procedures or adapters, each opening and closing
''' its own connection where it builds one.
''' </summary>
Public Module Subs
    Public Sub JS_sDataAddRow(ByRef _dt As DataTable)

        ' Builds a row with a default for every column and appends it. GUID columns and string
        ' columns whose name matches *RowID* get JS_NewID(), other strings get "", Date/DateTime
        ' columns get today at midnight, and every other type gets 0, which a Boolean column would
        ' store as False.
        Dim _dr As DataRow = _dt.NewRow
        For _Col As Integer = 0 To _dt.Columns.Count - 1
            'Init data for new row
            Select Case _dt.Columns(_Col).DataType.Name.ToUpper
                Case "GUID".ToUpper
                    _dr.Item(_Col) = JS_NewID()
                Case "String".ToUpper
                    If _dt.Columns(_Col).ColumnName Like "*RowID*" Then
                        _dr.Item(_Col) = JS_NewID()
                    Else
                        _dr.Item(_Col) = ""
                    End If
                Case "Date".ToUpper, "DATETime".ToUpper
                    _dr.Item(_Col) = New Date(Today.Year, Today.Month, Today.Day)
                Case Else
                    _dr.Item(_Col) = 0
            End Select
        Next
        _dt.Rows.Add(_dr)
    End Sub
    ''' <summary>
    ''' Same defaults as JS_sDataAddRow, but dates get Now, including the time, and the row is not
    ''' added to its table.
    ''' </summary>
    Public Sub JS_sDataRow(ByRef _dr As DataRow)

        For _Col As Integer = 0 To _dr.Table.Columns.Count - 1
            'Init data for new row
            Select Case _dr.Table.Columns(_Col).DataType.Name.ToUpper
                Case "GUID".ToUpper
                    _dr.Item(_Col) = JS_NewID()
                Case "String".ToUpper
                    If _dr.Table.Columns(_Col).ColumnName Like "*RowID*" Then
                        _dr.Item(_Col) = JS_NewID()
                    Else
                        _dr.Item(_Col) = ""
                    End If
                Case "Date".ToUpper, "DATETime".ToUpper
                    _dr.Item(_Col) = Now
                Case Else
                    _dr.Item(_Col) = 0
            End Select
            'Tu tang so thu tu
            If _dr.Table.Columns(_Col).ColumnName = "iRow" Then
                _dr.Item(_Col) = _dr.Table.Rows.Count + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Gives every row a fresh JS_NewID() in the named column, so rows copied from elsewhere stop
    ''' sharing key values with their source.
    ''' </summary>
    Public Sub JS_sDataCopy(ByRef _dt As DataTable, ByVal _RowID As String)

        For I = 0 To _dt.Rows.Count - 1
            _dt.Rows.Item(I).Item(_RowID) = JS_NewID()
        Next
    End Sub
    Public Sub JS_sDelNone(ByVal _Data As DataTable, ByVal _Col As String)

        ' Any error, such as an unknown column name, jumps to Err_ and ends the sub silently,
        ' leaving whatever rows were already removed gone.
        On Error GoTo Err_

        ' Each pass scans from row 0 and stops after one RemoveAt, because removal shifts the
        ' later indices. The While ends once a full pass removes nothing, and at once for an empty
        ' table.
        _Data.AcceptChanges()
        Dim Bln_Exi As Boolean = False
        While Bln_Exi = False
            If _Data.Rows.Count <= 0 Then Bln_Exi = True
            For I = 0 To _Data.Rows.Count - 1
                If I < _Data.Rows.Count - 1 Then
                    If JS_fIsNull(_Data.Rows.Item(I).Item(_Col), "").Equals("") = True Then
                        _Data.Rows.RemoveAt(I)
                        _Data.AcceptChanges()
                        Bln_Exi = False
                        Exit For
                    End If
                End If
                Bln_Exi = True
            Next
        End While
Err_:
    End Sub
    Public Sub JS_sDelZero(ByVal _Data As DataTable, ByVal _Col As String)

        On Error GoTo Err_

        ' Removes rows whose column equals 0, one per pass, rescanning from the start after each
        ' removal. An error ends the sub at Err_.
        _Data.AcceptChanges()
        Dim Bln_Exi As Boolean = False
        While Bln_Exi = False
            If _Data.Rows.Count <= 0 Then Bln_Exi = True
            For I = 0 To _Data.Rows.Count - 1
                If _Data.Rows.Item(I).Item(_Col) = 0 Then
                    _Data.Rows.RemoveAt(I)
                    _Data.AcceptChanges()
                    Bln_Exi = False
                    Exit For
                End If
                Bln_Exi = True
            Next
        End While
Err_:
    End Sub
    Public Sub JS_sDelNull(ByVal _Data As DataTable, ByVal _Col As String)

        On Error GoTo Err_

        ' Removes rows whose value JS_fIsNull maps to "", one per pass until a pass finds none.
        _Data.AcceptChanges()
        Dim Bln_Exi As Boolean = False
        While Bln_Exi = False
            If _Data.Rows.Count <= 0 Then Bln_Exi = True
            For I = 0 To _Data.Rows.Count - 1
                If JS_fIsNull(_Data.Rows.Item(I).Item(_Col), "").Equals("") = True Then
                    _Data.Rows.RemoveAt(I)
                    _Data.AcceptChanges()
                    Bln_Exi = False
                    Exit For
                End If
                Bln_Exi = True
            Next
        End While
Err_:
    End Sub
    ''' <summary>
    ''' Run by the constructors of the classes that read the database (JS_Regedit, JS_Session,
    ''' JS_SetAccount): the connection is taken from the local store when none is set yet.
    ''' </summary>
    Public Sub JS_SubNewInit()
        If CNN.JS_CNS.Equals("") Then Data.JS_sConnectString("")
    End Sub
    ''' <summary>
    ''' Shows the message modally and disposes the form once the dialog closes.
    ''' </summary>
    Public Sub JS_sErrShow(ByVal _Msg As String, Optional ByVal _Title As String = "Thông báo lỗi ...")

        Dim JS_frmErrShow As New JS_frmErrShow
        With JS_frmErrShow
            .Title = _Title
            .Msg = _Msg
            .ShowDialog()
        End With
        JS_frmErrShow.Dispose()
    End Sub
    Public Sub JS_sAuditLog(ByVal _MenuID As String, ByVal _Action As String, ByVal _EntryID As String, Optional ByVal _Value As Decimal = 0)

        ' Parameter names and values are parallel arrays: index i of Prs_Name pairs with index i
        ' of Prs_Value. The workstation and user are taken from the shared JS_ComputerName and
        ' JS_UserID.
        Dim Prs_Name(5) As String
        Dim Prs_Value(5) As Object

        Prs_Name(0) = "@MenuID"
        Prs_Name(1) = "@WorkStation"
        Prs_Name(2) = "@UserID"
        Prs_Name(3) = "@ActionID"
        Prs_Name(4) = "@EntryID"
        Prs_Name(5) = "@EntryValue"

        Prs_Value(0) = _MenuID
        Prs_Value(1) = JS_ComputerName
        Prs_Value(2) = JS_UserID
        Prs_Value(3) = _Action
        Prs_Value(4) = _EntryID
        Prs_Value(5) = _Value
        JS_fExecuteNonQuery("UT_spAuditLog_Save", Prs_Name, Prs_Value, True)
    End Sub
    ''' <summary>
    ''' Walks GrpBox.Controls, recursing into plain containers, and touches only controls whose
    ''' LockedEdit is True. The listed composite controls have children of their own but are toggled
    ''' as a whole rather than entered. Members are late-bound through Object.
    ''' </summary>
    Public Sub JS_sEditLock(ByRef GrpBox As Object, ByVal LockEdit As Boolean)
        ' Khai báo 
        If GrpBox Is Nothing Then Exit Sub
        Dim Ctrl As Object
        For Each Ctrl In GrpBox.Controls
            If Ctrl.HasChildren Then
                If TypeOf (Ctrl) Is JS_NumericUpDown Or TypeOf (Ctrl) Is JS_Date Or TypeOf (Ctrl) Is JS_Button Or TypeOf (Ctrl) Is JS_Combo Or TypeOf (Ctrl) Is JS_ComboEx Then
                    If Ctrl.LockedEdit = True Then Ctrl.Enabled = Not LockEdit
                ElseIf TypeOf (Ctrl) Is JS_Grid Then
                    ' A locked grid becomes read-only and refuses deletes. Adding rows is switched
                    ' off whether locking or unlocking.
                    If Ctrl.LockedEdit = True Then
                        Ctrl.ReadOnly = LockEdit
                        Ctrl.AllowUserToDeleteRows = Not LockEdit
                        Ctrl.AllowUserToAddRows = False
                    End If
                Else
                    JS_sEditLock(Ctrl, LockEdit)
                End If
            Else
                ' Nhom 1
                If TypeOf (Ctrl) Is JS_TextBox Or TypeOf (Ctrl) Is JS_Combo Or TypeOf (Ctrl) Is JS_CheckBox Or TypeOf (Ctrl) Is JS_RadioButton Or TypeOf (Ctrl) Is JS_Button Or TypeOf (Ctrl) Is JS_NumericUpDown Then
                    If Ctrl.LockedEdit = True Then Ctrl.Enabled = Not LockEdit
                End If
            End If
        Next
    End Sub
    Public Sub JS_sUserPassSave(ByVal _UserID As String, ByVal _Pass As String)

        ' A new four-digit salt is made on every save. The password is encoded with it, and both
        ' the encoded text and the salt are stored, so the salt is needed again to check a
        ' password later.
        Dim JS_Salt As String = JS_fSaltNumber(1000, 9999).ToString()
        Dim JS_Encr As New JS_Encryp(JS_Salt)
        Dim JS_TextEnCode As String = JS_Encr.Encode(_Pass)

        Dim JS_CodeCNN As New JS_Code("YOUR_CONNECTION_KEY")
        Dim JS_Cnn = New SqlClient.SqlConnection(JS_CodeCNN.CNN)
        Dim cmd As New SqlClient.SqlCommand
        Dim GrfTran As SqlClient.SqlTransaction = Nothing
        Try
            JS_Cnn.Open()
            ' The stored-procedure call runs inside a transaction committed only after
            ' ExecuteNonQuery succeeds.
            GrfTran = JS_Cnn.BeginTransaction("A")
            With cmd
                .Connection = JS_Cnn
                .CommandTimeout = 0
                .Transaction = GrfTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure 'Sp
                .CommandText = "AP_spUserList_Pass"
                .Parameters.AddWithValue("@UserID", _UserID)
                .Parameters.AddWithValue("@UserPass", JS_TextEnCode)
                .Parameters.AddWithValue("@UserSalt", JS_Salt)
                .ExecuteNonQuery()
            End With
            GrfTran.Commit()
        Catch ex As Exception
            ' If Open failed, GrfTran is still Nothing and Rollback throws. The inner Try swallows
            ' that so the original message is still shown.
            Try
                GrfTran.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message)
            ' Exit Sub still runs the Finally block, so the connection and command are released on
            ' failure too.
            Exit Sub
        Finally
            JS_Cnn.Close()
            JS_Cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Four random bytes form a UInt32 that is reduced modulo the inclusive range. For (1000, 9999)
    ''' the range is 9000, so the result is 1000 plus 0..8999, that is 1000..9999.
    ''' </summary>
    Private Function JS_fSaltNumber(ByVal _Min As Integer, ByVal _Max As Integer) As Integer
        Dim _Bytes(3) As Byte
        Using _Rng As New System.Security.Cryptography.RNGCryptoServiceProvider
            _Rng.GetBytes(_Bytes)
        End Using
        Dim _Range As UInteger = CUInt(_Max - _Min + 1)
        Return _Min + CInt(BitConverter.ToUInt32(_Bytes, 0) Mod _Range)
    End Function
    Public Sub JS_sErrorList(ByVal _Data As Object, Optional ByVal _Msg As String = "")
        Dim JS_frmErrorList As New JS_frmErrorList
        With JS_frmErrorList
            .Msg = _Msg
            .Data = _Data
            ' The dialog's owner is AP_frmMain when it is open.
            .ShowDialog(System.Windows.Forms.Application.OpenForms("AP_frmMain"))
        End With
    End Sub
    Public Sub JS_sWait(ByVal _IsShow As Boolean, ByVal _StatusText As String)

        ' DoEvents before and after the late-bound Wait call lets pending paints run, so the
        ' status text appears even during long synchronous work.
        System.Windows.Forms.Application.DoEvents()
        Dim AP_MainForm As Object = System.Windows.Forms.Application.OpenForms("AP_frmMain")
        If AP_MainForm Is Nothing Then Exit Sub
        With AP_MainForm
            .Wait(_IsShow, _StatusText)
            System.Windows.Forms.Application.DoEvents()
        End With
    End Sub
    Public Sub JS_sMsg(ByVal _Msg As String)

        System.Windows.Forms.Application.DoEvents()
        Dim AP_MenuForm As Object = System.Windows.Forms.Application.OpenForms("AP_frmMenu")
        If AP_MenuForm IsNot Nothing Then
            With AP_MenuForm
                .Msg(_Msg)
                System.Windows.Forms.Application.DoEvents()
            End With
        End If
    End Sub
    Public Sub JS_sShowAlert(ByVal _Msg As String, Optional ByVal _Title As String = "Thông báo")
        ' A worker thread's alert (a stock cost run's error) is made and shown by the main form's
        ' thread, whose message loop runs it.
        If Common.AP_MainForm IsNot Nothing AndAlso Common.AP_MainForm.InvokeRequired Then Common.AP_MainForm.Invoke(New Action(Of String, String)(AddressOf JS_sShowAlert), _Msg, _Title) : Return

        Dim JS_frmAlert As New JS_frmAlert
        ' Places the alert at the bottom-right of the working area of the screen showing the main
        ' form, 30 pixels above the bottom edge.
        Dim MaxSizeToUse As System.Drawing.Rectangle = System.Windows.Forms.Screen.GetWorkingArea(Common.AP_MainForm)
        With JS_frmAlert
            With JS_frmAlert
                .Location = New Point(MaxSizeToUse.Right - .Width, MaxSizeToUse.Bottom - .Height - 30)
            End With
            .AutoClose = True
            .AutoCloseTimeOut = 5
            .AlertAnimation = DevComponents.DotNetBar.eAlertAnimation.BottomToTop
            .AlertAnimationDuration = 300
            .Title = _Title
            .Msg = _Msg
            .Show(False)
        End With
    End Sub
    Public Sub JS_sDictionary(ByVal _dgv As JS_Grid)

        ' Dictionary rows are matched to grid columns by the grid column's Name. Rows whose
        ' ColumnID starts with CYVOTOR are excluded.
        Dim Prs_Query As String = "SELECT * FROM dbo.AP_tblDictionary WHERE (ColumnID NOT LIKE 'CYVOTOR%')"
        Dim dt As New DataTable
        dt = JS_fReturnDataTable(Prs_Query)

        Dim pk_Key(0) As DataColumn
        pk_Key(0) = New DataColumn
        pk_Key(0) = dt.Columns.Item(0)
        ' Making the first column the primary key is what lets Rows.Find look up a row by column
        ' name. Grid columns with no dictionary row are left as they are.
        dt.PrimaryKey = pk_Key

        Dim dr As DataRow
        For i As Integer = 0 To _dgv.Columns.Count - 1

            dr = dt.Rows.Find(_dgv.Columns(i).Name)
            If dr Is Nothing Then
                Continue For
            Else
                ' With JS_Lang "EG", the header uses ColumnNameEG, falling back through JS_fIsNull
                ' to ColumnNameVN. Any other language uses ColumnNameVN.
                _dgv.Columns(i).HeaderText = IIf(Common.JS_Lang.Equals("EG"), JS_fIsNull(dr("ColumnNameEG"), dr("ColumnNameVN")), dr("ColumnNameVN"))
                ' iDataType 3 gets two-decimal number format and 2 gets short-date format, both
                ' right-aligned. Other types keep the grid's own style.
                Select Case dr("iDataType")
                    Case 3 'Số thép
                        _dgv.Columns(i).DefaultCellStyle.Format = "N2"
                        _dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case 2 'Ngày tháng
                        _dgv.Columns(i).DefaultCellStyle.Format = "d"
                        _dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case 1 'Chữ
                    Case Else

                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds AP_tblDateList for one year: the year's rows are deleted, one row per day is built
    ''' in memory, and the new rows are inserted through the adapter's generated InsertCommand.
    ''' </summary>
    Public Sub JS_sCeateCalendar(ByVal iYear As Integer)

        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        If cnn.State <> ConnectionState.Open Then cnn.Open()

        Dim Adp As New SqlClient.SqlDataAdapter
        Dim cmd As New SqlClient.SqlCommand
        Dim Dts As New DataTable

        Dim FromDate As New DateTime(iYear, 1, 1)
        Dim ToDate As New DateTime(iYear, 12, 31)

        Dim CurDate As DateTime
        Dim CurW, DayW As Integer
        Dim SqlStr As String

        '//Khoi tao
        CurDate = FromDate
        SqlStr = "DELETE FROM AP_tblDateList WHERE (YearID=@YearID)"
        JS_fExecuteNonQuery(SqlStr, {"@YearID"}, {iYear})

        SqlStr = "SELECT * FROM AP_tblDateList WHERE (YearID=" & iYear & ")"
        Adp.SelectCommand = New SqlClient.SqlCommand(SqlStr, cnn)
        ' The insert command is generated from the SELECT, so the in-memory rows need the table's
        ' columns. Dts is loaded from the same query and then emptied so only new rows remain.
        Adp.InsertCommand = New SqlClient.SqlCommandBuilder(Adp).GetInsertCommand()
        Dts = JS_fReturnDataTable(SqlStr)
        Dts.Rows.Clear()

        '//Đoạn 1 Tự động tính
        DayW = Microsoft.VisualBasic.Weekday(FromDate) 'Theo Thu (VN:1, US:2)
        '//Day: Dien vao cho du tuan đầu tiên 
        While DayW <= 7
            Dim Dr_New As DataRow = Dts.NewRow
            ' DateID is year, two-digit month and two-digit day. Month 3, day 7 gives the year
            ' followed by "0307".
            Dr_New("DateID") = iYear.ToString() & IIf(CurDate.Month < 10, Strings.StrDup(1, "0") & CurDate.Month.ToString, CurDate.Month.ToString) & IIf(CurDate.Day < 10, Strings.StrDup(1, "0") & CurDate.Day.ToString, CurDate.Day.ToString)
            Dr_New("WeekID") = "W" & iYear.ToString() & "/01"
            Dr_New("PeriodID") = iYear.ToString() & "/01"
            Dr_New("QuarterID") = "Q" & iYear.ToString() & "/01"
            Dr_New("YearID") = iYear.ToString()
            Dr_New("Date") = CurDate
            CurDate = CurDate.AddDays(1)
            DayW += 1
            Dts.Rows.Add(Dr_New)
        End While

        '//Dem ngay Thoi
        CurW = 2 : DayW = 0
        While CurDate <= ToDate
            Dim Dr_New As DataRow = Dts.NewRow
            Dr_New("DateID") = iYear.ToString() & IIf(CurDate.Month < 10, Strings.StrDup(1, "0") & CurDate.Month.ToString, CurDate.Month.ToString) & IIf(CurDate.Day < 10, Strings.StrDup(1, "0") & CurDate.Day.ToString, CurDate.Day.ToString)
            Dr_New("WeekID") = "W" & iYear.ToString() & "/" & IIf(CurW < 10, Strings.StrDup(1, "0") & CurW.ToString, CurW.ToString)
            Dr_New("PeriodID") = iYear.ToString() & "/" & IIf(CurDate.Month < 10, Strings.StrDup(1, "0") & CurDate.Month.ToString, CurDate.Month.ToString)
            ' (Month + 2) \ 3 gives the quarter. Month 5 gives 7 \ 3 = 2, which is written as /02.
            Dr_New("QuarterID") = "Q" & iYear.ToString() & "/0" & ((CurDate.Month + 2) \ 3)
            Dr_New("YearID") = iYear.ToString()
            Dr_New("Date") = CurDate
            CurDate = CurDate.AddDays(1)
            DayW += 1
            ' Week numbers continue from 2. DayW counts days after the first partial week, so days
            ' 1 to 7 fall in week 02, and after seven days DayW = 7 moves the week to 03.
            CurW = (DayW \ 7) + 2 'So tuan
            Dts.Rows.Add(Dr_New)
        End While

        Try
            Dim k = Adp.InsertCommand
            k = Nothing
            ' The rows were cleared before any adapter fill, so only the Added set holds rows.
            ' These are inserted in one Update, and any error is shown in a message box before the
            ' connection is closed.
            Dim Dtm = Dts.GetChanges(DataRowState.Deleted)
            If Dtm Is Nothing = False Then Adp.Update(Dtm)
            Dtm = Dts.GetChanges(DataRowState.Added)
            If Dtm Is Nothing = False Then Adp.Update(Dtm)
        Catch ex As Exception
            JS_fMsgBox(ex.Message, MsgBoxStyle.OkOnly, JS_Enum.JS_MsgImage.Warning, JS_Enum.JS_MsgButton.OKOnly)
        Finally
            cnn.Close()
            cnn.Dispose()
        End Try
    End Sub
End Module
