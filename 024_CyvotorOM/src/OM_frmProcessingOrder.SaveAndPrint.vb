' Saves, prints and e-mails a processing order, and assigns its document number. The save click
' builds one new session ID in RowID. SaveF and SaveM send the fabric and material grid rows to
' the "Tmp" procedures under that ID, and Save then calls the master procedure with the same ID
' inside a transaction. Validation, document-number generation and a duplicate-number check run
' between these steps, and any failure stops the chain. StatusChanged sets which buttons and
' fields are usable for the current edit mode.
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports Cyvotor.Libs
Imports System.Drawing

Partial Public Class OM_frmProcessingOrder
    Inherits JS_Form

#Region "--Varibles--"
#Region "Objects"
#End Region

#Region "DataTables"
#End Region

#End Region

#Region "--Control Fields--"
#End Region

#Region "--Controls"
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' The session ID is made first so the detail rows, the over-quantity check, the master
        ' save and the later auto e-mail all share it.
        RowID = Funs.JS_NewID()

        If Not BefSave() Then Exit Sub
        If Not BalAlertCheck() Then Exit Sub
        If Not SaveF() Then Exit Sub
        ' The check takes the session ID, so it can only run after SaveF has sent the fabric rows.
        If IsOverPP(RowID) Then Exit Sub
        If Not SaveM() Then Exit Sub
        If Not AutoID() Then Exit Sub
        ' This runs after AutoID because AutoID may have just written a generated number into
        ' txtDocumentID.
        If Funs.JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            Common.AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If
        ' Status is read before Save, LoadDetail and LockEdit run, so the audit log shows the mode
        ' the save began in. Status 2 is logged as "Add" and any other value as "Edit".
        Dim Stat As Byte = Me.Status
        If Not Save() Then Exit Sub
        LoadDetail(lblMRowID.Text) : LockEdit()
        'Save Log
        Subs.JS_sAuditLog(MenuID, IIf(Stat = 2, "Add", "Edit"), txtDocumentID.Text, 0D)
        If _Trans.IsMsg Then ButtonStatus("MSG")
        AutoEmail()
    End Sub

    '--Save
    Private Function Save() As Boolean
        ' Returns True only after the master procedure runs and the transaction commits. Any
        ' exception rolls back, shows the message and returns False.
        Dim bOK As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN())
        Dim scn As SqlTransaction = Nothing
        Try
            cnn.Open()
            ' The master row is saved in a transaction on its own connection. The detail rows from
            ' SaveF and SaveM were already sent on separate connections.
            scn = cnn.BeginTransaction("A")
            With cmd
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = scn
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionOrder_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@ExecutorID", cmbExecutorID.Text)
                ' FactoryID is always sent as a database null from this form.
                .Parameters.AddWithValue("@FactoryID", DBNull.Value)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevPayment", txtDevPayment.Text)
                .Parameters.AddWithValue("@IsAllowLessZero", chkIsAllowLessZero.Checked)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", cmbiStatus.ColValue(0))
                ' The Tag holds the text AutoID stored with a generated number, and is empty when
                ' AutoID failed.
                .Parameters.AddWithValue("@AutomaticText", Funs.JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .Parameters.AddWithValue("@iSave", Me.Status)
                ' The session ID ties this master save to the detail rows sent earlier under the
                ' same RowID.
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery() : End With
            scn.Commit()
            ' EndEdit runs only after the commit, so the binding source is not finalised when the
            ' save fails.
            bds.EndEdit()
            bOK = True
        Catch ex As Exception
            ' If cnn.Open throws, scn is still Nothing. The inner Try absorbs the failed Rollback
            ' so the real error is still shown.
            Try : scn.Rollback() : Catch ex2 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...") : Finally : cnn.Close() : cnn.Dispose() : cmd.Dispose() : End Try
        Return bOK
    End Function
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Discards unsaved edits in the list table, returns the form to locked mode and reloads
        ' the detail of the current order.
        _dtList.RejectChanges() : LockEdit() : LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Setup and transaction settings are rebuilt on every status change, so later reads of
        ' _Trans.IsAuto and IsMsg use fresh values.
        _AP = New JS_APSetup()
        _Trans = New JS_Trans(TransID)

        _Entry.ActionStatus = Status
        ' Any edit status above 1 moves the view to the second tab.
        If Status > 1 Then sptList.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvF.AllowUserToAddRows = False

        Me.btnCalcM.Enabled = Not CloseButton
        Me.btnPP.Enabled = Not CloseButton
        Me.btnPPID.Enabled = Not CloseButton
        Me.btnOQID.Enabled = Not CloseButton
        Me.btnSOID.Enabled = Not CloseButton
        Me.btnSMP.Enabled = Not CloseButton
        Me.btnCFI.Enabled = Not CloseButton
        Me.btnScrap.Enabled = Not CloseButton
        ' BOM changes need the form to be editable and the module setting to allow changing
        ' materials.
        Me.btnBOM.Enabled = Not CloseButton AndAlso _OM.IsAllowOMChangeM
        Me.mnuDelZero.Enabled = Not CloseButton
        ' The allocation buttons are enabled in every status except 0.
        Me.btnAlloF.Enabled = IIf(Status = 0, False, True)
        Me.btnAlloM.Enabled = IIf(Status = 0, False, True)
        Me.btnPrice.Enabled = Not CloseButton
        ' Price and text updates are offered only in status 1, and only to users who can edit.
        Me.btnPriceOF.Enabled = IIf(Status = 1, CanEdit, False)
        Me.btnText.Enabled = IIf(Status = 1, CanEdit, False)
        ' Changing the number is allowed in status 1 if the user can edit, always in status 2, and
        ' never otherwise.
        Me.btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        Me.JS_GridBarF.Enabled = IIf(Status > 1, True, False)
        Me.JS_GridBarS.Enabled = IIf(Status > 1, True, False)
        Me.JS_GridBarM.Enabled = IIf(Status > 1, True, False)
        ' The document number is only disabled here, never re-enabled. It is locked under
        ' automatic numbering and in status 3.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then
            txtDocumentID.Enabled = False
        End If
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' The current entry is first registered in a document list under a new session ID. The
        ' print run then uses that session ID to find which entries to print.
        Dim oDocument As New ALL.AP_DocumentList
        With oDocument
            .SessionID = Funs.JS_NewID()
            .RowAdd(lblMRowID.Text) : .Save() : End With


        'Finally sent the SQL entry to be printed
        Dim oSql As New JS_MenuRun
        With oSql
            ' The transaction ID serves as both the menu ID and the report ID for the print.
            .ModuleID = "OM" : .MenuID = TransID : .ReportID = TransID
            .EntryID = lblMRowID.Text : .SessionID = oDocument.SessionID
            .CanPrt = CanPrt : End With
        CZ.MenuCZ.JS_PrintCZ(oSql)
    End Sub
    Private Sub AutoEmail()
        ' DataGet loads the auto-mail settings for the module and user. When IsAuto is off,
        ' nothing is built or sent.
        Dim oAuto As New FR.UT_clsAutoMail
        With oAuto
            .TransID = "OM" : .UserID = Common.JS_UserID
            .Subject = "Lệnh gia công: " & txtDocumentID.Text
            .Msg = "Lệnh gia công: " & txtDocumentID.Text
            .DataGet()
        End With
        If Not oAuto.IsAuto Then Exit Sub

        ' Recipients come from the name and e-mail columns of the selected object in the combo.
        Dim oMail As New Libs.JS_EmailList(cmbObjectID.ColValue("ObjectName"), cmbObjectID.ColValue("Email"))
        Dim oRun As New JS_MenuRun()
        With oRun
            .ModuleID = "OM"
            .MenuID = "OM"
            ' Reuses the session ID from the last save click, so the mailed entry matches the rows
            ' just saved.
            .SessionID = RowID
            .EntryID = lblMRowID.Text
            .EmailList = oMail.Emails
            .CanPrt = CanPrt
            .iPri = iPri
        End With

        With oAuto
            .MenuRun = oRun
            .AutoMail(True)
        End With
    End Sub
#End Region

#Region "--Save Detail--"
    Private Function SaveF() As Boolean
        ' Returns False only when an exception occurs. When no row has changed, nothing is sent
        ' and it still returns True.
        Dim bOK As Boolean = False
        '--Update Fabric--
        Dim cmdInsF As New SqlCommand
        Dim cmdUpdF As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN())
        Dim da As New SqlDataAdapter
        Try
            ' Pending cell edits are pushed into the bound tables first, so the rows read below
            ' hold what the user typed.
            dgvF.CommitEdit(DataGridViewDataErrorContexts.Commit) : dgvS.CommitEdit(DataGridViewDataErrorContexts.Commit)

            Dim dr As DataRow
            For i As Integer = 0 To _dtF.Rows.Count - 1
                dr = _dtF.Rows(i)
                If dr.RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added, so every non-deleted row is sent, not just
                ' edited ones. Deleted rows are skipped and are left out by GetChanges below.
                If dr.RowState = DataRowState.Unchanged Then dr.SetAdded()
                ' iRow is the row's position in the table, and deleted rows keep their positions.
                ' For example, if row 1 of rows 0–2 is deleted, the rows sent carry iRow 0 and 2.
                dr("iRow") = i : dr.EndEdit()
            Next
            If Not cnn.State = ConnectionState.Open Then cnn.Open()
            da.InsertCommand = cmdInsF
            With da.InsertCommand
                .Connection = cnn : .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear() : .CommandText = "PM_spProductionOrderFTmp_Save"
                ' Each parameter is mapped to a DataTable column by name, so the adapter fills it
                ' per row. SessionID is the only fixed value shared by all rows.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PPPRowID", SqlDbType.VarChar, 50, "PPPRowID")
                .Parameters.Add("@MQMRowID", SqlDbType.VarChar, 50, "MQMRowID")
                .Parameters.Add("@MQDRowID", SqlDbType.VarChar, 50, "MQDRowID")
                .Parameters.Add("@FItemID", SqlDbType.VarChar, 30, "FItemID")
                .Parameters.Add("@FColorID", SqlDbType.VarChar, 30, "FColorID")
                .Parameters.Add("@FItemSize", SqlDbType.Int, 20, "FItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@ScrapPer", SqlDbType.Decimal, 20, "ScrapPer")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                .Parameters.Add("@VolUnit", SqlDbType.Decimal, 20, "VolUnit")
                .Parameters.Add("@VATID", SqlDbType.VarChar, 30, "VATID")
                .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")
                .Parameters.Add("@IsScrap", SqlDbType.Bit, 20, "IsScrap")
                ' Fabric rows always send IsWrap as 0. SaveM takes this value from the row's own
                ' column.
                .Parameters.AddWithValue("@IsWrap", 0)
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                .Parameters.AddWithValue("@SessionID", RowID)
            End With

            ' Added and modified rows both go through the same save procedure.
            da.UpdateCommand = da.InsertCommand

            Dim Table As DataTable = _dtF.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not Table Is Nothing Then da.Update(Table)

            bOK = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...") : Finally : cnn.Close() : cnn.Dispose() : End Try
        Return bOK
    End Function
    Private Function SaveM() As Boolean
        Dim bOK As Boolean = False
        Dim cmdInsM As New SqlCommand
        Dim cmdUpdM As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN())
        Dim da As New SqlDataAdapter
        Try
            ' Same staging scheme as SaveF, applied to the material table and its procedure.
            dgvM.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim dr As DataRow
            For i As Integer = 0 To _dtM.Rows.Count - 1
                dr = _dtM.Rows(i)
                If dr.RowState = DataRowState.Deleted Then Continue For
                If dr.RowState = DataRowState.Unchanged Then dr.SetAdded()
                dr("iRow") = i : dr.EndEdit()
            Next
            If Not cnn.State = ConnectionState.Open Then cnn.Open()
            da.InsertCommand = cmdInsM
            With da.InsertCommand
                .Connection = cnn : .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear() : .CommandText = "PM_spProductionOrderMTmp_Save"

                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                .Parameters.Add("@MItemID", SqlDbType.VarChar, 30, "MItemID")
                .Parameters.Add("@MColorID", SqlDbType.VarChar, 30, "MColorID")
                .Parameters.Add("@MItemSize", SqlDbType.Int, 20, "MItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@LossPer", SqlDbType.Decimal, 20, "LossPer")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@IsWrap", SqlDbType.Bit, 20, "IsWrap")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                .Parameters.AddWithValue("@SessionID", RowID)
            End With

            ' As in SaveF, modified rows reuse the insert procedure.
            da.UpdateCommand = da.InsertCommand

            Dim Table As DataTable = _dtM.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not Table Is Nothing Then da.Update(Table)

            bOK = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
            cnn.Close() : cnn.Dispose()
        End Try
        Return bOK
    End Function

