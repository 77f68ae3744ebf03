' Lets the user pick a machine for an item's planned quantity and see that machine's existing
' schedule as a grid and a Gantt chart. On load, the passed-in values fill the editors, both grids
' are set up, and the machines for the item are fetched into a table. That table sits behind a
' binding source shared by the machine grid and the bound editors. Moving the current machine row
' changes txtMachineID, which reloads the plan rows and rebuilds the chart with one parent task
' per sales order and one child task per item row.
Imports Cyvotor.Libs
Imports Braincase.GanttChart

Public Class SI_frmMasterPlanMachine

    Public Property BranchID As String
    Public Property SOMRowID As String

    Public Property ItemID As String
    Public Property ItemName As String
    Public Property InvUMID As String
    Public Property MachineID As String
    Public Property InvQty As Decimal
    Public Property WorkHour As Decimal
    Public Property Date1 As Date
    Public Property Date2 As Date

    Dim _MachineList As New DataTable
    ''' <summary>
    ''' Shared by dgvMachine and the editor bindings, so selecting a grid row moves all bound
    ''' editors to that row together.
    ''' </summary>
    Dim _bds As New BindingSource
    ''' <summary>
    ''' Reused across reloads; Gantt starts a new project on it before adding tasks.
    ''' </summary>
    Dim _ScheduleTask As New ScheduleTask

    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        txtItemID.Text = ItemID
        txtItemName.Text = ItemName
        txtInvUMID.Text = InvUMID
        ' Setting nudWorkHour and cldDate1 here raises their change handlers, so Date2Calc may run
        ' before Date2 is assigned below.
        nudInvQty.Text = InvQty
        nudWorkHour.Text = WorkHour
        cldDate1.Text = Date1
        cldDate2.Text = Date2
        Grid1()
        Grid2()
        MachineList()
        ' Bind must follow MachineList: once bound, the editors take their values from the current
        ' machine row instead of the values set above.
        Bind()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnInsert_Click(sender As System.Object, e As System.EventArgs) Handles btnInsert.Click
        ' No machine row selected means there is nothing to plan against.
        If txtMachineID.Text.Equals("") Then Exit Sub
        With New SI_frmMasterPlanInsert
            .BranchID = BranchID
            .MachineID = txtMachineID.Text
            .SOMRowID = SOMRowID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' Reloads only after the insert dialog reports OK, so the grid and chart show the
                ' new plan row.
                PlanList(txtMachineID.Text)
            End If
        End With
    End Sub
#Region "Grid1"
    Private Sub Grid1()
        dgvMachine.Dock = DockStyle.Fill
        With New JS_GridCol("SMPM1", dgvMachine)
            With dgvMachine
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .IsUseSearchBar = False
                .IsUseSummaryBar = True
                .ReadOnly = True
                .CreatePanel()
            End With
        End With
    End Sub
#End Region

#Region "MachineList"
    Private Sub MachineList()
        Dim _strPara() As String = {"@BranchID", "@ItemID", "@InvQty"}
        Dim _objVal() As Object = {BranchID, ItemID, InvQty}
        ' Fetches the machines that can make the item, passing BranchID, ItemID and InvQty as
        ' parameters.
        _MachineList = JS_fReturnDataTable("PM_spProductivity_Get", _strPara, _objVal, True)
        _bds.DataSource = _MachineList
        dgvMachine.DataSource = _bds
    End Sub
#End Region

#Region "Bind"
    Private Sub Bind()
        txtMachineID.DataBindings.Add(New Binding("Text", _bds, "MachineID", True))
        nudProductivity.DataBindings.Add(New Binding("Value", _bds, "InvQty", True))
        nudDayHour.DataBindings.Add(New Binding("Value", _bds, "DayHour", True))
        nudWorkHour.DataBindings.Add(New Binding("Value", _bds, "WorkHour", True))
    End Sub
#End Region

    Private Sub txtMachineID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMachineID.TextChanged
        ' Runs whenever the bound current row changes, including the first row bound at load, so
        ' the plan always follows the selected machine.
        PlanList(txtMachineID.Text)
    End Sub

    Private Sub cldDate1_DateChanged(sender As System.Object, e As System.EventArgs) Handles cldDate1.DateChanged
        Date2Calc()
    End Sub

    Private Sub nudWorkHour_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudWorkHour.ValueChanged
        Date2Calc()
    End Sub

    ''' <summary>
    ''' Sets the end date from the work hours and the day hours. For example, 28 work hours at 8
    ''' hours a day is 3.5, which rounds to 4, so the end date is 3 days after Date1. Four hours is
    ''' 0.5, which rounds to 0 and gives -1, so the end date is clamped to the same day. With zero
    ''' day hours, no division happens and Date2 equals Date1.
    ''' </summary>
    Private Sub Date2Calc()
        Dim _Day As Integer = 0
        If nudDayHour.Value > 0 Then
            ' Decimal Math.Round rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
            _Day = CInt(Math.Round(nudWorkHour.Value / nudDayHour.Value, 0) - 1)
            If _Day < 0 Then _Day = 0
        End If
        cldDate2.Value = DateAdd(DateInterval.Day, _Day, cldDate1.Value)
    End Sub

#Region "Grid2"
    Private Sub Grid2()
        dgvPlan.Dock = DockStyle.Fill
        With New JS_GridCol("SMPM2", dgvPlan)
            With dgvPlan
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .IsUseSearchBar = False
                .IsUseSummaryBar = True
                .ReadOnly = True
                .CreatePanel()
            End With
        End With
    End Sub
#End Region

#Region "PlanList"
    Private Sub PlanList(ByVal _MachineID As String)
        Dim _strPara() As String = {"@BranchID", "@MachineID", "@SOMRowID"}
        Dim _objVal() As Object = {BranchID, _MachineID, SOMRowID}
        Dim _dt As New DataTable
        _dt = JS_fReturnDataTable("SI_spMasterPlan_Machine", _strPara, _objVal, True)
        dgvPlan.DataSource = _dt
        Gantt(_dt)
    End Sub
#End Region

#Region "Gantt"
    Private Sub Gantt(ByVal _Data As DataTable)
        ' The project must exist before TaskSO adds tasks, and Init must come after them so the
        ' chart sees the full set.
        _ScheduleTask.CreateProject(_Data)
        TaskSO(_Data)
        ChartGantt.TimeScaleDisplay = TimeScaleDisplay.Day
        ChartGantt.ShowRelations = True
        ChartGantt.Init(_ScheduleTask.Project)
        ChartGantt.Invalidate()
        ' Opens the chart at the first day of the current month, whatever the plan dates are.
        ChartGantt.ScrollTo(New Date(Today.Year, Today.Month, 1))
    End Sub

    Private Sub TaskSO(ByVal _Data As DataTable)
        If _Data.Rows.Count > 0 Then
            ' Each row must have non-null Date1 and Date2, or Field(Of Date) throws. Sales orders
            ' come out ordered by their earliest start date, and each spans from its earliest
            ' Date1 to its latest Date2.
            Dim _dbGroup = From row In _Data
                            Let SOID As String = row.Field(Of String)("SOID")
                            Let Date1 = row.Field(Of Date)("Date1")
                            Let Date2 = row.Field(Of Date)("Date2")
                            Select row, SOID, Date1, Date2, InvQty = row.Field(Of Decimal)("InvQty")
                            Order By Date1, SOID
                            Group Date1, Date2, InvQty By SOID
                            Into Grouped = Group
                            Select SOID, Date1 = Grouped.Min(Function(x) x.Date1), Date2 = Grouped.Max(Function(x) x.Date2), InvQty = Grouped.Sum(Function(x) x.InvQty)

            For i As Integer = 0 To _dbGroup.Count - 1
                Dim _Task As New Braincase.GanttChart.Task With {.Name = _dbGroup(i).SOID, .Text = _dbGroup(i).SOID, .TransID = "SO", .MRowID = _dbGroup(i).SOID, .RowID = ""}
                _ScheduleTask.CreateTask(_Task, _dbGroup(i).Date1, _dbGroup(i).Date2, 0, Nothing)
                ' Each order's item rows are attached under the order task just created.
                TaskItem(_dbGroup(i).SOID, _Task, _Data)
            Next
        End If
    End Sub

    Private Sub TaskItem(ByVal _SOID As String, ByVal _TaskP As Braincase.GanttChart.Task, ByVal _Data As DataTable)
        If _Data.Rows.Count > 0 Then
            ' Keeps only the rows of the given order, sorted by start date and then item, so child
            ' tasks appear in time order.
            Dim _dbGroup = From row In _Data
                            Let SOID = row.Field(Of String)("SOID")
                            Let ItemID As String = row.Field(Of String)("ItemID")
                            Let ItemName = row.Field(Of String)("ItemName")
                            Let Date1 = row.Field(Of Date)("Date1")
                            Let Date2 = row.Field(Of Date)("Date2")
                            Where SOID.Equals(_SOID)
                            Order By Date1, ItemID
                            Select SOID, ItemID, ItemName, Date1, Date2, InvQty = row.Field(Of Decimal)("InvQty")

            For i As Integer = 0 To _dbGroup.Count - 1
                Dim _Task As New Braincase.GanttChart.Task With {.Name = _dbGroup(i).ItemID, .Text = _dbGroup(i).ItemName, .TransID = "SO", .MRowID = _dbGroup(i).SOID}
                ' Passing _TaskP makes each row a child of its sales order task.
                _ScheduleTask.CreateTask(_Task, _dbGroup(i).Date1, _dbGroup(i).Date2, 0, _TaskP)
            Next
        End If
    End Sub
#End Region

End Class
