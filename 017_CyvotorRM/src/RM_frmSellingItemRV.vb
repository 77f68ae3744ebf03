' Records a cash receipt against one selling item document. When the form is shown, SILoad reads
' that document and its outstanding balance through a stored procedure and decides whether
' receiving is allowed, then AutoID proposes a document number. The Add action validates the
' inputs, renumbers, rejects a duplicate number and writes the receipt in one SQL transaction,
' then closes the dialog with OK and writes an audit entry. ShiftID and iData are read during show
' and save, so they need to be set before the form is shown.
#Region " Imports "

Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.ComboCF
Imports System.Data.SqlClient

#End Region


Public Class RM_frmSellingItemRV

#Region " Variables & Types "

    Private _AP As New JS_APSetup
    Private _RM As New RM_Setup
    Private _MRowID As String = JS_NewID()

    ''' <summary>
    ''' Filled by SILoad from the loaded selling item and passed to document numbering in AutoID; it
    ''' stays Nothing when SILoad finds no row.
    ''' </summary>
    Private _BranchID As String
    Public Property ShiftID As String
    Public Property iData As Byte
    '******************************************************************************

    Private _iEsp As Integer = 0

#End Region

#Region " Properties "

    Public WriteOnly Property Payer As String
        Set(ByVal value As String)
            txtPayer.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Shown only; SILoad compares it with the outstanding balance to decide whether a receipt may
    ''' be added.
    ''' </summary>
    Public WriteOnly Property BillAmt As Decimal
        Set(ByVal value As Decimal)
            nudOrglAftVATAmt.Value = value
        End Set
    End Property

    ''' <summary>
    ''' Only the starting receipt amount; Save uses whatever nudOrglAmt holds at Add time as both
    ''' the original and the base amount.
    ''' </summary>
    Public WriteOnly Property PayAmt As Decimal
        Set(ByVal value As Decimal)
            nudOrglAmt.Value = value
        End Set
    End Property

#End Region

#Region " Form Event "

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Each Escape press is counted and the counter is never reset, so from the third press on
        ' the form can be closed even while SILoad has closing disabled.
        If e.KeyCode = Keys.Escape Then
            _iEsp += 1
            If _iEsp >= 3 Then
                CloseButton = True
                JS_ActionBar1.CloseEnable = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' SILoad must run before AutoID, because numbering reads _BranchID, txtObjectID and the
    ''' document date that SILoad fills.
    ''' </summary>
    Private Sub Me_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        '****************************************************************

        SILoad()

        '****************************************************************
        AutoID()

        '****************************************************************
        txtDocumentID.Focus()
        '****************************************************************
        
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        '****************************************************************
        TransID = "RV"
        
        ' Limits the receipt type list to entries with iPRType=1.
        Call JS_sCFPRTypeList(cmbPRTypeID, "(iPRType=1)", True)
        ' Cash accounts are filtered to codes starting with 111 in the base currency; quotes in
        ' BaseID are doubled so the value stays inside the SQL string literal.
        Call JS_sCFCashAcctList(cmbCashAcctID, "(AccountID LIKE '111%') AND (OrglID='" & Replace(_AP.BaseID, "'", "''") & "')", True, True, True, False)
        '****************************************************************
        nudOrglAftVATAmt.DecimalPlaces = _AP.DecOrgl
        ' All three amount boxes use the base currency precision, which matches Save sending
        ' BaseID as @OrglID with a rate of 1.
        nudDebtOrglAmt.DecimalPlaces = _AP.DecOrgl
        nudOrglAmt.DecimalPlaces = _AP.DecOrgl
        '****************************************************************

        cmbCashAcctID.Text = _RM.CashAcctID
        ' Defaults come from the RM setup; an empty setup value leaves the combo blank, and
        ' BefSave then flags it.
        cmbPRTypeID.Text = _RM.PRTypeID

    End Sub

#End Region

