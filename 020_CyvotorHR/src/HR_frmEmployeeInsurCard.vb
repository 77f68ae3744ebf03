Imports Cyvotor.Libs
Imports System.Data.SqlClient

''' <summary>
''' One health insurance card (BHYT) of an employee.
''' The dialog of its tab in HR_frmEmployeeList, opened with RowID and Status (2 adds, 3 edits, 1 views).
''' </summary>
Public Class HR_frmEmployeeInsurCard

    ''' <summary>
    ''' EmpRowID links the card to its employee when saved, and EmployeeID is only the audit key.
    ''' </summary>
    Public Property EmpRowID As String
    Public Property EmployeeID As String
    ''' <summary>
    ''' The name is backed by the name text box, so the value the list form sets before ShowDialog
    ''' is the one displayed.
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
        ' The hospital list is filled before DataLoad so that the loaded HIHospitalID text is set
        ' on a filled combo.
        ComboHR.JS_sHCHospitalList(cmbHIHospitalID, "", True)
        DataLoad()
    End Sub

    Private Sub DataLoad()
        ' Only row 0 is read. The list form's add passes a new id from JS_NewID, which finds no
        ' row and falls to the Else branch.
        Dim dtb As DataTable = Libs.Data.JS_fReturnDataTable("HR_spEmployeeInsurCard_Get", {"@RowID"}, {RowID}, True)
        ' No row means a new entry: dates start at today.
        If dtb.Rows.Count > 0 Then
            txtInsurHealthNo.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("InsurHealthNo"), "")
            cmbHIHospitalID.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("HIHospitalID"), "")
            cldDate1.Value = Libs.Funs.JS_fIsNull(dtb.Rows(0)("Date1"), Today)
            cldDate2.Value = Libs.Funs.JS_fIsNull(dtb.Rows(0)("Date2"), Today)
            txtRemarks.Text = Libs.Funs.JS_fIsNull(dtb.Rows(0)("Remarks"), "")
        Else
            cldDate1.Value = Today
            cldDate2.Value = Today
        End If
    End Sub

    Private Function BefSave() As Boolean
        ' The card number is checked first, then the hospital, and the first field JS_fErrorPro
        ' flags stops the save so that later checks do not run.
        If Libs.Funs.JS_fErrorPro(txtInsurHealthNo, Status, "") Then Return False
        If Libs.Funs.JS_fErrorPro(cmbHIHospitalID, Status, "") Then Return False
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
                ' A CommandTimeout of 0 lets the save run without an ADO.NET time limit.
                .CommandTimeout = 0
                .Transaction = tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spEmployeeInsurCard_Save"
                .Parameters.AddWithValue("@RowID", RowID)
                .Parameters.AddWithValue("@EmpRowID", EmpRowID)
                .Parameters.AddWithValue("@InsurHealthNo", txtInsurHealthNo.Text)
                .Parameters.AddWithValue("@HIHospitalID", cmbHIHospitalID.Text)
                .Parameters.AddWithValue("@Date1", cldDate1.Value)
                .Parameters.AddWithValue("@Date2", cldDate2.Value)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            ' This is set only after the commit, and the list form reloads its card grid after
            ' ShowDialog regardless of this result.
            Me.DialogResult = DialogResult.OK
            ' Status 2 logs "Add" and every other value logs "Edit", and the list form's
            ' double-click opens this dialog with Status 1.
            Libs.Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), EmployeeID, 0)
        Catch ex As Exception
            Try
                ' tnx stays Nothing when Open fails, so Rollback itself may throw, and the empty
                ' Catch keeps the original error for the message below.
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
