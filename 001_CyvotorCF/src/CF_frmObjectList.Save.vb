' Saves one record of the object list by copying every edit control on the form into parameters of
' the stored procedure CF_spObjectList_Save, run inside its own transaction, and handles the
' form's other action-bar, grid and combo events. On success the binding source bds ends its
' pending edit. Undo instead discards the pending changes in _dt and relocks the controls. The
' address combos cascade, so that choosing a district fills in the province, the province fills in
' the zone, and the zone fills in the nation. A background worker calls WelvotroCache with the
' same "CFO" key that is passed to the user-access dialog.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.DataLoad
Imports Cyvotor.Libs.Funs
Imports Cyvotor.FR
Imports System.Data.SqlClient
Imports System.ComponentModel
Partial Public Class CF_frmObjectList
    Inherits Cyvotor.Libs.JS_Form

#Region "Dinh dang FORM"

    ''' <summary>
    ''' Returns True only when ExecuteNonQuery and Commit both succeed. Any exception rolls back,
    ''' shows the message and leaves the result at the False set on the first line.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim cmd As New SqlCommand
        Dim con As New SqlConnection(AP_Code.CNN())
        ' tnx starts as Nothing. If the failure happens before BeginTransaction, the Rollback call
        ' in Catch throws too, and the inner Try ignores that error so the original message is
        ' still shown.
        Dim tnx As SqlTransaction = Nothing
        Try
            con.Open()
            tnx = con.BeginTransaction("A")
            With cmd
                .Connection = con
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spObjectList_Save"
                ' Text boxes and combos send their displayed Text, and check boxes send a Boolean.
                ' The procedure therefore receives exactly what the controls show, not any hidden
                ' value behind a combo.
                .Parameters.AddWithValue("@ObjectID", txtObjectID.Text)
                .Parameters.AddWithValue("@CodeID", txtCodeID.Text)
                .Parameters.AddWithValue("@ObjectName", txtObjectName.Text)
                .Parameters.AddWithValue("@Address", txtAddress.Text)
                .Parameters.AddWithValue("@TAXCode", txtTAXCode.Text)
                .Parameters.AddWithValue("@IsCustomer", chkIsCustomer.Checked)
                .Parameters.AddWithValue("@IsVendor", chkIsVendor.Checked)
                .Parameters.AddWithValue("@IsEmployee", chkIsEmployee.Checked)
                .Parameters.AddWithValue("@Tel", txtTel.Text)
                .Parameters.AddWithValue("@Fax", txtFax.Text)
                .Parameters.AddWithValue("@Email", txtEmail.Text)
                .Parameters.AddWithValue("@Contact", txtContact.Text)
                .Parameters.AddWithValue("@Title", txtTitle.Text)
                .Parameters.AddWithValue("@Mobile", txtMobile.Text)
                .Parameters.AddWithValue("@BankNo", txtBankNo.Text)
                .Parameters.AddWithValue("@BankName", txtBankName.Text)
                .Parameters.AddWithValue("@BankAddress", txtBankAddress.Text)
                .Parameters.AddWithValue("@SwiftCode", txtSwiftCode.Text)
                .Parameters.AddWithValue("@DebtRecAcctID", cmbDebtRecAcctID.Text)
                .Parameters.AddWithValue("@DebtPayAcctID", cmbDebtPayAcctID.Text)
                .Parameters.AddWithValue("@PaymentID", cmbPaymentID.Text)
                .Parameters.AddWithValue("@DepartmentID", cmbDepartmentID.Text)
                .Parameters.AddWithValue("@UserID", cmbUserID.Text)
                .Parameters.AddWithValue("@DistrictID", cmbDistrictID.Text)
                .Parameters.AddWithValue("@ProvinceID", cmbProvinceID.Text)
                .Parameters.AddWithValue("@ZoneID", cmbZoneID.Text)
                .Parameters.AddWithValue("@NationID", cmbNationID.Text)

                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)
                .Parameters.AddWithValue("@InvForm", txtInvForm.Text)
                .Parameters.AddWithValue("@InvCode", txtInvCode.Text)
                .Parameters.AddWithValue("@InvSeri", txtInvSeri.Text)
                .Parameters.AddWithValue("@Buyer", txtBuyer.Text)
                .Parameters.AddWithValue("@BuyMobile", txtBuyMobile.Text)
                .Parameters.AddWithValue("@BuyEmail", txtBuyEmail.Text)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@IsDenySelling", chkIsDenySelling.Checked)
                .Parameters.AddWithValue("@IsDenyPayment", chkIsDenyPayment.Checked)
                .Parameters.AddWithValue("@IsOversea", chkIsOversea.Checked)
                .Parameters.AddWithValue("@IsNoneVAT", chkIsNoneVAT.Checked)
                .Parameters.AddWithValue("@IsBorrow", chkIsBorrow.Checked)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)

                ' CreatorID is the only value that does not come from a form control; it is taken
                ' from JS_UserID.
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            ' The commit comes before bds.EndEdit, so the bound row is ended only after the
            ' database has accepted the save. If ExecuteNonQuery throws, EndEdit is skipped and
            ' the edit stays pending, so it can still be undone.
            tnx.Commit()
            bds.EndEdit()
            Save = True
        Catch ex As Exception
            Try
                tnx.Rollback()
            Catch ex0 As Exception

            End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether the save succeeded or failed.
            con.Close()
            con.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Undo first restores every row of _dt to its last accepted values. ResetBindings(False) then
    ''' refreshes the bound controls' values without re-reading the schema, and LockEdit follows.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()
        bds.ResetBindings(False)
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The grid can be used only while CloseButton is true, so the user cannot switch rows in
        ' the middle of an edit.
        dgvList.Enabled = CloseButton
        ' Changing the code and setting access are allowed only while browsing (View) and with the
        ' edit right; the code box is frozen while editing.
        btnID.Enabled = Status = JS_eStatus.View AndAlso CanEdit
        If Status = JS_eStatus.Edit Then
            txtObjectID.Enabled = False
        End If
        ' IIf gives the same result as the btnID rule: CanEdit while in View, and False in any
        ' other status.
        btnAllow.Enabled = IIf(Status = JS_eStatus.View, CanEdit, False)
    End Sub

    ''' <summary>
    ''' The ID-change dialog opens with both the old and new IDs set to the current ObjectID and is
    ''' limited to the text box's MaxLength. On OK, only txtObjectID receives the new value ID2.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        With New ALL.JS_frmCFIDChange
            .MenuAllow = MenuAllow
            .TransID = "ObjectID"
            .CFName = Me.Text
            .ID1 = txtObjectID.Text
            .ID2 = txtObjectID.Text
            .MaxLen = txtObjectID.MaxLength

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                txtObjectID.Text = .ID2
            End If
        End With
    End Sub

    ''' <summary>
    ''' Whenever the grid is given a new data source, the edit controls are locked again.
    ''' </summary>
    Private Sub dgvList_DataSourceChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        Call LockEdit()
    End Sub

    ''' <summary>
    ''' The report receives the grid's SQLResult, so it prints the same rows the grid is showing.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mnu As New JS_MenuRun
        With mnu
            .ReportID = MenuID
            .ModuleID = "CF"
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        MenuFR.JS_MenuFR(mnu)
    End Sub

    Private Sub dgvList_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' JS_fC01 converts the row's IsLocked cell; a result of 1 shades the row light gray. Any
        ' other value sets Color.Empty, so a row that was gray before is reset when it is
        ' repainted.
        If JS_fC01(dgvList("IsLocked", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
        Else
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If
    End Sub
    ''' <summary>
    ''' The district's ProvinceID sets the province combo. When that changes the province selection,
    ''' the next handler sets the zone, and that in turn sets the nation.
    ''' </summary>
    Private Sub cmbDistrictID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDistrictID.SelectedIndexChanged
        cmbProvinceID.Text = cmbDistrictID.ColValue("ProvinceID")
    End Sub

    Private Sub cmbProvinceID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProvinceID.SelectedIndexChanged
        cmbZoneID.Text = cmbProvinceID.ColValue("ZoneID")
    End Sub

    Private Sub cmbZoneID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZoneID.SelectedIndexChanged
        cmbNationID.Text = cmbZoneID.ColValue("NationID")
    End Sub

    Private Sub btnAllow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllow.Click
        ' The access dialog is opened for the ObjectID currently shown on the form.
        With New CF_frmUserAllow2
            ' CFO is the key for this list. It is also passed to WelvotroCache in bwk_DoWork.
            .CFID = "CFO" : .CodeID = txtObjectID.Text
            .MenuAllow = MenuAllow
            .ShowDialog(Me)
        End With
    End Sub

    Private Sub bwk_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwk.DoWork
        ' The cache call runs on the worker thread, so the form stays responsive while it runs.
        Call WelvotroCache("CFO")
    End Sub

    Private Sub bwk_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwk.ProgressChanged
        ' ProgressChanged runs on the UI thread. DoEvents processes pending window messages there.
        Application.DoEvents()
    End Sub

#Region "===== 11. DataBinding controls"

#End Region

#End Region

End Class
