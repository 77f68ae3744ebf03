Imports Braincase.GanttChart
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs

''' <summary>
''' The production schedule's grid and tasks: the lines of PM_spSchedulePMF grouped by order (1), stage
''' (2), object (3), sales order (4) or store (5), each group a task holding its products.
''' </summary>
Partial Public Class PM_frmSchedulePMF
    Inherits JS_Form

    ''' <summary>
    ''' The grid only shows loaded lines: read-only, no added or deleted rows, a summary bar but no
    ''' search bar, and mnuContext attached so its items act on the current row.
    ''' </summary>
    Private Sub Grid()
        Dim _Col As New JS_GridCol(MenuID, dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
            .Menu(mnuContext)
        End With
    End Sub

    ''' <summary>
    ''' One task for each value of _KeyCol, spanning its lines' dates, with the lines below it.
    ''' </summary>
    Private Sub TaskMasterBy(ByVal _KeyCol As String)
        ' The grid gets the whole table on each redraw, so it lists every line whatever grouping
        ' is chosen.
        dgvDetail.DataSource = _Data
        ' Keys are strings with null turned into "", so null keys share one "" group; Distinct
        ' keeps first-seen order, e.g. PMID values A, A, null, B give groups A, "" and B.
        Dim _Keys = (From r In _Data.AsEnumerable() Select CStr(JS_fIsNull(r(_KeyCol), ""))).Distinct().ToList()
        For Each _Key As String In _Keys
            Dim _Rows = (From r In _Data.AsEnumerable() Where CStr(JS_fIsNull(r(_KeyCol), "")) = _Key).ToList()
            Dim _Task As New Task With {.Name = _Key}
            _ScheduleTask.CreateTask(_Task, _Rows.Min(Function(r) r.Field(Of Date)("Date1")), _Rows.Max(Function(r) r.Field(Of Date)("Date2")), 0, Nothing)
            TaskDetail(_Key, _Task)
        Next
    End Sub

    Private Sub TaskDetailBy(ByVal _Rows As IEnumerable(Of DataRow), ByVal _TaskP As Task)
        For Each r As DataRow In _Rows
            ' Each line becomes a child named by FItemID and labelled "item - name"; null TransID,
            ' MRowID or RowID become "", but FItemID goes to CStr as read.
            Dim _Task As New Task With {.Name = CStr(r("FItemID")), .Text = r("FItemID") & " - " & JS_fIsNull(r("ItemName"), ""), _
                                        .TransID = CStr(JS_fIsNull(r("TransID"), "")), .MRowID = CStr(JS_fIsNull(r("MRowID"), "")), .RowID = CStr(JS_fIsNull(r("RowID"), ""))}
            ' Completed falls back to 0 when null.
            _ScheduleTask.CreateTask(_Task, r("Date1"), r("Date2"), JS_fIsNull(r("Completed"), 0), _TaskP)
        Next
    End Sub

    ''' <summary>
    ''' Option 1, also TaskMaster's fallback for any other value, groups by PMID.
    ''' </summary>
    Private Sub TaskMaster1()
        TaskMasterBy("PMID")
    End Sub

    Private Sub TaskMaster2()
        TaskMasterBy("StageID")
    End Sub

    Private Sub TaskMaster3()
        TaskMasterBy("ObjectID")
    End Sub

    Private Sub TaskMaster4()
        TaskMasterBy("SOID")
    End Sub

    Private Sub TaskMaster5()
        TaskMasterBy("StoreID")
    End Sub

    ''' <summary>
    ''' The key test goes through an IdFilter holding _ID, whose method is the Where predicate.
    ''' </summary>
    Private Sub TaskDetail1(ByVal _ID As String, ByVal _TaskP As Task)
        Dim _Filter As New IdFilter With {.Id = _ID}
        TaskDetailBy(_Data.AsEnumerable().Where(AddressOf _Filter.MatchesPMID), _TaskP)
    End Sub

    Private Sub TaskDetail2(ByVal _ID As String, ByVal _TaskP As Task)
        ' Uses the same null-to-"" string form as TaskMasterBy, so lines without a StageID land in
        ' the "" group.
        TaskDetailBy(_Data.AsEnumerable().Where(Function(r) CStr(JS_fIsNull(r("StageID"), "")) = _ID), _TaskP)
    End Sub

    Private Sub TaskDetail3(ByVal _ID As String, ByVal _TaskP As Task)
        TaskDetailBy(_Data.AsEnumerable().Where(Function(r) CStr(JS_fIsNull(r("ObjectID"), "")) = _ID), _TaskP)
    End Sub

    Private Sub TaskDetail4(ByVal _ID As String, ByVal _TaskP As Task)
        TaskDetailBy(_Data.AsEnumerable().Where(Function(r) CStr(JS_fIsNull(r("SOID"), "")) = _ID), _TaskP)
    End Sub

    Private Sub TaskDetail5(ByVal _ID As String, ByVal _TaskP As Task)
        Dim _Filter As New IdFilter With {.Id = _ID}
        TaskDetailBy(_Data.AsEnumerable().Where(AddressOf _Filter.MatchesStoreID), _TaskP)
    End Sub

    ''' <summary>
    ''' A grouping option redraws the chart from the lines already read.
    ''' </summary>
    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click, opt4.Click, opt5.Click
        ' The option is stored first because TaskMaster and TaskDetail both read pnlOption.Value.
        ' With no rows only the option changes, and the next load uses it.
        pnlOption.Value = sender.Value
        If _Data.Rows.Count > 0 Then TaskMaster()
    End Sub

    ''' <summary>
    ''' Both open the order of the current line, where its schedule (the lines' dates) is kept.
    ''' </summary>
    Private Sub mnuContext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContext1.Click, mnuContext2.Click
        If dgvDetail.CurrentRow Is Nothing Then Exit Sub
        Dim _Menu As New JS_MenuRun
        With _Menu
            ' The row's TransID picks the menu to run, "PM" when null, and its MRowID the row to
            ' open; both are read by column name, so the grid layout must hold them.
            .MenuID = CStr(JS_fIsNull(dgvDetail.Item("TransID", dgvDetail.CurrentRow.Index).Value, "PM"))
            .RowID = CStr(dgvDetail.Item("MRowID", dgvDetail.CurrentRow.Index).Value)
        End With
        ALL.MenuAll.JS_TransOpen(_Menu)
    End Sub
End Class
