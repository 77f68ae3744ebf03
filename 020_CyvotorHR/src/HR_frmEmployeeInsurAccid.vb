' Loads one record by RowID into the form's controls and saves edits back through a stored
' procedure. DataLoad runs on form load and fills the date, fee, remarks and creator fields from
' the first row returned. Save runs BefSave, then sends RowID, EmpRowID and the control values in
' one transaction. On commit it sets DialogResult to OK.
Imports System.Data.SqlClient

Public Class HR_frmEmployeeInsurAccid

    Public Property EmpRowID As String
    Public Property EmployeeID As String
    ''' <summary>
    ''' Reads and writes the text box directly, with no backing field.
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
        ' A NumericUpDown throws if Value is set below Minimum, so a negative stored fee would
        ' fail on load.
        nudInsurFee.Minimum = 0
        JS_ActionBar1.Status = Status
        JS_ActionBar1.CloseEnable = True

        DataLoad()
    End Sub

    Private Sub DataLoad()
        Dim dtb As New DataTable, str As String
        str = "HR_spEmployeeInsurAccid_Get"
        dtb = Libs.Data.JS_fReturnDataTable(str, _
                                            {"@RowID"}, _
                                            {RowID}, _
                                            True)

        ' With no row, the controls keep their designer defaults.
        If dtb.Rows.Count > 0 Then
            cldDate1.Value = dtb.Rows(0)("Date1")
            cldDate2.Value = dtb.Rows(0)("Date2")
            nudInsurFee.Value = dtb.Rows(0)("InsurFee")
            txtRemarks.Text = dtb.Rows(0)("Remarks")
            txtCreatorID.Text = dtb.Rows(0)("CreatorID")
            cldCreatedDate.Value = dtb.Rows(0)("CreatedDate")

        End If

    End Sub

#Region "Skill Function"

    Private Function BefSave() As Boolean
        ' A True result from JS_fErrorPro means the fee failed the check, so saving stops.
        If Libs.Funs.JS_fErrorPro(nudInsurFee, Status, "") = True Then Return False
        Return True
    End Function

#End Region

#Region "Action Bar"

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Exit Sub
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Libs.Common.AP_Code.CNN)

        Dim tnx As SqlTransaction = Nothing
        Try
            cnn.Open()
            ' The procedure's writes either all commit or are all rolled back.
            tnx = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' Zero removes the command time limit.
                .CommandTimeout = 0
                .Transaction = tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spEmployeeInsurAccid_Save"

                .Parameters.AddWithValue("@RowID", RowID)
                .Parameters.AddWithValue("@EmpRowID", EmpRowID)
                .Parameters.AddWithValue("@InsurFee", nudInsurFee.Value)

                .Parameters.AddWithValue("@Date1", cldDate1.Value)
                .Parameters.AddWithValue("@Date2", cldDate2.Value)

                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                ' The creator sent is the current user, not the loaded txtCreatorID.
                .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)

                .ExecuteNonQuery()
            End With
            tnx.Commit()
            ' This closes a modal form and tells the caller the save succeeded. After an error the
            ' form stays open.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' If Open fails, tnx is still Nothing. This inner Try swallows that rollback error, so
            ' the original message is still shown.
            Try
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

#End Region


End Class
