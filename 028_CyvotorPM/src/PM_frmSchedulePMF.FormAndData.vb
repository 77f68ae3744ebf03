' Builds a Gantt-chart schedule from filter choices. Load fills the filter combos and the grid,
' and the data button runs a stored procedure into the shared _Data table. TaskMaster turns _Data
' into a task project, applies one of five layouts chosen by the option panel, and hands the
' project to the chart. TaskDetail switches on the same option value.
Imports Cyvotor.Libs
Imports Cyvotor.CZ
Imports Cyvotor.FR
Imports Cyvotor.ALL


Partial Public Class PM_frmSchedulePMF
    Inherits JS_Form

#Region "Control + Form"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Init Value
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, False)
        Libs.DataLoad.JS_sObjectList(cmbObjectID, 0, 0)
        ComboCF.JS_sCFStageList(cmbStageID, "(IsParent=1)", True)
        ComboCF.JS_sCFStoreList(cmbStoreID, "(iStore IN (0,7))", False, True, True)
        ComboAP.JS_sAPUserList(cmbCreatorID, "(IsGroup=0)", False)
        'Grid
        Grid()

        ExpandablePanel1.TitleText = ""
    End Sub

    Private Sub txtSOID_ButtonCustomClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSOID.ButtonCustomClick
        Using _Dig As SO_Find = New SO_Find
            ' The box changes only when the dialog returns OK, so cancelling keeps the previous
            ' ID.
            If _Dig.ShowDialog(Me) = DialogResult.OK Then txtSOID.Text = _Dig.SOID
        End Using
    End Sub

    Private Sub txtPMID_ButtonCustomClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPMID.ButtonCustomClick
        Using _Dig As PM_Find = New PM_Find
            If _Dig.ShowDialog(Me) = DialogResult.OK Then txtPMID.Text = _Dig.PMID
        End Using
    End Sub

#End Region

#Region "PM - Data"

    Private Sub btnData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnData.Click
        DataLoad()
    End Sub

    Private Sub DataLoad()
        ' Names and values are paired by position, so both arrays must keep the same order and
        ' length.
        Dim _Par() As String = {"@BranchID", "@ObjectID", "@StageID", "@StoreID", "@CreatorID", "@SOID", "@PMID"}
        Dim _Value() As String = {cmbBranchID.Text, cmbObjectID.Text, cmbStageID.Text, _
                                  cmbStoreID.Text, cmbCreatorID.Text, CStr(txtSOID.Text), CStr(txtPMID.Text)}
        ' TaskMaster reads the table that this call stores in _Data.
        _Data = Data.JS_fReturnDataTable("PM_spSchedulePMF", _Par, _Value, True)

        TaskMaster()
    End Sub

    ''' <summary>
    ''' _TaskMaster + TimeDone + Set View
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TaskMaster()
        'Create Task Tree
        _ScheduleTask.CreateProject(_Data)

        ' Any value other than 2 to 5, such as 0 or 1, falls back to layout 1.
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

        With Chart1
            .TimeScaleDisplay = Braincase.GanttChart.TimeScaleDisplay.DayOfMonth  'Hiển thị Khung thời gian

            .ShowRelations = True  'SetTrue để hiển thị liên kết giữ các Task
            ' Init runs only after the chosen layout routine has worked on the project.
            .Init(_ScheduleTask.Project)

            .Invalidate()

            ' The view opens on day 1 of the current month.
            .ScrollTo(New Date(Today.Year, Today.Month, 1))
        End With

    End Sub

    Private Sub TaskDetail(ByVal _ID As String, ByVal _TaskP As Braincase.GanttChart.Task)
        ' The case numbers mirror TaskMaster's, so option 3 pairs TaskMaster3 with TaskDetail3.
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


#End Region

End Class
