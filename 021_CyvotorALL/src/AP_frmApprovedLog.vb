' A dialog that shows the approval log of one transaction document and lets the current user
' approve it or release an approval. The caller sets TransID, MRowID, DocumentID, BranchID and
' Amount before showing it. On load, DataLoad copies these into the shared _List object, loads the
' rows and flags, and sets the buttons and status from them. A button click runs Save, which on
' success writes an audit entry and calls DataLoad again.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

Public Class AP_frmApprovedLog
    ''' <summary>
    ''' Shared by DataLoad and Save, so values set by one, such as BranchID and Amount, are still
    ''' there when the other runs.
    ''' </summary>
    Private _List As New AP_clsApprovedLog
    Property TransID As String
    Property MRowID As String
    Property DocumentID As String
    Property BranchID As String
    Property Amount As Decimal = 0
    Property iAppStatus As Byte
    Private Sub Grid()
        With dgvList
            Dim obj As New JS_GridCol("APPL", dgvList)
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub

    ''' <summary>
    ''' The transaction list is filled before cmbTransID.Text is set, and Grid sets up the columns
    ''' before DataLoad binds the rows.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        JS_sAPTransList(cmbTransID, "")
        cmbTransID.Text = TransID
        txtUserName.Text = JS_UserName
        txtDocumentID.Text = DocumentID
        Grid()
        DataLoad()
    End Sub

    Private Sub DataLoad()
        With _List
            .MRowID = MRowID
            .TransID = TransID
            .BranchID = BranchID
            .UserID = JS_UserID
            .Amount = Amount
            .DataLoad()
            dgvList.DataSource = .DataList
            iAppStatus = .iAppStatus
            ' Approve needs iAppSave 0 and release needs iAppSave 1, so the two buttons are never
            ' enabled together.
            btnAP.Enabled = (.IsAllowAP AndAlso _List.iAppSave = 0)
            btnRL.Enabled = (.IsAllowRL AndAlso _List.iAppSave = 1)
            nudiLevel.Value = .iLevel
            nudiLevelSave.Value = .iLevelSave
            nudMaxAmount.Value = .MaxAmount
            chkIsOver.Checked = .IsOver


            ' Status 0 shows "not approved" and 1 shows "pending". Any other value, such as 2,
            ' shows "approved".
            Select Case iAppStatus
                Case 0
                    txtStatusName.Text = "Không duyệt"
                Case 1
                    txtStatusName.Text = "Đang chờ duyệt"
                Case Else
                    txtStatusName.Text = "Đã duyệt"
            End Select

        End With

    End Sub

    Private Sub Save(ByVal _iAppSave As Byte)
        With _List
            .MRowID = MRowID
            .TransID = TransID
            .Remarks = txtRemarks.Text
            .UserID = JS_UserID
            .iAppSave = _iAppSave
            If .Save Then
                ' Action "AP" is logged when _iAppSave is 1 and "RL" when it is 0. When Save
                ' returns False, nothing is logged or reloaded.
                JS_sAuditLog(TransID, IIf(_iAppSave = 1, "AP", "RL"), DocumentID, 0)
                DataLoad()
            End If
        End With
    End Sub

    Private Sub btnAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAP.Click
        Save(1)
    End Sub

    Private Sub btnRL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRL.Click
        Save(0)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Returns OK whether or not anything was saved.
        Me.DialogResult = DialogResult.OK
    End Sub


    Private Sub cmbTransID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTransID.SelectedIndexChanged
        txtTransName.Text = cmbTransID.ColValue("TransName")
    End Sub

    Private Sub dgvList_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' Rows whose IsLocked value converts to 1 are shaded light gray.
        If JS_fC01(dgvList("IsLocked", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
        End If
    End Sub
End Class
