' Backs the setup form for the JS_APSetup and JS_FASetup settings. DataLoad builds fresh settings
' objects, copies every field into the controls and puts the action bar in View. Edit switches to
' Edit, which StatusChanged uses to unlock some controls. Save runs through the SaveClick checks
' before Save writes the controls back to both objects. A successful save or an Undo calls
' DataLoad again, so the form shows the stored values and returns to View.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboCF

Partial Public Class AP_frmSetup
    Inherits JS_Form

    ''' <summary>
    ''' Both objects are replaced on every call, which drops any unsaved edits. The combos must
    ''' already hold their lists, so Me_Load fills them before calling this.
    ''' </summary>
    Private Sub DataLoad()
        _AP = New JS_APSetup
        _FA = New JS_FASetup

        cmbBaseID.Text = _AP.BaseID
        cmbiBranch.Text = _AP.iBranch
        cmbPeriodID.Text = _AP.PeriodID
        cmbPeriodID0.Text = _AP.PeriodID0
        cmbPeriodID1.Text = _AP.PeriodID1
        cmbPeriodID2.Text = _AP.PeriodID2
        nudDecBase.Value = _AP.DecBase
        nudDecOrgl.Value = _AP.DecOrgl
        nudDecPrice.Value = _AP.DecPrice
        nudDecQty.Value = _AP.DecQty
        nudDecRate.Value = _AP.DecRate
        nudDecPer.Value = _AP.DecPer
        nudiApp.Value = _AP.iApp
        txtDecDecimal.Text = _AP.DecDecimal
        txtDecGroup.Text = _AP.DecGroup
        chkIsDualBook.Checked = _AP.IsDualBook
        chkIsPrintDate.Checked = _AP.IsPrintDate
        chkIsColor.Checked = _AP.IsColor
        chkIsItemSize.Checked = _AP.IsItemSize
        chkIsLocation.Checked = _AP.IsLocation
        chkIsLot.Checked = _AP.IsLot
        chkIsSeri.Checked = _AP.IsSeri
        chkIsVolQty.Checked = _AP.IsVolQty
        chkIsPkgQty.Checked = _AP.IsPkgQty
        chkIsViewUM.Checked = _AP.IsViewUM

        chkIsInvVAT.Checked = _AP.IsInvVAT
        chkIsCached.Checked = _AP.IsCached
        txtCZID.Text = _AP.CZID
        cmbOpenListID.Text = _AP.OpenListID
        txtFontName.Text = _AP.FontName

        cmbDepStyle.Text = _FA.DepStyle

        ' The decimal-place counts are limited to 0–6, and nudiApp to 0–2.
        nudDecBase.Minimum = 0
        nudDecBase.Maximum = 6
        nudDecOrgl.Minimum = 0
        nudDecOrgl.Maximum = 6
        nudDecPer.Minimum = 0
        nudDecPer.Maximum = 6
        nudDecPrice.Minimum = 0
        nudDecPrice.Maximum = 6
        nudDecQty.Minimum = 0
        nudDecQty.Maximum = 6
        nudDecRate.Minimum = 0
        nudDecRate.Maximum = 6
        nudiApp.Minimum = 0
        nudiApp.Maximum = 2
        ' Putting the bar back in View ends editing after a load, a save or an undo.
        JS_ActionBar1.Status = JS_eStatus.View
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        JS_sAPSystemList(cmbiBranch, "iBranch", "")
        JS_sAPSystemList(cmbOpenListID, "OpenListID", "")
        ' All four period combos are filled by the same call with the same arguments. This keeps
        ' their SelectedIndex values comparable in the range check in SaveClick.
        JS_sAPPeriodList(cmbPeriodID, "", False)
        JS_sAPPeriodList(cmbPeriodID0, "", False)
        JS_sAPPeriodList(cmbPeriodID1, "", False)
        JS_sAPPeriodList(cmbPeriodID2, "", False)
        JS_sAPSystemList(cmbDepStyle, "DepStyle", "")
        JS_sCFForgList(cmbBaseID, "")

        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = JS_eStatus.Edit
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        AP_Err.Clear()
        ' The first tab is selected first so that errors on its controls are visible. Failures on
        ' cmbDepStyle, cmbOpenListID or the font switch to tab 1.
        SuperTabControl1.SelectedTabIndex = 0
        ' OrElse stops at the first control for which JS_fErrorPro returns True, and the save ends
        ' there.
        If JS_fErrorPro(cmbBaseID, Status, "") = True OrElse _
            JS_fErrorPro(cmbiBranch, Status, "") = True OrElse _
            JS_fErrorPro(cmbPeriodID, Status, "") = True OrElse _
            JS_fErrorPro(cmbPeriodID0, Status, "") = True OrElse _
            JS_fErrorPro(cmbPeriodID1, Status, "") = True OrElse _
            JS_fErrorPro(cmbPeriodID2, Status, "") = True Then
            Exit Sub
        End If

        ' The current period's index must lie between the opening and closing period indexes. For
        ' example, with PeriodID1 at index 2 and PeriodID2 at index 10, index 1 or 11 fails and
        ' index 5 passes.
        If cmbPeriodID.SelectedIndex < cmbPeriodID1.SelectedIndex Then
            AP_Err.SetError(cmbPeriodID, "Kỳ hiện hành phải nằm trong khoảng Từ kỳ mở sổ Đến kỳ đóng sổ")
            cmbPeriodID.Focus()
        ElseIf cmbPeriodID.SelectedIndex > cmbPeriodID2.SelectedIndex Then
            AP_Err.SetError(cmbPeriodID, "Kỳ hiện hành phải nằm trong khoảng Từ kỳ mở sổ Đến kỳ đóng sổ")
            cmbPeriodID.Focus()
        ElseIf Not (txtDecDecimal.Text.Equals(",") OrElse txtDecDecimal.Text.Equals(".")) Then
            AP_Err.SetError(txtDecDecimal, "Ký tự ngăn cách thập phân (số lẻ) phải là chấm (.) hoặc phẩy (,).")
            txtDecDecimal.Focus()
        ElseIf Not (txtDecGroup.Text.Equals(",") OrElse txtDecGroup.Text.Equals(".")) Then
            AP_Err.SetError(txtDecGroup, "Ký tự ngăn cách hàng nghìn phải là chấm (.) hoặc phẩy (,).")
            txtDecGroup.Focus()
        ElseIf txtDecGroup.Text.Equals(txtDecDecimal.Text) Then
            AP_Err.SetError(txtDecGroup, "Ký tự ngăn cách thập phân và hàng nghìn phải khác nhau.")
            txtDecGroup.Focus()
        ElseIf JS_fErrorPro(cmbDepStyle, Status, "") = True OrElse _
               JS_fErrorPro(cmbOpenListID, Status, "") = True Then
            SuperTabControl1.SelectedTabIndex = 1
        Else
            ' An empty font name defaults to Arial before the check. The match is case-sensitive,
            ' so "arial" is rejected.
            If txtFontName.Text.Equals("") Then txtFontName.Text = "Arial"
            Dim astrFonts() As String = {"Arial", "Tahoma"}
            If Not astrFonts.Contains(CStr(txtFontName.Text)) Then
                AP_Err.SetError(txtFontName, "Font in báo cáo phải là Arial hoặc Tahoma.")
                SuperTabControl1.SelectedTabIndex = 1
            ElseIf Save() Then
                DataLoad()
                JS_sAuditLog(Me.MenuID, "Edit", "", 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the controls into both objects and saves _FA before _AP. Both Save calls always run,
    ''' and the result is True if either one returns True.
    ''' </summary>
    Private Function Save() As Boolean
        Dim mReturn As Boolean = False

        With _AP
            .CZID = txtCZID.Text
            .PeriodID = cmbPeriodID.Text
            .PeriodID0 = cmbPeriodID0.Text
            .PeriodID1 = cmbPeriodID1.Text
            .PeriodID2 = cmbPeriodID2.Text
            .DecBase = nudDecBase.Value
            .DecOrgl = nudDecOrgl.Value
            .DecQty = nudDecQty.Value
            .DecPrice = nudDecPrice.Value
            .DecRate = nudDecRate.Value
            .DecPer = nudDecPer.Value
            .DecDecimal = txtDecDecimal.Text
            .DecGroup = txtDecGroup.Text
            .BaseID = cmbBaseID.Text
            ' ForgID always takes the same value as BaseID, and iPanel is fixed at 1.
            .ForgID = cmbBaseID.Text
            .iPanel = 1
            .iApp = nudiApp.Value
            .IsPrintDate = chkIsPrintDate.Checked
            .IsDualBook = chkIsDualBook.Checked
            .IsColor = chkIsColor.Checked
            .IsItemSize = chkIsItemSize.Checked
            .IsLocation = chkIsLocation.Checked
            .IsLot = chkIsLot.Checked
            .IsSeri = chkIsSeri.Checked
            .IsVolQty = chkIsVolQty.Checked
            .IsPkgQty = chkIsPkgQty.Checked
            .IsViewUM = chkIsViewUM.Checked

            .IsInvVAT = chkIsInvVAT.Checked
            .IsCached = chkIsCached.Checked

            .FontName = txtFontName.Text
            .OpenListID = cmbOpenListID.Text
            .iBranch = cmbiBranch.Text
        End With

        With _FA
            .DepStyle = cmbDepStyle.Text
            If .Save() Then mReturn = True
        End With

        If _AP.Save() Then mReturn = True

        Return mReturn
    End Function

    ''' <summary>
    ''' When the status drops back to View, this handler leaves the Enabled states unchanged.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' This applies only to statuses above View, such as Edit. These controls become editable
        ' only when JS_IsWelvoTro is true.
        If Status > JS_eStatus.View Then
            chkIsDualBook.Enabled = JS_IsWelvoTro
            chkIsDualLang.Enabled = JS_IsWelvoTro
            chkIsDualBook.Enabled = JS_IsWelvoTro
            chkIsFixedRate.Enabled = JS_IsWelvoTro
            chkIsColor.Enabled = JS_IsWelvoTro
            chkIsItemSize.Enabled = JS_IsWelvoTro
            chkIsLocation.Enabled = JS_IsWelvoTro
            chkIsLot.Enabled = JS_IsWelvoTro
            chkIsSeri.Enabled = JS_IsWelvoTro
            chkIsVolQty.Enabled = JS_IsWelvoTro
            chkIsPkgQty.Enabled = JS_IsWelvoTro
            chkIsViewUM.Enabled = JS_IsWelvoTro
            txtCZID.Enabled = JS_IsWelvoTro
        End If
    End Sub

    ''' <summary>
    ''' Reloading discards every edit and returns the bar to View.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub

    Private Sub cmbDepStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDepStyle.SelectedIndexChanged
        ' Mirrors ColValue(1) of the selected depreciation style into txtDepStyle whenever the
        ' selection changes, including when DataLoad sets the text.
        txtDepStyle.Text = cmbDepStyle.ColValue(1)
    End Sub
End Class