#Region " Data & CF "

    ''' <summary>
    ''' Loads the selling item identified by RowID and iData and sets which actions are open; Status
    ''' is 1 during the load and becomes 2 only when receiving is allowed.
    ''' </summary>
    Private Sub SILoad()
        Status = 1  '1 = Status View
        '******************************************************************************

        Dim _dt As New DataTable
        ' The final True argument is passed through to JS_fReturnDataTable unchanged; only the
        ' first row of the result is used.
        _dt = JS_fReturnDataTable("SI_spSellingItem_CBLoad", New String() {"@MRowID", "@iData"}, New Object() {RowID, iData}, True)

        '****************************************************************
        If _dt.Rows.Count > 0 Then
            '************************************************************
            With _dt.Rows(0)
                '********************************************************
                _BranchID = .Item("BranchID")
                ' DocumentID, MemoVN and MemoEG may be null and fall back to empty text, while the
                ' other columns are assigned directly.
                txtSIID.Text = JS_fIsNull(.Item("DocumentID"), "")
                cldDocumentDate.Value = .Item("DocumentDate")
                txtObjectID.Text = .Item("InvObjectID")
                txtObjectName.Text = .Item("InvName")
                txtMemoVN.Text = JS_fIsNull(.Item("MemoVN"), "")
                txtMemoEG.Text = JS_fIsNull(.Item("MemoEG"), "")
                '********************************************************

                nudDebtOrglAmt.Value = .Item("OrglBal")
                '********************************************************
                If nudDebtOrglAmt.Value >= nudOrglAftVATAmt.Value Then
                    ' Example: balance 500 against a bill of 300 reaches this branch, so Add is
                    ' enabled and Close disabled; balance 200 against 300 takes the Else branch,
                    ' which locks both amount boxes and leaves only Close.
                    Status = 2
                    '****************************************************
                    JS_ActionBar1.AddEnable = True
                    JS_ActionBar1.CloseEnable = False
                Else
                    JS_ActionBar1.AddEnable = False
                    JS_ActionBar1.CloseEnable = True
                    nudDebtOrglAmt.Enabled = False
                    nudOrglAftVATAmt.Enabled = False
                End If
                '********************************************************
            End With
            '************************************************************
        Else
            ' With no row, Add is disabled and the fields stay empty, while the close setting is
            ' left as it was.
            JS_ActionBar1.AddEnable = False
        End If
        '****************************************************************

    End Sub

    Private Sub cmbCashAcctID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCashAcctID.SelectedIndexChanged
        ' Column 1 of the selected row holds the display name copied next to the code.
        txtCashAcctName.Text = cmbCashAcctID.ColValue(1)
    End Sub

    Private Sub cmbPRTypeID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRTypeID.SelectedIndexChanged
        txtPRTypeName.Text = cmbPRTypeID.ColValue(1)
    End Sub

#End Region

