' Shows the logged-in user's reminders for one day in a tree next to a month calendar, and puts a
' bell on every visible day that has any reminder. Load checks the database connection and runs
' the login dialog, and exits the application if either fails. Only after both succeed is
' _IsLoaded set, and the calendar handlers test it before doing anything. SubShowTodoList reloads
' the tree for a date and then calls the MonthChanged handler, so the bells follow each added,
' edited or deleted reminder. Adding starts from a double-click on a day, and editing and deleting
' from the tree's context menu; each successful change reloads the selected day.
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.CNN
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports Cyvotor.ERP
Imports DevComponents.DotNetBar


Public Class TodoList
    ''' <summary>
    ''' Stays False until login succeeds, so calendar events raised while the form is being built do
    ''' not query the database.
    ''' </summary>
    Private _IsLoaded As Boolean = False

    Private Sub TodoList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Run time, as the main client's and the config tool's main forms set it: the shared controls (the login's
        ' branch list) load their data only then.
        JS_IsDesignMode = False
        Cyvotor.Libs.Data.JS_sConnectString("")
        ' A failed test has already shown its error message, so the application just quits.
        If TestConnect() = False Then
            Application.Exit()
            Exit Sub
        End If
        Dim _frmLogin = New AP_frmLogin 'Phần đăng nhập
        _frmLogin.ShowInTaskbar = True
        If _frmLogin.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
            Application.Exit()
            Exit Sub
        Else
            ' Adds the "Lines2" and "Lines3" styles before any data is bound. The node-created
            ' handlers look these styles up by name, so they must exist by then.
            TreeCreate()
            _IsLoaded = True
            Me.CloseButton = False
        End If
    End Sub
    Private Sub TodoList_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Top = 0
        ' Docks the form against the right edge of the working area, at full working-area height.
        Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width
        Me.Height = My.Computer.Screen.WorkingArea.Height


        ' The first list and bell load happens here rather than in Load, after _IsLoaded is
        ' already True.
        Call SubShowTodoList(Today)

    End Sub

    Private Sub TreeCreate()
        Dim es As New DevComponents.DotNetBar.ElementStyle
        es = New DevComponents.DotNetBar.ElementStyle
        es.TextColor = System.Drawing.Color.SteelBlue
        es.Name = "Lines2"
        Me.tvTodoList.Styles.Add(es)
        es = New DevComponents.DotNetBar.ElementStyle
        es.TextColor = System.Drawing.Color.Maroon
        es.Name = "Lines3"
        Me.tvTodoList.Styles.Add(es)

        ' If this raises MonthChanged, the handler returns early because _IsLoaded is still False;
        ' bells are drawn later through SubShowTodoList.
        Me.MonthCalendarAdv1.DisplayMonth = Today
        Me.MonthCalendarAdv1.SelectedDate = Today


    End Sub

    Private Sub SubShowTodoList(ByVal _Date As Date)

        ' DATEDIFF(DAY, ...) = 0 matches reminders at any time on the given day. The user ID has
        ' its single quotes doubled before it is embedded in the SQL.
        Dim _strSQL As String = "SELECT [Subject], Memo, ToDoDate, ToDoID, S.CodeName AS TodoName, RowID " & _
                                "FROM UT_tblToDoList T " & _
                                "LEFT JOIN dbo.AP_ftSystemList('TodoID') S " & _
                                "ON T.ToDoID=S.CodeID " & _
                                "WHERE (DATEDIFF(DAY,T.ToDoDate," & Cyvotor.Libs.Funs.JS_fCDate(_Date) & ")=0) " & _
                               "AND (T.CreatorID='" & Replace(Cyvotor.Libs.Common.JS_UserID, "'", "''") & "')"
        Dim _dtSource As New DataTable
        _dtSource = Cyvotor.Libs.Data.JS_fReturnDataTable(_strSQL, False)
        Me.tvTodoList.TileSize = New Drawing.Size(200, 48)
        Me.tvTodoList.GroupingMembers = "TodoName"
        Me.tvTodoList.DisplayMembers = "Subject,Memo,ToDoDate"
        ' RowID becomes tvTodoList.SelectedValue, which the edit and delete menu items pass on.
        Me.tvTodoList.ValueMember = "RowID"
        Me.tvTodoList.DataSource = _dtSource
        ' Refreshes the bells after each reload, so a day whose last reminder was deleted loses
        ' its bell.
        Call MonthCalendarAdv1_MonthChanged(MonthCalendarAdv1, New EventArgs)

    End Sub

    Private Sub MonthCalendarAdv1_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCalendarAdv1.ItemClick
        ' Only a day cell or the calendar's today button reloads the list; the navigation buttons
        ' and the month and year labels are ignored.
        If TypeOf (sender) Is DevComponents.Editors.DateTimeAdv.DayLabel OrElse sender.Name = "sysTodayButton" Then
            SubShowTodoList(Me.MonthCalendarAdv1.SelectedDate)
        End If
    End Sub

    Private Sub MonthCalendarAdv1_ItemDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MonthCalendarAdv1.ItemDoubleClick
        If TypeOf (sender) Is DevComponents.Editors.DateTimeAdv.DayLabel Then
            Dim frm As New AP_frmTodoList
            With frm
                .CanAdd = True
                .Status = 2
                ' The dialog is given the double-clicked day, which is not necessarily the
                ' calendar's selected date.
                .SelectedDate = sender.Date
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Reloads the selected date, which is the same day when the double-click also
                    ' selected it.
                    SubShowTodoList(Me.MonthCalendarAdv1.SelectedDate)
                End If
            End With
        End If
    End Sub

    Private Sub MonthCalendarAdv1_ItemTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCalendarAdv1.ItemTextChanged
        If _IsLoaded = False Then Exit Sub
        Dim _byteMon As Byte
        Dim _intYear As Integer
        Dim _Name As Object = sender.Name
        ' Only edits to the month or year label move the view.
        If Not _Name = "monthLabel" AndAlso Not _Name = "yearLabel" Then Exit Sub

        Dim _strMon As String = Me.MonthCalendarAdv1.GetItem("monthLabel").Text
        ' The label text is matched against English month names, and any other text, "December"
        ' included, falls to 12. For example, "March" gives 3, so the view moves to the first of
        ' March in the labelled year.
        Select Case _strMon
            Case "January"
                _byteMon = 1
            Case "February"
                _byteMon = 2
            Case "March"
                _byteMon = 3
            Case "April"
                _byteMon = 4
            Case "May"
                _byteMon = 5
            Case "June"
                _byteMon = 6
            Case "July"
                _byteMon = 7
            Case "August"
                _byteMon = 8
            Case "September"
                _byteMon = 9
            Case "October"
                _byteMon = 10
            Case "November"
                _byteMon = 11
            Case Else
                _byteMon = 12
        End Select
        ' A year label that is not numeric falls back to the current year.
        If IsNumeric(Me.MonthCalendarAdv1.GetItem("yearLabel").Text) Then
            _intYear = Me.MonthCalendarAdv1.GetItem("yearLabel").Text
        Else
            _intYear = Today.Year
        End If
        Me.MonthCalendarAdv1.DisplayMonth = New DateTime(_intYear, _byteMon, 1)

    End Sub

    Private Sub MonthCalendarAdv1_MonthChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCalendarAdv1.MonthChanged
        If _IsLoaded = False Then Exit Sub
        Dim _dtFrom, _dtTo As DateTime
        With MonthCalendarAdv1.DisplayMonth
            _dtFrom = New DateTime(.Year, .Month, 1)
            _dtTo = New DateTime(.Year, .Month, Date.DaysInMonth(.Year, .Month))
        End With
        ' Bells are cleared on every day shown before the current reminder dates are marked again.
        For d As Integer = -7 To (_dtTo - _dtFrom).Days + 14
            Dim _clearDay As DevComponents.Editors.DateTimeAdv.DayLabel = MonthCalendarAdv1.GetDay(_dtFrom.AddDays(d))
            ' Dates that have no day label come back as Nothing and are skipped.
            If Not _clearDay Is Nothing Then
                _clearDay.Image = Nothing
                _clearDay.Tooltip = ""
            End If
        Next
        ' Fetches every reminder date of the user, not just this month's. The GetDay check below
        ' keeps only the dates that have a label.
        Dim _strSQL As String = "SELECT DISTINCT ToDoDate " & _
                                "FROM UT_tblToDoList T " & _
                                "WHERE (T.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"

        Dim _dtSource As New DataTable
        _dtSource = Cyvotor.Libs.Data.JS_fReturnDataTable(_strSQL, False)
        If _dtSource.Rows.Count > 0 Then
            For i As Integer = 0 To _dtSource.Rows.Count - 1
                Dim _date As Date = _dtSource.Rows(i).Item("ToDoDate")
                Dim _labelDay As DevComponents.Editors.DateTimeAdv.DayLabel
                _labelDay = MonthCalendarAdv1.GetDay(_date)
                If Not _labelDay Is Nothing Then
                    _labelDay.Image = My.Resources.Bell
                    _labelDay.ImageAlign = DevComponents.Editors.DateTimeAdv.eLabelPartAlignment.MiddleRight
                    _labelDay.TextAlign = DevComponents.Editors.DateTimeAdv.eLabelPartAlignment.MiddleLeft
                    _labelDay.Tooltip = "Click để xem danh sách các nhắc việc"
                End If
            Next
        End If

    End Sub

    Private Sub tvTodoList_DataNodeCreated(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.Controls.DataNodeEventArgs) Handles tvTodoList.DataNodeCreated
        e.Node.Cells(1).StyleNormal = tvTodoList.Styles("Lines2")
        e.Node.Cells(2).StyleNormal = tvTodoList.Styles("Lines3")
        e.Node.ContextMenu = mnuTreeItem
    End Sub

    Private Sub tvTodoList_GroupNodeCreated(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.Controls.DataNodeEventArgs) Handles tvTodoList.GroupNodeCreated
        e.Node.Style = ElementStyle1
    End Sub

    Private Sub tvTodoList_NodeDoubleClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvTodoList.NodeDoubleClick
        ' Shows the memo as the message text, with the subject as the title.
        MsgBox(e.Node.Cells(1).Text, , e.Node.Cells(0).Text)
    End Sub

    Private Sub mnuNodeEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNodeEdit.Click
        Dim frm As New AP_frmTodoList
        With frm
            .CanEdit = True
            .Status = 3
            ' SelectedValue is the RowID column, because it is bound as ValueMember.
            .RowID = tvTodoList.SelectedValue
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                SubShowTodoList(Me.MonthCalendarAdv1.SelectedDate)
            End If
        End With
    End Sub

    Private Sub mnuNodeDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNodeDel.Click
        Dim _pParameter(0) As SqlParameter
        Dim _strStore As String = "UT_spToDoList_Del"

        _pParameter(0) = New SqlParameter
        _pParameter(0).ParameterName = "@RowID"
        _pParameter(0).Value = tvTodoList.SelectedValue
        ' The list is reloaded only when the delete procedure reports success.
        If JS_fExecuteNonQuery(_strStore, _pParameter, True) Then
            SubShowTodoList(Me.MonthCalendarAdv1.SelectedDate)
        End If
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The close box is hidden after login, so this button is how the form is closed.
        Me.Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Opens a fresh connection with AP_Code.CNN only to prove the server is reachable. The Finally
    ''' block closes and disposes it whatever the outcome. If opening fails, it shows an error
    ''' naming JS_SQLServer and returns False.
    ''' </summary>
    Private Function TestConnect() As Boolean
        Dim _Connection As New SqlConnection(AP_Code.CNN)
        Try
            If _Connection.State <> ConnectionState.Open Then
                _Connection.Open()
                Return True
            End If
        Catch ex As Exception
            JS_sErrShow("Không kế nối được với Server: " & JS_SQLServer & vbCr & _
                        " Hệ thống không thể tiếp tục", "Thông báo lỗi ...")
            Return False
        Finally
            If _Connection.State = ConnectionState.Open Then _Connection.Close()
            _Connection.Dispose()
        End Try
    End Function


End Class
