' Loads the filter lists when the form opens, then builds a Gantt chart on demand from the
' selected filters. The btnData click runs DataLoad, which calls the stored procedure
' PM_spSchedulePMM and keeps the result table in the shared field _Data. TaskMaster then turns
' _Data into a project, chooses one of five build routines from pnlOption.Value, and shows the
' project in Chart1. TaskDetail uses the same option switch for detail tasks under a parent task.
Option Explicit On
Imports Braincase.GanttChart
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.Libs.ComboTB
Imports Cyvotor.Libs.DataLoad
Imports System.Data.SqlDbType

Partial Public Class PM_frmSchedulePMM
    Inherits Cyvotor.Libs.JS_Form

    '// Khai bao bien

    '   /*==========================================================================================
    ' *          Load - Click
    ' ==========================================================================================*/
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fills the filter combos whose Text values DataLoad later sends as stored-procedure
        ' parameters.
        JS_sAPBranchList(cmbBranchID, "", True, False)
        JS_sObjectList(cmbObjectID, 0, 0)
        JS_sCFStageList(cmbStageID, "(IsParent=1)", True)
        JS_sCFStoreList(cmbStoreID, "(iStore IN (0,7))", False, True, True)
        JS_sAPUserList(cmbCreatorID, "(IsGroup=0)", False)

        Grid()
        ExpandablePanel1.TitleText = ""
    End Sub

    Private Sub txtSOID_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSOID.ButtonCustomClick
        Dim _Report As New SO_Find

        ' Only OK copies the chosen SOID; Cancel leaves the current text unchanged.
        If _Report.ShowDialog(Me) = DialogResult.OK Then
            txtSOID.Text = _Report.SOID
        End If
    End Sub


    '// Class PM
    Private Sub txtPMID_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPMID.ButtonCustomClick
        Dim _Report As New PM_Find

        ' Only OK copies the chosen PMID; Cancel leaves the current text unchanged.
        If _Report.ShowDialog(Me) = DialogResult.OK Then
            txtPMID.Text = _Report.PMID
        End If
    End Sub

    Private Sub btnData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnData.Click
        DataLoad()
    End Sub

    '   /*==========================================================================================
    ' *          Function...
    ' ==========================================================================================*/
    Private Sub DataLoad()

        '// Khai bao bien
        Dim _arrParameter() As String = New String() {"@BranchID", "@ObjectID", "@StageID", "@StoreID" _
                                                                , "@CreatorID", "@SOID", "@PMID"}
        ' Each value must sit at the same position as its name in _arrParameter. Each combo sends
        ' its displayed Text, not a selected value.
        Dim _arrValue() As Object = New String() {cmbBranchID.Text, cmbObjectID.Text, cmbStageID.Text, cmbStoreID.Text _
                                                                , cmbCreatorID.Text, CStr(txtSOID.Text), CStr(txtPMID.Text)}

        ' _Data is read by TaskMaster, so it has to be assigned before that call.
        _Data = JS_fReturnDataTable("PM_spSchedulePMM", _arrParameter, _arrValue, True)
        TaskMaster()
    End Sub
    Private Sub TaskMaster()

        '// Tao project
        _ScheduleTask.CreateProject(_Data)

        ' Any value other than 2 to 5, including 1, falls through to TaskMaster1.
        Select Case pnlOption.Value
            Case 2
                TaskMaster2()
            Case 3
                TaskMaster3()
            Case 4
                TaskMaster4()
            Case 5
                TaskMaster5()
            Case Else
                TaskMaster1()
        End Select

        Chart1.TimeScaleDisplay = Braincase.GanttChart.TimeScaleDisplay.DayOfMonth
        Chart1.ShowRelations = True

        ' Init runs after the project is created and the chosen tasks are built, so the chart
        ' receives the full project; Invalidate then repaints it.
        Chart1.Init(_ScheduleTask.Project)
        Chart1.Invalidate()

        ' For example, on any day in March the chart scrolls to March 1 of this year.
        Chart1.ScrollTo(New DateTime(Today.Year, Today.Month, 1))


    End Sub 'TasksMaster

    Private Sub TaskDetail(ByVal _ID As String, ByVal _TaskP As Braincase.GanttChart.Task)
        ' Uses the same option values as TaskMaster, so detail tasks match the chosen master
        ' layout.
        Select Case pnlOption.Value
            Case 2
                TaskDetail2(_ID, _TaskP)
            Case 3
                TaskDetail3(_ID, _TaskP)
            Case 4
                TaskDetail4(_ID, _TaskP)
            Case 5
                TaskDetail5(_ID, _TaskP)
            Case Else
                TaskDetail1(_ID, _TaskP)
        End Select
    End Sub


End Class