#Region " Save & Delete & AutoID "

    ''' <summary>
    ''' Uses Or rather than OrElse, so all four checks run and every failing control gets its own
    ''' mark before the result is combined with the date check.
    ''' </summary>
    Private Function BefSave() As Boolean
        BefSave = True
        '******************************************************************************
        AP_Err.Clear()
        '******************************************************************************
        If JS_fErrorPro(txtMemoVN, Status, "") _
        Or JS_fErrorPro(cmbPRTypeID, Status, "") _
        Or JS_fErrorPro(cmbCashAcctID, Status, "") _
        Or JS_fErrorPro(nudOrglAmt, Status, "") _
        Then BefSave = False
        '***************************************************************
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then BefSave = False
        '***************************************************************

    End Function

    ''' <summary>
    ''' Writes the receipt with one stored procedure call inside a transaction; it returns True only
    ''' after the commit, and any error rolls back and shows the message.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        '******************************************************************************
        Dim cmd As New SqlCommand
        Dim _cnn As New SqlConnection(AP_Code.CNN())
        '**************************************************************************
        Dim tr As SqlTransaction = Nothing
        '**************************************************************************
        Try
            _cnn.Open()
            ' The transaction is named A and also covers whatever SI_spSellingItem_CB does
            ' internally on this connection.
            tr = _cnn.BeginTransaction("A")
            '******************************************************************
            With cmd
                '**************************************************************
                .Connection = _cnn
                ' A timeout of 0 lets the command wait with no time limit.
                .CommandTimeout = 0
                .Transaction = tr
                '**************************************************************
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "SI_spSellingItem_CB"
                ' RowID links the receipt to the selling item, and _MRowID becomes the receipt's
                ' own row id.
                .Parameters.AddWithValue("@SIMRowID", RowID)

                .Parameters.AddWithValue("@CBMRowID", _MRowID)
                .Parameters.AddWithValue("@CBID", txtDocumentID.Text)
                .Parameters.AddWithValue("@CBDate", cldDocumentDate.Value)
                '**************************************************************
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                '**************************************************************
                .Parameters.AddWithValue("@CashAcctID", cmbCashAcctID.Text)
                .Parameters.AddWithValue("@PRTypeID", cmbPRTypeID.Text) 'lý do thu
                '**************************************************************
                .Parameters.AddWithValue("@Payer", txtPayer.Text)
                .Parameters.AddWithValue("@OrglID", _AP.BaseID)
                ' The rate is fixed at 1 because the currency is always the base one, so @BaseAmt
                ' repeats @OrglAmt.
                .Parameters.AddWithValue("@OrglRate", 1)
                .Parameters.AddWithValue("@OrglAmt", nudOrglAmt.Value)
                .Parameters.AddWithValue("@BaseAmt", nudOrglAmt.Value)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@ShiftID", ShiftID)
                '*************************************************************
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                '**************************************************************
                .ExecuteNonQuery()
                '**************************************************************
            End With
            '******************************************************************
            tr.Commit()
            '******************************************************************
            Save = True
        Catch ex As Exception
            ' If Open failed, tr is still Nothing and Rollback throws; the inner Try swallows that
            ' so the original message is still shown.
            Try : tr.Rollback()
            Catch xe As Exception
            End Try
            '***********************************************************
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            '***********************************************************
        Finally
            ' Runs on success and failure, so the connection and command are released either way.
            _cnn.Close()
            _cnn.Dispose()
            cmd.Dispose()
        End Try
        '******************************************************************************

    End Function

    ''' <summary>
    ''' Returns False when the number cannot be accepted. For manual numbering it only checks that
    ''' txtDocumentID passes JS_fErrorPro; otherwise it needs txtObjectID and builds a new number
    ''' from branch, data set, transaction, object and date.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim _JS_Trans As New JS_Trans(TransID)

        AutoID = True
        '******************************************************************************
        'Số chứng từ
        '******************************************************************************
        If Not _JS_Trans.IsAuto Then
            If JS_fErrorPro(txtDocumentID, 2, "") Then
                Return False
            Else
                Return True
            End If
        End If

        '******************************************************************************
        If JS_fErrorPro(txtObjectID, 2, "") Then
            Return False
        Else

            Dim _JS_Auto As New JS_Automatic
            With _JS_Auto
                '**************************************************************
                .BranchID = _BranchID
                ' _iData is the compiler-created backing field of the iData auto-property, so it
                ' holds the same value.
                .iData = _iData
                .TransID = _JS_Trans.TransID
                .ObjectID = txtObjectID.Text 'Mã đối tượng
                .TransDate = cldDocumentDate.Value
                '**************************************************************
                If .CreateID() Then
                    txtDocumentID.Text = .DocumentID
                    ' The Tag keeps the numbering text that Save later sends as @AutomaticText.
                    txtDocumentID.Tag = .AutomaticText ' Kiem tra DocumentID v pht sinh (True=T pht sinh, False= Nhp tay)
                Else
                    ' When generation fails, both the number and its Tag are cleared, so a stale
                    ' number cannot be saved.
                    txtDocumentID.Text = ""
                    txtDocumentID.Tag = ""
                    AutoID = False
                End If

            End With
            '**************************************************************
        End If
        '**************************************************************
    End Function

#End Region

#Region " Actions : Add, Edit, .. "

    ''' <summary>
    ''' The order matters: validation, fresh numbering with the current date and object, the
    ''' duplicate check, then Save. The dialog result and audit entry happen only after a committed
    ''' save.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        '**************************************************************
        If Not BefSave() Then Exit Sub
        '**************************************************************
        If Not AutoID() Then Exit Sub
        '**************************************************************
        If JS_DupEntryID(TransID, _MRowID, txtDocumentID.Text) Then
            ' The error mark and focus point the user at the number, and nothing is written to the
            ' database.
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus() : Exit Sub
        End If

        '**************************************************************
        If Not Save() Then Exit Sub
        '***************************************************************
        DialogResult = Windows.Forms.DialogResult.OK
        '***************************************************************
        JS_sAuditLog(TransID, "Add", txtDocumentID.Text, nudOrglAmt.Value)
        '***************************************************************

    End Sub

#End Region

End Class
