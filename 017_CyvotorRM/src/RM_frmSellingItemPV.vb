''' <summary>
''' Records a cash payment voucher against one selling document, identified by the form's RowID.
''' Load fills the payment-type and cash-account lists and sets the decimal places for the amount
''' fields. Shown reads the document's outstanding balance in SILoad, which also sets _BranchID, and
''' then numbers the voucher in AutoID, which uses that branch. Add validates the fields, numbers
''' the voucher again, rejects a duplicate number and then saves through one stored procedure in a
''' transaction. SILoad compares the balance with the BillAmt value, so BillAmt must be set before
''' the form is shown.
''' </summary>
Public Class RM_frmSellingItemPV
    Inherits Libs.JS_Form

    Private _AP As New Libs.JS_APSetup
    Private _RM As New RM_Setup
    ''' <summary>
    ''' New voucher row ID, created once per form instance, so the duplicate check and the save both
    ''' receive the same value.
    ''' </summary>
    Private _MRowID As String = Libs.Funs.JS_NewID
    ''' <summary>
    ''' Filled by SILoad and read by AutoID, which is why Shown calls SILoad first.
    ''' </summary>
    Private _BranchID As String
    Public Property ShiftID As String
    Public Property iData As Byte

    Public WriteOnly Property Payer As String
        Set(ByVal value As String)
            Me.txtPayer.Text = value
        End Set
    End Property
    Public WriteOnly Property BillAmt As Decimal
        Set(ByVal value As Decimal)
            Me.nudOrglAftVATAmt.Value = value
        End Set
    End Property
    Public WriteOnly Property PayAmt As Decimal
        Set(ByVal value As Decimal)
            Me.nudOrglAmt.Value = value
        End Set
    End Property

    ''' <summary>
    ''' Counts Escape presses for the form's lifetime and is never reset. From the third press on,
    ''' closing is allowed even when SILoad has turned it off.
    ''' </summary>
    Private _iEsp As Int32 = 0
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            _iEsp += 1
            If _iEsp >= 3 Then
                Me.CloseButton = True
                Me.JS_ActionBar1.CloseEnable = True
            End If
        End If
    End Sub
    Private Sub Me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' SILoad must run before AutoID, because automatic numbering needs the branch and object
        ' ID that SILoad loads.
        Call SILoad()
        Call AutoID()
        Me.txtDocumentID.Focus()
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.TransID = "PV"
        Libs.ComboCF.JS_sCFPRTypeList(Me.cmbPRTypeID, "(iPRType=2)", True)
        Libs.ComboCF.JS_sCFCashAcctList(Me.cmbCashAcctID, "(AccountID LIKE '111%') AND (OrglID='" & _AP.BaseID & "')", True, True, True, False)

        Me.nudOrglAftVATAmt.DecimalPlaces = _AP.DecOrgl
        Me.nudDebtOrglAmt.DecimalPlaces = _AP.DecOrgl
        Me.nudOrglAmt.DecimalPlaces = _AP.DecOrgl

        Me.cmbCashAcctID.Text = _RM.CashAcctID
        Me.cmbPRTypeID.Text = _RM.PRTypeID
    End Sub
    Private Sub SILoad()
        Me.Status = 1
        Dim dtSI As New DataTable
        Dim drSI As DataRow

        ' Only the first returned row is used.
        dtSI = Libs.Data.JS_fReturnDataTable("SI_spSellingItem_CBLoad", New String() {"@MRowID", "@iData"}, New Object() {Me.RowID, iData}, True)
        If dtSI.Rows.Count > 0 Then
            drSI = dtSI.Rows(0)
            _BranchID = drSI("BranchID")
            Me.txtSIID.Text = Libs.Funs.JS_fIsNull(drSI("DocumentID"), "")
            Me.cldDocumentDate.Value = drSI("DocumentDate")

            Me.txtObjectID.Text = drSI("InvObjectID")
            Me.txtObjectName.Text = drSI("InvName")
            Me.txtMemoVN.Text = Libs.Funs.JS_fIsNull(drSI("MemoVN"), "")
            Me.txtMemoEG.Text = Libs.Funs.JS_fIsNull(drSI("MemoEG"), "")

            Me.nudDebtOrglAmt.Value = drSI("OrglBal")

            ' Adding is allowed only while the balance equals the bill amount, meaning nothing has
            ' been paid yet. For example, with a bill of 1,000, a balance of 1,000 enables Add,
            ' while a balance of 400 disables Add, allows closing and locks both amount fields.
            If nudDebtOrglAmt.Value = nudOrglAftVATAmt.Value Then
                Me.Status = 2
                Me.JS_ActionBar1.AddEnable = True
                Me.JS_ActionBar1.CloseEnable = False
            Else
                Me.JS_ActionBar1.AddEnable = False
                Me.JS_ActionBar1.CloseEnable = True
                Me.nudDebtOrglAmt.Enabled = False
                Me.nudOrglAftVATAmt.Enabled = False
            End If
            drSI = Nothing
        Else
            ' With no document row, Add stays off and the close state is left unchanged.
            Me.JS_ActionBar1.AddEnable = False
        End If
    End Sub
    Private Sub cmbCashAcctID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCashAcctID.SelectedIndexChanged
        Me.txtCashAcctName.Text = cmbCashAcctID.ColValue(1)
    End Sub
    Private Sub cmbPRTypeID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRTypeID.SelectedIndexChanged
        Me.txtPRTypeName.Text = cmbPRTypeID.ColValue(1)
    End Sub

    Private Function BefSave() As Boolean
        BefSave = True
        Libs.Common.AP_Err.Clear()

        ' Or, unlike OrElse, evaluates every check, so all empty fields are flagged in one pass
        ' instead of stopping at the first one.
        If Libs.Funs.JS_fErrorPro(Me.txtMemoVN, Me.Status, "") Or _
            Libs.Funs.JS_fErrorPro(Me.cmbPRTypeID, Me.Status, "") Or _
            Libs.Funs.JS_fErrorPro(Me.cmbCashAcctID, Me.Status, "") Or _
            Libs.Funs.JS_fErrorPro(Me.nudOrglAmt, Me.Status, "") Then
            BefSave = False
        End If

        If Not Libs.Funs.JS_fDateVerified(Me.cldDocumentDate, Me.TransID) Then BefSave = False
    End Function
    Private Function Save() As Boolean
        Save = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)

        Dim sqlTran As SqlClient.SqlTransaction
        Try
            cnn.Open()
            ' If Open throws, sqlTran stays Nothing, and the inner Try below swallows the
            ' resulting Rollback failure.
            sqlTran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSellingItem_CB"
                .Parameters.AddWithValue("@SIMRowID", Me.RowID)
                .Parameters.AddWithValue("@CBMRowID", _MRowID)

                .Parameters.AddWithValue("@CBID", Me.txtDocumentID.Text)
                .Parameters.AddWithValue("@CBDate", Me.cldDocumentDate.Value)

                .Parameters.AddWithValue("@MemoVN", Me.txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", Me.txtMemoEG.Text)

                .Parameters.AddWithValue("@CashAcctID", Me.cmbCashAcctID.Text)
                .Parameters.AddWithValue("@PRTypeID", Me.cmbPRTypeID.Text)
                .Parameters.AddWithValue("@Payer", Me.txtPayer.Text)
                .Parameters.AddWithValue("@OrglID", _AP.BaseID)
                ' The base currency is used, so the rate is 1 and the base amount equals the
                ' original amount. Both amounts are sent as absolute values, so an entered -50 is
                ' saved as 50.
                .Parameters.AddWithValue("@OrglRate", 1)
                .Parameters.AddWithValue("@OrglAmt", Libs.Funs.JS_fABS(Me.nudOrglAmt.Value))
                .Parameters.AddWithValue("@BaseAmt", Libs.Funs.JS_fABS(Me.nudOrglAmt.Value))

                .Parameters.AddWithValue("@TransID", Me.TransID)
                .Parameters.AddWithValue("@ShiftID", Me.ShiftID)
                ' The Tag holds the automatic-numbering text set by AutoID. It is empty when
                ' numbering is manual or numbering failed.
                .Parameters.AddWithValue("@AutomaticText", Libs.Funs.JS_fIsNull(Me.txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)

                .ExecuteNonQuery()
            End With
            sqlTran.Commit()
            Save = True
        Catch ex As Exception
            Try
                sqlTran.Rollback()
            Catch ex2 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns False when the voucher cannot be numbered. Under manual numbering it only requires
    ''' that a number was typed. Otherwise it requires an object ID and asks the numbering service
    ''' for a number and its text.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim t As New Libs.JS_Trans(Me.TransID)
        AutoID = True

        If Not t.IsAuto Then
            If Libs.Funs.JS_fErrorPro(Me.txtDocumentID, 2, "") Then Return False
            Return True
        Else
            If Libs.Funs.JS_fErrorPro(Me.txtObjectID, 2, "") Then Return False

            Dim au As New Libs.JS_Automatic
            Dim auAtrb As Libs.JS_Automatic = au

            With auAtrb
                .BranchID = _BranchID
                .iData = iData
                .TransID = t.TransID
                .ObjectID = Me.txtObjectID.Text
                .TransDate = Me.cldDocumentDate.Value
            End With

            If auAtrb.CreateID Then
                Me.txtDocumentID.Text = auAtrb.DocumentID
                Me.txtDocumentID.Tag = auAtrb.AutomaticText
            Else
                ' Clearing both the text and the Tag keeps a stale automatic number from reaching
                ' Save.
                Me.txtDocumentID.Text = ""
                Me.txtDocumentID.Tag = ""
                AutoID = False
            End If
        End If
    End Function

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        If Not BefSave() Then Exit Sub
        ' Numbering is repeated at save time, so a number that matches the current date and object
        ' ID is used for the duplicate check.
        If Not AutoID() Then Exit Sub
        If Libs.Funs.JS_DupEntryID(Me.TransID, _MRowID, Me.txtDocumentID.Text) Then
            Libs.Common.AP_Err.SetError(Me.txtDocumentID, "Số chứng từ không được trùng.")
            Me.txtDocumentID.Focus()
        Else
            If Save() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                ' Written only after a successful save, recording the final number and amount.
                Libs.Subs.JS_sAuditLog(Me.TransID, "Add", Me.txtDocumentID.Text, Me.nudOrglAmt.Value)
            End If
        End If
    End Sub
End Class
