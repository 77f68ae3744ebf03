Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient
Imports Cyvotor.Dock
Imports Cyvotor.All

Partial Public Class CF_frmObjectList
    Inherits Libs.JS_Form

    ''' <summary>
    ''' Sets the grid up as a read-only browser: users cannot add or delete rows in it, so every
    ''' change goes through the bound fields and the action bar. SQLSelect and SQLOrder are query
    ''' text that the FindClick handler later reads back through SQLResult.
    ''' </summary>
    Private Sub Grid()
        Dim Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM CF_tblObjectList"
            .SQLOrder = "ObjectID"
        End With
    End Sub
    ''' <summary>
    ''' Each editor control is bound once to a column of the current bds row, with formatting
    ''' enabled, so moving bds.Position refreshes every field. The combos bind through Text, so a
    ''' column gets the combo's text. Adding the same bindings a second time would throw, so this
    ''' runs only from Me_Load.
    ''' </summary>
    Private Sub Bind()
        txtObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        txtCodeID.DataBindings.Add(New Binding("Text", bds, "CodeID", True))
        txtObjectName.DataBindings.Add(New Binding("Text", bds, "ObjectName", True))
        txtAddress.DataBindings.Add(New Binding("Text", bds, "Address", True))
        txtTAXCode.DataBindings.Add(New Binding("Text", bds, "TAXCode", True))
        chkIsCustomer.DataBindings.Add(New Binding("Checked", bds, "IsCustomer", True))
        chkIsVendor.DataBindings.Add(New Binding("Checked", bds, "IsVendor", True))
        chkIsEmployee.DataBindings.Add(New Binding("Checked", bds, "IsEmployee", True))
        txtTel.DataBindings.Add(New Binding("Text", bds, "Tel", True))
        txtFax.DataBindings.Add(New Binding("Text", bds, "Fax", True))
        txtEmail.DataBindings.Add(New Binding("Text", bds, "Email", True))
        txtContact.DataBindings.Add(New Binding("Text", bds, "Contact", True))
        txtTitle.DataBindings.Add(New Binding("Text", bds, "Title", True))
        txtMobile.DataBindings.Add(New Binding("Text", bds, "Mobile", True))
        txtBankNo.DataBindings.Add(New Binding("Text", bds, "BankNo", True))
        txtBankName.DataBindings.Add(New Binding("Text", bds, "BankName", True))
        txtBankAddress.DataBindings.Add(New Binding("Text", bds, "BankAddress", True))
        txtSwiftCode.DataBindings.Add(New Binding("Text", bds, "SwiftCode", True))
        cmbDebtRecAcctID.DataBindings.Add(New Binding("Text", bds, "DebtRecAcctID", True))
        cmbDebtPayAcctID.DataBindings.Add(New Binding("Text", bds, "DebtPayAcctID", True))
        cmbPaymentID.DataBindings.Add(New Binding("Text", bds, "PaymentID", True))
        cmbDepartmentID.DataBindings.Add(New Binding("Text", bds, "DepartmentID", True))
        cmbUserID.DataBindings.Add(New Binding("Text", bds, "UserID", True))
        cmbDistrictID.DataBindings.Add(New Binding("Text", bds, "DistrictID", True))
        cmbProvinceID.DataBindings.Add(New Binding("Text", bds, "ProvinceID", True))
        cmbZoneID.DataBindings.Add(New Binding("Text", bds, "ZoneID", True))
        cmbNationID.DataBindings.Add(New Binding("Text", bds, "NationID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))
        txtInvForm.DataBindings.Add(New Binding("Text", bds, "InvForm", True))
        txtInvCode.DataBindings.Add(New Binding("Text", bds, "InvCode", True))
        txtInvSeri.DataBindings.Add(New Binding("Text", bds, "InvSeri", True))
        txtBuyer.DataBindings.Add(New Binding("Text", bds, "Buyer", True))
        txtBuyMobile.DataBindings.Add(New Binding("Text", bds, "BuyMobile", True))
        txtBuyEmail.DataBindings.Add(New Binding("Text", bds, "BuyEmail", True))
        txtRemarks.DataBindings.Add(New Binding("Text", bds, "Remarks", True))
        chkIsDenySelling.DataBindings.Add(New Binding("Checked", bds, "IsDenySelling", True))
        chkIsDenyPayment.DataBindings.Add(New Binding("Checked", bds, "IsDenyPayment", True))
        chkIsOversea.DataBindings.Add(New Binding("Checked", bds, "IsOversea", True))
        chkIsNoneVAT.DataBindings.Add(New Binding("Checked", bds, "IsNoneVAT", True))
        chkIsBorrow.DataBindings.Add(New Binding("Checked", bds, "IsBorrow", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    ''' <summary>
    ''' Browse status 1 is used when at least one row exists and empty status 0 when none do. For
    ''' example, deleting the only remaining row leaves bds.Count at 0, so the bar drops to 0. Other
    ''' handlers use 2 for add and 3 for edit.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else : JS_ActionBar1.Status = 0
        End If
    End Sub

    ''' <summary>
    ''' The combos are filled before any binding is made. Grid must run before Find because Find
    ''' needs SQLSelect. Find runs before Bind so bds already has the table's columns when Bind
    ''' names them.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both debt-account combos list only accounts that match the filter IsDebt=1.
        ComboCF.JS_sCFAccountList(cmbDebtRecAcctID, "(IsDebt=1)", True, True)
        ComboCF.JS_sCFAccountList(cmbDebtPayAcctID, "(IsDebt=1)", True, True)
        ComboCF.JS_sCFPaymentList(cmbPaymentID, "", True)
        ComboAP.JS_sAPDepartmentList(cmbDepartmentID)
        ComboAP.JS_sAPUserList(cmbUserID)
        CF_ComboList.JS_sCFList(cmbDistrictID, "CF_tblDistrictList", "DistrictID", "CFQ", True)
        CF_ComboList.JS_sCFList(cmbProvinceID, "CF_tblProvinceList", "ProvinceID", "CFP", True)
        CF_ComboList.JS_sCFList(cmbZoneID, "CF_tblZoneList", "ZoneID", "CFZ", True)
        ComboCF.JS_sCFNationList(cmbNationID, "", True)
        ComboCF.JS_sCFACode1List(cmbACode1ID, "", True, True)
        ComboCF.JS_sCFACode2List(cmbACode2ID, "", True, True)
        ComboCF.JS_sCFACode3List(cmbACode3ID, "", True, True)
        ComboCF.JS_sCFACode4List(cmbACode4ID, "", True, True)
        ComboCF.JS_sCFACode5List(cmbACode5ID, "", True, True)
        Call Grid()
        dgvList.Find()
        Call Bind()
        ' Adds a Copy item under Add with Ctrl+S. Its tag "Copy" is the value that SubItemClick
        ' switches on.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub
    ''' <summary>
    ''' Replaces _dt with a fresh result table on every search. bds is the same object each time, so
    ''' the grid's DataSource is cleared first; otherwise assigning it again would not count as a
    ''' change and the grid would not rebind.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        Call LockEdit()
    End Sub
    ''' <summary>
    ''' JS_fViewIndex finds the new row inside the bds view, because a row's index in _dt can differ
    ''' from its position once the view is sorted. Status 2 tells BefSave to run the duplicate-ID
    ''' check.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' The check boxes are reset by hand because a fresh row holds no values for these columns.
        chkIsCustomer.Checked = False : chkIsVendor.Checked = False : chkIsEmployee.Checked = False
        chkIsDenySelling.Checked = False : chkIsDenyPayment.Checked = False : chkIsOversea.Checked = False
        chkIsNoneVAT.Checked = False : chkIsBorrow.Checked = False
        chkIsLocked.Checked = False
        txtObjectID.Focus()
    End Sub
    ''' <summary>
    ''' The copy takes every column of the current row, ObjectID included. While the ObjectID is
    ''' unchanged, BefSave finds it in status 2 as an existing ID and refuses to save, so the user
    ''' must enter a new code.
    ''' </summary>
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                ' Copying needs a current row, so the handler stops on an empty table or when no
                ' row is current.
                If _dt.Rows.Count <= 0 Then Return
                If bds.Current Is Nothing Then Return
                Dim myRow As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    myRow(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(myRow)
                bds.Position = Libs.JS_fViewIndex(bds, myRow)
                JS_ActionBar1.Status = 2
                chkIsLocked.Checked = False
                txtObjectID.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' The ID and position are captured before RemoveAt, because removing the row moves the current
    ''' row and rebinds txtObjectID to another record. The row leaves bds only when the stored
    ''' procedure succeeds.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim mParameter(0) As SqlParameter
        mParameter(0) = New SqlParameter("@ObjectID", txtObjectID.Text)
        Dim pos As Integer = bds.Position
        Dim mObjectID As String = txtObjectID.Text
        If Data.JS_fExecuteNonQuery("CF_spObjectList_Del", mParameter, True) Then
            bds.RemoveAt(pos)
            ' Undo rejects what is not accepted (CF_frmObjectList.3): what the database holds is.
            _dt.AcceptChanges()
            Call LockEdit()
            ' With 5 rows, deleting position 4 leaves Count 4, which equals pos, so the cursor
            ' moves back to 3. Deleting position 2 keeps it at 2, which is now the old third row.
            ' Deleting position 0 falls through both branches and leaves the cursor where bds put
            ' it.
            If pos = bds.Count Then
                bds.Position = pos - 1
            ElseIf pos > 0 Then
                bds.Position = pos
            End If
            ' The audit uses the captured ID because the text box now shows a neighbouring row.
            Call Subs.JS_sAuditLog(Me.MenuID, "Delete", mObjectID, 0)
            ' Other screens pick objects from the cache, so it is read again.
            If Not bwk.IsBusy Then bwk.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Status 3 is edit mode, and focus goes to the name field.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        txtObjectName.Focus()
    End Sub
    ''' <summary>
    ''' Clears old error marks, then checks ID and name through JS_fErrorPro with the current
    ''' status. The existence check runs only in add mode, because a record being edited always
    ''' finds its own ID in the table. Any remaining required-field checks come from ControlRequire.
    ''' </summary>
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If Funs.JS_fErrorPro(txtObjectID, Status, "") _
            OrElse Funs.JS_fErrorPro(txtObjectName, Status, "") Then
            Return False
        End If
        If Status = 2 AndAlso Data.JS_fExistID(txtObjectID.Text, "CF_tblObjectList", "ObjectID") Then
            AP_Err.SetError(txtObjectID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtObjectID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    ''' <summary>
    ''' The steps run in order: validate, save, then accept the changes. The audit reads Status
    ''' before LockEdit sets it back to 1, because after that an Add could no longer be told from an
    ''' Edit. The cache reload is skipped if a reload is already running.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Return
        If Save() = False Then Return
        _dt.AcceptChanges()
        Call Subs.JS_sAuditLog(Me.MenuID, IIf(Status = 2, "Add", "Edit"), txtObjectID.Text, 0)
        Call LockEdit()
        If Not bwk.IsBusy Then bwk.RunWorkerAsync()
    End Sub

End Class
