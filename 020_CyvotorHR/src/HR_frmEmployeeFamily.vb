Imports Cyvotor.Libs
Imports System.Data.SqlClient

''' <summary>
''' One relative of an employee (the rows the family import writes).
''' The dialog of its tab in HR_frmEmployeeList, opened with RowID and Status (2 adds, 3 edits, 1 views).
''' </summary>
Public Class HR_frmEmployeeFamily

    ''' <summary>
    ''' EmpRowID ties the relative to its employee in the save, and EmployeeID is used only for the
    ''' audit entry.
    ''' </summary>
    Public Property EmpRowID As String
    Public Property EmployeeID As String
    ''' <summary>
    ''' The name is kept in the name text box rather than a field, so setting it before ShowDialog
    ''' fills the box the user sees.
    ''' </summary>
    Public Property EmployeeName As String
        Get
            Return txtEmployeeName.Text
        End Get
        Set(value As String)
            txtEmployeeName.Text = value
        End Set
    End Property

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        JS_ActionBar1.Status = Status
        JS_ActionBar1.CloseEnable = True
        ' Two period combos are filled from the same period list before DataLoad, so the saved
        ' PeriodID1 and PeriodID2 codes are set on filled lists.
        ComboAP.JS_sAPPeriodList(cmbPeriodID1)
        ComboAP.JS_sAPPeriodList(cmbPeriodID2)
        DataLoad()
    End Sub

    Private Sub DataLoad()
        ' The lookup is by RowID alone and only the first row is used, so a new RowID from an add
        ' returns no row.
        Dim dtb As DataTable = Libs.Data.JS_fReturnDataTable("HR_spEmployeeFamily_Get", {"@RowID"}, {RowID}, True)
        ' No row means a new entry: dates start at today.
        If dtb.Rows.Count > 0 Then
            txtRefName.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("RefName"), "")
            txtRefRelation.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("RefRelation"), "")
            cldBirthDay.Value = Libs.Funs.JS_fIsNull(dtb.Rows(0)("BirthDay"), Today)
            txtRefIDCard.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("RefIDCard"), "")
            txtRefAddress.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("RefAddress"), "")
            txtRefTel.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("RefTel"), "")
            txtRefTaxCode.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("RefTaxCode"), "")
            ' The check box gets False when the stored IsDependent is null.
            chkIsDependent.Checked = Libs.Funs.JS_fIsNull(dtb.Rows(0)("IsDependent"), False)
            cmbPeriodID1.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("PeriodID1"), "")
            cmbPeriodID2.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("PeriodID2"), "")
            txtRemarks.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("Remarks"), "")
        Else
            ' Only the birth date is reset for a new entry, while the period combos and check box
            ' keep whatever state Me_Load left them in.
            cldBirthDay.Value = Today
        End If
    End Sub

    Private Function BefSave() As Boolean
        ' Name and relation are checked in that order and the first failure stops the save, so the
        ' relation check runs only once a name passes.
        If Libs.Funs.JS_fErrorPro(txtRefName, Status, "") Then Return False
        If Libs.Funs.JS_fErrorPro(txtRefRelation, Status, "") Then Return False
        Return True
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Libs.Common.AP_Code.CNN)
        Dim tnx As SqlTransaction = Nothing
        Try
            cnn.Open()
            tnx = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spEmployeeFamily_Save"
                .Parameters.AddWithValue("@RowID", RowID)
                .Parameters.AddWithValue("@EmpRowID", EmpRowID)
                .Parameters.AddWithValue("@RefName", txtRefName.Text)
                .Parameters.AddWithValue("@RefRelation", txtRefRelation.Text)
                .Parameters.AddWithValue("@BirthDay", cldBirthDay.Value)
                .Parameters.AddWithValue("@RefIDCard", txtRefIDCard.Text)
                .Parameters.AddWithValue("@RefAddress", txtRefAddress.Text)
                .Parameters.AddWithValue("@RefTel", txtRefTel.Text)
                .Parameters.AddWithValue("@RefTaxCode", txtRefTaxCode.Text)
                ' IsDependent is sent as the check box's Boolean, and the periods as the combos'
                ' text.
                .Parameters.AddWithValue("@IsDependent", chkIsDependent.Checked)
                .Parameters.AddWithValue("@PeriodID1", cmbPeriodID1.Text)
                .Parameters.AddWithValue("@PeriodID2", cmbPeriodID2.Text)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            ' OK is set only after the commit, which also closes the modal dialog, and on failure
            ' the dialog stays open with the entered values.
            Me.DialogResult = DialogResult.OK
            ' This logs "Add" only when Status is 2, and the entry is keyed by EmployeeID rather
            ' than by the relative's RowID.
            Libs.Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), EmployeeID, 0)
        Catch ex As Exception
            Try
                ' If opening failed, tnx is still Nothing, and the inner Try swallows the
                ' rollback's own error so that the first message reaches the user.
                tnx.Rollback()
            Catch ex1 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub
End Class