#End Region

#Region "----Generation ID----"
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' In status 1 a dialog opens with the current number as both old and new value, and the
        ' number is replaced only when the user confirms. In other statuses a number is generated,
        ' and the result is ignored here.
        If Status = 1 Then
            With New ALL.JS_frmEntryIDChange()
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            AutoID()
        End If
    End Sub

    Private Function AutoID() As Boolean
        ' Returns False to stop the save when a required field fails validation or number
        ' generation fails.
        AutoID = True
        If Not _Trans.IsAuto Then
            ' Without automatic numbering, only the typed number is checked. JS_fErrorPro returns
            ' True when the control is in error.
            If Funs.JS_fErrorPro(txtDocumentID, Status, "") Then Return False Else Return True
        End If

        ' Status 3 keeps the existing number, which StatusChanged has locked.
        If Status = 3 Then Return True
        ' An object must be chosen first, because it is passed into number generation.
        If Funs.JS_fErrorPro(cmbObjectID, Status, "") Then Return False

        Dim oAuto As New JS_Automatic()

        With oAuto
            .BranchID = cmbBranchID.Text
            .iData = 1
            .TransID = TransID
            .ObjectID = cmbObjectID.Text
            .TransDate = cldDocumentDate.Value
            ' On success the number and its automatic text are stored in Text and Tag. On failure
            ' both are cleared, so Save sends an empty automatic text.
            If .CreateID() Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
            Else
                txtDocumentID.Text = ""
                txtDocumentID.Tag = ""
                AutoID = False
            End If
        End With
    End Function
#End Region
End Class
