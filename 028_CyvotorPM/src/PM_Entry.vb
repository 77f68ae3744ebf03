Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common

''' <summary>
''' What the production documents' screens (plans, orders, receipts, norms) do alike: their list and line
''' grids, the search, numbering, printing, the stock check of the lines, the list's colours and menus,
''' deleting a document and the check that nobody saved it meanwhile.
''' </summary>
Friend Module PM_Entry

    Friend Sub ListGrid(ByVal _Grid As JS_GridX, ByVal _GridID As String, ByVal _NoRow As String, ByVal _Exception As String)
        Dim _Col As New JS_GridCol(_GridID, _Grid)
        With _Grid
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLNoRow = _NoRow
            .SQLException = _Exception
        End With
    End Sub

    Friend Sub LineGrid(ByVal _Grid As JS_GridX, ByVal _GridID As String)
        _Grid.Dock = DockStyle.Fill
        Dim _Col As New JS_GridCol(_GridID, _Grid)
        With _Grid
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub

    ''' <summary>
    ''' The documents _SP finds in the user's branches, saved for _SessionID; Nothing when the branches
    ''' could not be saved.
    ''' </summary>
    Friend Function FindList(ByVal _SP As String, ByVal _SessionID As String, ByVal _Where1 As String, ByVal _Where2 As String) As DataTable
        With New JS_Session
            .CFID = "BranchID" : .SessionID = _SessionID : .CodeID = "%" : .iAllow = 1
            If Not .Save12 Then Return Nothing
        End With
        Return JS_fReturnDataTable(_SP, New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}, New Object() {_SessionID, _Where1, _Where2, JS_OutputName}, True)
    End Function

    ''' <summary>
    ''' Deletes the document _MRowID through _SP and its row of the list, keeping the position near it.
    ''' </summary>
    Friend Function DeleteEntry(ByVal _SP As String, ByVal _MRowID As String, ByVal _bds As BindingSource, ByVal _List As DataTable) As Boolean
        Dim _Position As Integer = _bds.Position
        If Not JS_fExecuteNonQuery(_SP, New String() {"@MRowID"}, New Object() {_MRowID}, True) Then Return False
        _bds.RemoveAt(_Position)
        _List.AcceptChanges()
        If _Position = _bds.Count Then
            _bds.Position = _Position - 1
        ElseIf _Position > 0 Then
            _bds.Position = _Position
        End If
        Return True
    End Function

    ''' <summary>
    ''' True (and said) when the document was saved by someone else since it was read (its stamp changed).
    ''' </summary>
    Friend Function IsStampChanged(ByVal _Stamp As JS_Stamp, ByVal _MRowID As String, ByVal _StampID As String) As Boolean
        _Stamp.MRowID = _MRowID
        If _Stamp.StampGet() = _StampID Then Return False
        JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
        Return True
    End Function

    ''' <summary>
    ''' The document's number: required when typed; on adding, the next automatic one of the transaction.
    ''' </summary>
    Friend Function AutoID(ByVal _Form As JS_Form, ByVal _Trans As JS_Trans, ByVal _DocumentID As JS_TextBox, ByVal _BranchID As String, ByVal _ObjectID As String, ByVal _Date As Date, Optional ByVal _iData As Byte = 1) As Boolean
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(_DocumentID, _Form.Status, "")
        If _Form.Status = 3 Then Return True
        With New JS_Automatic
            .BranchID = _BranchID : .iData = _iData : .TransID = _Form.TransID
            .ObjectID = _ObjectID : .TransDate = _Date
            If .CreateID() Then
                _DocumentID.Text = .DocumentID : _DocumentID.Tag = .AutomaticText
                Return True
            End If
        End With
        _DocumentID.Text = "" : _DocumentID.Tag = ""
        Return False
    End Function

    ''' <summary>
    ''' The number button: a saved document's number is changed through the dialog.
    ''' </summary>
    Friend Sub ChangeID(ByVal _Form As JS_Form, ByVal _MRowID As String, ByVal _DocumentID As JS_TextBox)
        With New ALL.JS_frmEntryIDChange
            .TransID = _Form.TransID : .TransName = _Form.Text : .RowID = _MRowID
            .EntryID1 = _DocumentID.Text : .EntryID2 = _DocumentID.Text
            If .ShowDialog(_Form) = Windows.Forms.DialogResult.OK Then _DocumentID.Text = .EntryID2
        End With
    End Sub

    ''' <summary>
    ''' Prints the document through its transaction's print screen (MenuCZ).
    ''' </summary>
    Friend Sub PrintEntry(ByVal _Form As JS_Form, ByVal _MRowID As String)
        Dim _DL As New ALL.AP_DocumentList
        With _DL
            .SessionID = JS_NewID()
            .RowAdd(_MRowID) : .Save()
        End With
        Dim _Print As New JS_MenuRun
        With _Print
            .ModuleID = "PM" : .MenuID = _Form.TransID : .ReportID = _Form.TransID
            .EntryID = _MRowID : .SessionID = _DL.SessionID
            .CanPrt = _Form.CanPrt
        End With
        CZ.MenuCZ.JS_PrintCZ(_Print)
    End Sub

    ''' <summary>
    ''' The stock of the items of the lines (columns _Pfx &amp; ItemID, ColorID, ItemSize).
    ''' </summary>
    Friend Sub ItemBalance(ByVal _Grid As JS_GridX, ByVal _Pfx As String, ByVal _SessionID As String)
        If _Grid.RowCount <= 0 Then Exit Sub
        Dim _List As New ALL.AP_ItemList
        With _Grid
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item(_Pfx & "ItemID", i).Value, "").Equals("") Then Continue For
                _List.InvAcctID = "" : _List.StoreID = "" : _List.LocationID = ""
                _List.ItemID = .Item(_Pfx & "ItemID", i).Value
                _List.ColorID = .Item(_Pfx & "ColorID", i).Value
                _List.ItemSize = .Item(_Pfx & "ItemSize", i).Value
                _List.InvQty = 0 : _List.VolQty = 0
                _List.RowAdd()
            Next
        End With
        With _List
            .SessionID = _SessionID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub

    ''' <summary>
    ''' A row of the list in the colour of its due state (iPMDue).
    ''' </summary>
    Friend Sub DueColor(ByVal _Grid As JS_GridX, ByVal _Row As Integer)
        With _Grid
            If .RowCount <= 0 OrElse Not .Columns.Contains("iPMDue") Then Exit Sub
            Select Case JS_fIsNull(.Item("iPMDue", _Row).Value, 0)
                Case 1 : .Rows(_Row).DefaultCellStyle.BackColor = Color.LightGreen
                Case 2 : .Rows(_Row).DefaultCellStyle.BackColor = Color.LightPink
                Case 4 : .Rows(_Row).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                Case 5 : .Rows(_Row).DefaultCellStyle.BackColor = Color.OrangeRed
                Case 8 : .Rows(_Row).DefaultCellStyle.BackColor = Color.WhiteSmoke
                Case 9 : .Rows(_Row).DefaultCellStyle.BackColor = Color.LightGray
                Case Else : .Rows(_Row).DefaultCellStyle.BackColor = Color.White
            End Select
        End With
    End Sub

    ''' <summary>
    ''' A right click on the list: on the number the document's menu (_MenuID), on the object its debts.
    ''' </summary>
    Friend Sub ListMenu(ByVal _Form As JS_Form, ByVal _Grid As JS_GridX, ByVal e As DataGridViewCellMouseEventArgs, ByVal _MenuID As String, ByVal _MRowID As String, ByVal _Date As Date)
        If _Grid.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim _Name As String = _Grid.Columns(e.ColumnIndex).Name
        If Not (_Name = "DocumentID" OrElse _Name = "ObjectID") Then Exit Sub
        Dim _Menu As New JS_MenuRun
        With _Menu
            .RowID = _MRowID
            .EntryID = _Grid.Item(_Name, e.RowIndex).Value
            .Date1 = _Date
            .Date2 = _Date
            .CanPrt = _Form.CanPrt
            .Position = Control.MousePosition
            If _Name = "DocumentID" Then
                .ModuleID = "PM" : .MenuID = _MenuID
            Else
                .ModuleID = "DM" : .MenuID = "OBJ"
            End If
        End With
        ALL.MenuAll.JS_MenuFR(_Menu)
    End Sub

End Module
