' Edits one employee pause record: it loads the row matching RowID into the date pickers, remarks
' box and shift combo, or defaults the dates to today and blanks the other fields for a new
' record. On Save, it checks the remarks and shift, then calls HR_spEmployeePause_Save inside a
' transaction and writes an audit entry.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Public Class HR_frmEmployeePause

    Public Property EmpRowID As String
    Public Property EmployeeID As String
    ''' <summary>
    ''' This property has no backing field. It reads and writes the text box directly, so it only
    ''' holds a value once the form's controls exist.
    ''' </summary>
    Public Property EmployeeName As String
        Get
            Return txtEmployeeName.Text
        End Get
        Set(value As String)
            txtEmployeeName.Text = value
        End Set
    End Property

    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        JS_ActionBar1.Status = Me.Status
        JS_ActionBar1.CloseEnable = True
        ' The shift list is filled before DataLoad, so the stored ShiftID is set on a combo that
        ' already has its items.
        Call ComboHR.JS_sHCShiftList(cmbShiftID, "", True)
        Call DataLoad()
    End Sub

    Private Sub DataLoad()
        Dim dt As New DataTable
        ' Only the first returned row is used. When no row matches, the Else branch sets defaults
        ' for a new record.
        dt = Data.JS_fReturnDataTable("SELECT * FROM HR_tblEmployeePause WHERE (RowID=@RowID)", New String() {"@RowID"}, New Object() {RowID}, False)
        If dt.Rows.Count > 0 Then
            cldDate1.Value = dt.Rows(0)("Date1")
            cldDate2.Value = dt.Rows(0)("Date2")
            ' Remarks and ShiftID fall back to an empty string when the column is DBNull.
            txtRemarks.Text = JS_fIsNull(dt.Rows(0)("Remarks"), "")
            cmbShiftID.Text = JS_fIsNull(dt.Rows(0)("ShiftID"), "")
        Else
            cldDate1.Value = Today
            cldDate2.Value = Today
            txtRemarks.Text = ""
            cmbShiftID.Text = ""
        End If
    End Sub

    Private Function BefSave() As Boolean
        ' Each check returns at the first failing control, so remarks are validated before the
        ' shift.
        If JS_fErrorPro(txtRemarks, Status, "") Then Return False
        If JS_fErrorPro(cmbShiftID, Status, "") Then Return False
        Return True
    End Function

    Private Sub JS_ActionBar1_SaveClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        Dim Sqlcmd As New SqlCommand
        Dim Sqlcnn As New SqlConnection(Common.AP_Code.CNN)
        Dim oTransaction As SqlTransaction
        Try
            Sqlcnn.Open()
            oTransaction = Sqlcnn.BeginTransaction("A")

            With Sqlcmd
                .Connection = Sqlcnn
                .CommandTimeout = 0
                .Transaction = oTransaction
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spEmployeePause_Save"
                .Parameters.AddWithValue("@RowID", RowID)
                .Parameters.AddWithValue("@EmpRowID", EmpRowID)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@Date1", cldDate1.Value)
                .Parameters.AddWithValue("@Date2", cldDate2.Value)
                .Parameters.AddWithValue("@ShiftID", cmbShiftID.Text)
                .ExecuteNonQuery()
            End With
            oTransaction.Commit()
            ' DialogResult becomes OK only after Commit succeeds. The audit action is "Add" when
            ' Status is 2 and "Edit" otherwise.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            '............................Audit Log...............................
            Call Subs.JS_sAuditLog(MenuID, IIf(Me.Status = 2, "Add", "Edit"), EmployeeID & "-" & txtRemarks.Text, 0)
            '............................End Audit Log...........................
        Catch ex As Exception
            Try
                ' Rollback has its own Try, so a failed rollback (for example, when Open threw
                ' before the transaction existed) still lets the original error message be shown.
                oTransaction.Rollback()
            Catch e1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether or not the save succeeded.
            Sqlcnn.Close()
            Sqlcnn.Dispose()
            Sqlcmd.Dispose()
        End Try
    End Sub

End Class
