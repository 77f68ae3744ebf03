' Moves HR setup values between a shared JS_HRSetup object in _HR and the form's controls, in both
' directions. On load the lookup combos are filled first and DataLoad then copies every setting
' into a control. After EditClick, SaveClick validates three code combos, writes every control
' back into the same _HR object, calls Save1, and on success reloads and writes an audit entry.
' Undo reloads the same way, and three combos copy a column of the chosen row into a text box.
Imports Cyvotor.Libs
Partial Public Class HR_frmSetup
    Inherits Cyvotor.Libs.JS_Form

    Private Sub DataLoad()
        ' Each call replaces _HR with a new instance, so Undo and the reload after a save show
        ' what a freshly created object holds, not any values left in the old one.
        _HR = New JS_HRSetup()
        With _HR
            nudWorkHour.Value = .WorkHour
            ' CInt rounds half to even before the value reaches the control, so a stored 2.5 shows
            ' as 2 and 3.5 as 4.
            nudDecHour.Value = CInt(.DecHour)
            nudDecDay.Value = CInt(.DecDay)
            cmbiDayOff.Text = .iDayOff
            nudMinInsurDay.Value = .MinInsurDay
            '*************************** BẢO HIỂM XÃ HỘI ***********************************
            nudMinSalarySI.Value = .MinSalarySI
            nudMaxSalarySI.Value = .MaxSalarySI
            nudInsurSocialE.Value = .InsurSocialE
            nudInsurSocialC.Value = .InsurSocialC
            nudMaxSalaryHI.Value = .MaxSalaryHI
            nudInsurHealthE.Value = .InsurHealthE
            nudInsurHealthC.Value = .InsurHealthC
            nudMaxSalaryJL.Value = .MaxSalaryJL
            nudInsurJoblessE.Value = .InsurJoblessE
            nudInsurJoblessC.Value = .InsurJoblessC
            '*************************** CÔNG ĐOÀN *************************************
            cmbiUF.Text = .iUF
            nudMaxSalaryUF.Value = .MaxSalaryUF
            nudRatioUFE.Value = .RatioUFE
            nudRatioUFC.Value = .RatioUFC
            nudAmtUFE.Value = .AmtUFE
            nudAmtUFC.Value = .AmtUFC
            '*************************** TỔNG QUÁT **************************************
            cmbiPITFree.Text = .iPITFree
            chkIsUseScale.Checked = .IsUseScale
            chkIsBonusCalcTG.Checked = .IsBonusCalcTG
            chkIsSumBonusRate.Checked = .IsSumBonusRate
            chkIsNullTimeIn.Checked = .IsNullTimeIn
            chkIsNullTimeOut.Checked = .IsNullTimeOut
            chkIsSkill2Bonus.Checked = .IsSkill2Bonus
            ' Any non-zero iBranch ticks the box, and saving writes back 1 or 0, so a stored 2
            ' becomes 1 after the next save.
            chkiBranch.Checked = .iBranch <> 0
            nudVLYearBal.Value = .VLYearBal
            nudVLYearSave.Value = CInt(.VLYearSave)
            nudiVLYearCalc.Value = CInt(.iVLYearCalc)
            nudiYearSN.Value = .iYearSN
            cmbSIAcctID.Text = .SIAcctID
            cmbHIAcctID.Text = .HIAcctID
            cmbJLAcctID.Text = .JLAcctID
            cmbUFAcctID.Text = .UFAcctID
            cmbPITAcctID.Text = .PITAcctID
        End With

        ' Resetting the status to 1 undoes the 3 set by EditClick, so every load, whether from
        ' Undo or a successful save, leaves the form out of edit mode.
        JS_ActionBar1.Status = 1
        ' Decimal places and ranges are set after the values are assigned, and NumericUpDown pulls
        ' its current Value into a new Minimum or Maximum when that bound changes.
        nudInsurHealthE.DecimalPlaces = 2
        nudInsurHealthC.DecimalPlaces = 2
        nudInsurJoblessE.DecimalPlaces = 2
        nudInsurJoblessC.DecimalPlaces = 2
        nudInsurSocialE.DecimalPlaces = 2
        nudInsurSocialC.DecimalPlaces = 2
        nudMinInsurDay.DecimalPlaces = 2
        nudRatioUFE.DecimalPlaces = 2
        nudRatioUFC.DecimalPlaces = 2
        nudWorkHour.DecimalPlaces = 2
        nudVLYearBal.Minimum = 2010
        nudVLYearBal.Maximum = 2050
        nudVLYearBal.ThousandsSeparator = False
        nudVLYearSave.Minimum = 0
        nudVLYearSave.Maximum = 13
        nudiYearSN.Minimum = 0
        nudiYearSN.Maximum = 50
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The combos are filled before DataLoad because DataLoad selects entries by setting Text,
        ' which needs the list items to exist.
        ComboAP.JS_sAPSystemList(cmbiDayOff, "iDayOff", "")
        ComboAP.JS_sAPSystemList(cmbiUF, "iUF", "")
        ComboAP.JS_sAPSystemList(cmbiPITFree, "iPITFree", "")
        ComboCF.JS_sCFAccountList(cmbSIAcctID, "", True)
        ComboCF.JS_sCFAccountList(cmbHIAcctID, "", True)
        ComboCF.JS_sCFAccountList(cmbJLAcctID, "", True)
        ComboCF.JS_sCFAccountList(cmbUFAcctID, "", True)
        ComboCF.JS_sCFAccountList(cmbPITAcctID, "", True)
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Clearing AP_Err first means only problems from this attempt are shown. OrElse stops at
        ' the first combo that fails, so only that one is reported before the save is abandoned.
        AP_Err.Clear()
        SuperTabControl1.SelectedTabIndex = 0
        If Funs.JS_fErrorPro(cmbiDayOff, Status, "") OrElse _
            Funs.JS_fErrorPro(cmbiUF, Status, "") OrElse _
            Funs.JS_fErrorPro(cmbiPITFree, Status, "") Then Exit Sub
        With _HR
            .WorkHour = nudWorkHour.Value
            .DecHour = nudDecHour.Value
            .DecDay = nudDecDay.Value
            ' CByte needs the combo text to be a whole number from 0 to 255. Otherwise it throws,
            ' which is why the three combos are checked above.
            .iDayOff = CByte(cmbiDayOff.Text)
            .MinInsurDay = nudMinInsurDay.Value
            .MinSalarySI = nudMinSalarySI.Value
            .MaxSalarySI = nudMaxSalarySI.Value
            .InsurSocialE = nudInsurSocialE.Value
            .InsurSocialC = nudInsurSocialC.Value
            .MaxSalaryHI = nudMaxSalaryHI.Value
            .InsurHealthE = nudInsurHealthE.Value
            .InsurHealthC = nudInsurHealthC.Value
            .MaxSalaryJL = nudMaxSalaryJL.Value
            .InsurJoblessE = nudInsurJoblessE.Value
            .InsurJoblessC = nudInsurJoblessC.Value
            .iUF = CByte(cmbiUF.Text)
            .MaxSalaryUF = nudMaxSalaryUF.Value
            .RatioUFE = nudRatioUFE.Value
            .RatioUFC = nudRatioUFC.Value
            .AmtUFE = nudAmtUFE.Value
            .AmtUFC = nudAmtUFC.Value
            .iPITFree = CByte(cmbiPITFree.Text)
            .IsUseScale = chkIsUseScale.Checked
            .IsBonusCalcTG = chkIsBonusCalcTG.Checked
            .IsSumBonusRate = chkIsSumBonusRate.Checked
            .IsNullTimeIn = chkIsNullTimeIn.Checked
            .IsNullTimeOut = chkIsNullTimeOut.Checked
            .IsSkill2Bonus = chkIsSkill2Bonus.Checked
            ' IIf returns an Object holding 1 or 0, matching the non-zero test DataLoad uses.
            .iBranch = IIf(chkiBranch.Checked, 1, 0)
            .VLYearBal = nudVLYearBal.Value
            .VLYearSave = nudVLYearSave.Value
            .iVLYearCalc = nudiVLYearCalc.Value
            .iYearSN = nudiYearSN.Value
            .SIAcctID = cmbSIAcctID.Text
            .HIAcctID = cmbHIAcctID.Text
            .JLAcctID = cmbJLAcctID.Text
            .UFAcctID = cmbUFAcctID.Text
            .PITAcctID = cmbPITAcctID.Text
        End With
        ' A failed Save1 leaves the edited values in the controls and the status unchanged, so the
        ' user can correct them and save again.
        If _HR.Save1() Then
            DataLoad()
            ' The audit entry is written only after a successful save and reload.
            Subs.JS_sAuditLog(Me.MenuID, "Edit", "", 0)
        End If
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The payroll periods are locked from their own dialog, so it opens only while not editing.
        btnPeriodLocked.Enabled = CloseButton
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo throws away unsaved control edits by reloading. That also resets the status to 1.
        DataLoad()
    End Sub

    Private Sub btnPeriodLocked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPeriodLocked.Click
        Dim frm As New HR_frmPeriodLocked
        ' The dialog receives this form's MenuAllow and opens modally, so this form waits until it
        ' closes.
        frm.MenuAllow = MenuAllow
        frm.ShowDialog()
    End Sub

    Private Sub cmbiDayOff_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiDayOff.SelectedIndexChanged
        ' Column 1 of the selected row is copied into the read-only companion text box. The two
        ' handlers below do the same for their own combos.
        txtiDayOff.Text = cmbiDayOff.ColValue(1)
    End Sub

    Private Sub cmbiPITFree_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiPITFree.SelectedIndexChanged
        txtiPITFree.Text = cmbiPITFree.ColValue(1)
    End Sub

    Private Sub cmbiUF_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiUF.SelectedIndexChanged
        txtiUnion.Text = cmbiUF.ColValue(1)
    End Sub
End Class
