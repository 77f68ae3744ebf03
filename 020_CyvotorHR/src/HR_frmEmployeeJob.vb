Imports Cyvotor.Libs
Imports System.Data.SqlClient

''' <summary>
''' One job position of an employee (the rows the job import writes).
''' The dialog of its tab in HR_frmEmployeeList, opened with RowID and Status (2 adds, 3 edits, 1 views).
''' </summary>
Public Class HR_frmEmployeeJob

    ''' <summary>
    ''' EmpRowID ties the job record to its employee in the save, and EmployeeID only keys the audit
    ''' entry.
    ''' </summary>
    Public Property EmpRowID As String
    Public Property EmployeeID As String
    ''' <summary>
    ''' This reads and writes the name text box, so a name set before ShowDialog is shown as given.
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
        ' All four lists are filled before DataLoad, so the loaded department, title, manager and
        ' signer codes are set on filled combos.
        ComboAP.JS_sAPDepartmentList(cmbDepartmentID, "", True, True, True)
        ComboHR.JS_sHCJobTitleList(cmbJobTitleID, "", True)
        ' The manager and signer lists get the same QuitID filter string, so both are chosen from
        ' the same set of employees.
        ComboHR.JS_sHREmployeeList(cmbManagerID, "(QuitID<='Q02')")
        ComboHR.JS_sHREmployeeList(cmbSignerID, "(QuitID<='Q02')")
        DataLoad()
    End Sub

    Private Sub DataLoad()
        ' The record is read through the job history procedure and only row 0 is used, so an add's
        ' fresh RowID finds no row.
        Dim dtb As DataTable = Libs.Data.JS_fReturnDataTable("HR_spEmployeeJobHistory_Get", {"@RowID"}, {RowID}, True)
        ' No row means a new entry: dates start at today.
        If dtb.Rows.Count > 0 Then
            txtDecisionNo.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("DecisionNo"), "")
            cldDecisionDate.Value = Libs.Funs.JS_fIsNull(dtb.Rows(0)("DecisionDate"), Today)
            cldBeginDate.Value = Libs.Funs.JS_fIsNull(dtb.Rows(0)("BeginDate"), Today)
            cmbDepartmentID.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("DepartmentID"), "")
            cmbJobTitleID.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("JobTitleID"), "")
            cmbManagerID.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("ManagerID"), "")
            cmbSignerID.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("SignerID"), "")
            cldSignerDate.Value = Libs.Funs.JS_fIsNull(dtb.Rows(0)("SignerDate"), Today)
            txtRemarks.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("Remarks"), "")
        Else
            cldDecisionDate.Value = Today
            cldBeginDate.Value = Today
            cldSignerDate.Value = Today
        End If
    End Sub

    Private Function BefSave() As Boolean
        ' Decision number, department and job title are required and checked in that order, and
        ' the first True from JS_fErrorPro stops the save.
        If Libs.Funs.JS_fErrorPro(txtDecisionNo, Status, "") Then Return False
        If Libs.Funs.JS_fErrorPro(cmbDepartmentID, Status, "") Then Return False
        If Libs.Funs.JS_fErrorPro(cmbJobTitleID, Status, "") Then Return False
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
                .CommandText = "HR_spEmployeeJobHistory_Save"
                .Parameters.AddWithValue("@RowID", RowID)
                .Parameters.AddWithValue("@EmpRowID", EmpRowID)
                .Parameters.AddWithValue("@DecisionNo", txtDecisionNo.Text)
                .Parameters.AddWithValue("@DecisionDate", cldDecisionDate.Value)
                .Parameters.AddWithValue("@BeginDate", cldBeginDate.Value)
                .Parameters.AddWithValue("@DepartmentID", cmbDepartmentID.Text)
                .Parameters.AddWithValue("@JobTitleID", cmbJobTitleID.Text)
                ' Manager and signer are optional and are sent as whatever text the combos hold.
                .Parameters.AddWithValue("@ManagerID", cmbManagerID.Text)
                .Parameters.AddWithValue("@SignerID", cmbSignerID.Text)
                .Parameters.AddWithValue("@SignerDate", cldSignerDate.Value)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                ' BranchID is not a field of this dialog: it is read from the BranchID column of
                ' the selected department and sent as an empty string when that value is null.
                .Parameters.AddWithValue("@BranchID", JS_fIsNull(cmbDepartmentID.ColValue("BranchID"), ""))
                ' AutomaticText is always sent empty from this dialog.
                .Parameters.AddWithValue("@AutomaticText", "")
                .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            ' OK is set only after the commit, so on failure no DialogResult is set and the dialog
            ' stays open for another try.
            Me.DialogResult = DialogResult.OK
            ' Status 2 logs "Add" and any other value logs "Edit", and the entry is keyed by
            ' EmployeeID.
            Libs.Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), EmployeeID, 0)
        Catch ex As Exception
            Try
                ' tnx is Nothing if Open or BeginTransaction failed, and the inner Catch swallows
                ' the rollback's error so that the save's own message is shown.
                tnx.Rollback()
            Catch ex1 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released in Finally on both paths, so each save uses
            ' a fresh connection.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub
End Class
