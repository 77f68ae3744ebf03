Imports Cyvotor.Libs
Imports Cyvotor.FR

Partial Public Class HC_frmShiftList
    Inherits Libs.JS_Form

    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudEarlyOut As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudLateIn As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudLateOut As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label23 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudEarlyIn As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label24 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudMaxOT As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_GroupBox2 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents chkIsSalaryAVG As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudWeekday1 As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudWeekday2 As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudRatioPITONT As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label25 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudRatioONT As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label26 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_GroupBox3 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents chkIsSalaryBSC As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsShiftCalcSI As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudHourBefOT As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label27 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbSalaryOH As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblSalaryOH As System.Windows.Forms.Label
    Friend WithEvents lblSalaryOW As System.Windows.Forms.Label
    Friend WithEvents cmbSalaryOW As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblSalaryON As System.Windows.Forms.Label
    Friend WithEvents cmbSalaryON As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblSalaryOT As System.Windows.Forms.Label
    Friend WithEvents cmbSalaryOT As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill
        Dim dcs As New JS_GridCol(Me.MenuID, dgvList)
        With dgvList
            ' The grid is view-only: rows are not added, deleted or edited in it, so changes to a
            ' shift come through the bound detail controls.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM HC_tblShiftList"
            ' Sorting by ShiftID keeps the list order the same across reloads.
            .SQLOrder = "ShiftID"
        End With
    End Sub
    Private Sub Bind()
        ' A control property can hold only one binding, so calling Bind a second time on the same
        ' form throws instead of rebinding.
        Me.txtShiftID.DataBindings.Add("Text", bds, "ShiftID", True)
        Me.txtShiftName.DataBindings.Add("Text", bds, "ShiftName", True)
        Me.txtRemarks.DataBindings.Add("Text", bds, "Remarks", True)
        ' The shift type is written back as the combo's text, not a selected value, unlike the
        ' salary combos below.
        Me.cmbShiftTypeID.DataBindings.Add("Text", bds, "ShiftTypeID", True)
        ' A stored value outside a spinner's Minimum or Maximum cannot be shown. Keep each
        ' control's range wide enough for the existing rows.
        Me.nudShiftHour.DataBindings.Add("Value", bds, "ShiftHour", True)
        Me.nudHourBefOT.DataBindings.Add("Value", bds, "HourBefOT", True)
        Me.nudHourBefON.DataBindings.Add("Value", bds, "HourBefON", True)
        Me.nudRatioOH.DataBindings.Add("Value", bds, "RatioOH", True)
        Me.nudRatioOT.DataBindings.Add("Value", bds, "RatioOT", True)
        Me.nudRatioON.DataBindings.Add("Value", bds, "RatioON", True)
        Me.nudRatioONT.DataBindings.Add("Value", bds, "RatioONT", True)
        Me.nudRatioOW.DataBindings.Add("Value", bds, "RatioOW", True)
        Me.nudRatioPITOH.DataBindings.Add("Value", bds, "RatioPITOH", True)
        Me.nudRatioPITOT.DataBindings.Add("Value", bds, "RatioPITOT", True)
        Me.nudRatioPITON.DataBindings.Add("Value", bds, "RatioPITON", True)
        Me.nudRatioPITONT.DataBindings.Add("Value", bds, "RatioPITONT", True)
        Me.nudRatioPITOW.DataBindings.Add("Value", bds, "RatioPITOW", True)
        ' SelectedValue binding relies on each combo's list and value member matching the values
        ' stored in the Salary columns.
        Me.cmbSalaryOH.DataBindings.Add("SelectedValue", bds, "SalaryOH", True)
        Me.cmbSalaryOT.DataBindings.Add("SelectedValue", bds, "SalaryOT", True)
        Me.cmbSalaryON.DataBindings.Add("SelectedValue", bds, "SalaryON", True)
        Me.cmbSalaryOW.DataBindings.Add("SelectedValue", bds, "SalaryOW", True)
        Me.chkIsNoneSalary.DataBindings.Add("Checked", bds, "IsNoneSalary", True)
        Me.chkIsAbsence.DataBindings.Add("Checked", bds, "IsAbsence", True)
        Me.chkIsBonusCalcTG.DataBindings.Add("Checked", bds, "IsBonusCalcTG", True)
        Me.chkIsInsurSalary.DataBindings.Add("Checked", bds, "IsInsurSalary", True)
        Me.chkIsShiftCalcSI.DataBindings.Add("Checked", bds, "IsShiftCalcSI", True)

        Me.chkIsSalaryAVG.DataBindings.Add("Checked", bds, "IsSalaryAVG", True)
        Me.chkIsSalaryBSC.DataBindings.Add("Checked", bds, "IsSalaryBSC", True)

        Me.chkIsLocked.DataBindings.Add("Checked", bds, "IsLocked", True)


        Me.nudMinute1.DataBindings.Add("Value", bds, "Minute1", True)
        Me.nudMinute2.DataBindings.Add("Value", bds, "Minute2", True)
        Me.nudRelax.DataBindings.Add("Value", bds, "Relax", True)
        Me.nudLateIn.DataBindings.Add("Value", bds, "LateIn", True)
        Me.nudEarlyOut.DataBindings.Add("Value", bds, "EarlyOut", True)
        Me.nudEarlyIn.DataBindings.Add("Value", bds, "EarlyIn", True)
        Me.nudLateOut.DataBindings.Add("Value", bds, "LateOut", True)
        Me.nudMaxOT.DataBindings.Add("Value", bds, "MaxOT", True)
        Me.nudWeekday1.DataBindings.Add("Value", bds, "Weekday1", True)
        Me.nudWeekday2.DataBindings.Add("Value", bds, "Weekday2", True)

    End Sub
    ''' <summary>
    ''' ActionBar status depends only on whether bds holds any rows. It ignores the current row and
    ''' the IsLocked column, so a locked shift is not handled here.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
End Class
