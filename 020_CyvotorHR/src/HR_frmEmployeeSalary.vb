Imports Cyvotor.Libs.JS_Function

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HR_frmEmployeeSalary
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Every WithEvents field below stays Nothing until InitializeComponent assigns it, so no
    ''' control may be touched before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container exists only if the designer added non-control components such as
            ' ToolTip1. Managed objects are released only on an explicit Dispose, not during
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its handle and child controls even
            ' if disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents nudiUF As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudiJL As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudiHI As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudiSI As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudWorkHour As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmbPITID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudBonusSalary As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudMonthlySalary As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsApp As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents btnApp As Cyvotor.Libs.JS_Button
    ''' <summary>
    ''' These are DotNetBar items rather than Control objects, so they are not found by walking the
    ''' form's Controls collection.
    ''' </summary>
    Friend WithEvents btnAP As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnRL As DevComponents.DotNetBar.ButtonItem

    ''' <summary>
    ''' The field initializer runs after the base constructor and before InitializeComponent, so
    ''' each form instance gets its own setup object.
    ''' </summary>
    Private _HR As Cyvotor.Libs.JS_HRSetup = New Cyvotor.Libs.JS_HRSetup
#Region "Property"
    ''' <summary>
    ''' 是否正在加载
    ''' </summary>
    ''' <remarks></remarks>
    Private _IsLoading As Boolean = False
    ''' <summary>
    ''' 员工行ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property EmpRowID As String
    ''' <summary>
    ''' 员工ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property EmployeeID As String
    ''' <summary>
    ''' 名称
    ''' </summary>
    ''' <remarks></remarks>
    Public Property EmployeeName As String
    ''' <summary>
    ''' A decision whose values a new one (Status 2) starts from; "" starts from the HR setup.
    ''' </summary>
    Public Property CopyID As String = ""
    Private _Trans As Cyvotor.Libs.JS_Trans
#End Region

#Region "Function"
    ''' <summary>
    ''' Fills every field from one stored decision row, or from defaults when no row comes back,
    ''' then applies the add-mode rules and recalculates the monthly total. _IsLoading is held True
    ''' the whole time so the ValueChanged and SelectedIndexChanged handlers below neither look up
    ''' scale salaries nor recalculate while fields are being set.
    ''' </summary>
    Private Sub DataLoad()
        _IsLoading = True
        ' With CopyID empty the form's own RowID is read; otherwise the copied decision's row is
        ' read. Because Save always writes under RowID, a copy produces a separate decision rather
        ' than changing the source.
        Dim dt As DataTable = Libs.Data.JS_fReturnDataTable("HR_spEmployeeSalary_Get", New String() {"@RowID"}, New Object() {IIf(CopyID = "", RowID, CopyID)}, True)
        ' No row means a new decision with nothing to copy, so the Else branch fills defaults
        ' instead.
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                txtDecisionNo.Text = Libs.Funs.JS_fIsNull(.Item("DecisionNo"), "")
                cldDecisionDate.Value = .Item("DecisionDate")
                cldEffectDate.Value = .Item("EffectDate")
                cmbSignerID.Text = Libs.Funs.JS_fIsNull(.Item("SignerID"), "")
                cldSignerDate.Value = .Item("SignerDate")
                txtRemarks.Text = Libs.Funs.JS_fIsNull(.Item("Remarks"), "")
                cmbSalaryID.Text = Libs.Funs.JS_fIsNull(.Item("SalaryID"), "")
                cmbOrglID.Text = Libs.Funs.JS_fIsNull(.Item("OrglID"), "")
                cmbPITID.Text = Libs.Funs.JS_fIsNull(.Item("PITID"), "")
                cmbSalaryScaleID1.Text = Libs.Funs.JS_fIsNull(.Item("SalaryScaleID1"), "")
                cmbSalaryScaleID2.Text = Libs.Funs.JS_fIsNull(.Item("SalaryScaleID2"), "")
                ' These numeric columns are assigned directly, with no null fallback like the text
                ' fields have.
                nudScaleNo1.Value = .Item("ScaleNo1")
                nudScaleNo2.Value = .Item("ScaleNo2")
                nudDayStd.Value = .Item("DayStd")
                nudWorkHour.Value = .Item("WorkHour")
                nudInsurSalary.Value = .Item("InsurSalary")
                nudBasicSalary.Value = .Item("BasicSalary")
                nudBonusSalary.Value = .Item("BonusSalary")
                nudSalaryRate.Value = .Item("SalaryRate")
                nudIncreaseDue.Value = .Item("IncreaseDue")
                nudiSI.Value = .Item("iInsurSocial")
                nudiHI.Value = .Item("iInsurHealth")
                nudiJL.Value = .Item("iInsurJobless")
                nudiUF.Value = .Item("iUnionFee")
                nudiPIT.Value = .Item("iPIT")
                chkIsJobTrial.Checked = .Item("IsJobTrial")
                chkIsLocked.Checked = .Item("IsLocked")
                ' The stored approval level maps to the checkbox as 2 or more checked, below 2
                ' unchecked; Save writes it back as 2 or 1.
                chkIsApp.Checked = .Item("iApp") >= 2
            End With
        Else
            ' Defaults for a new decision: today's dates, day standard and work hours from the HR
            ' setup, a 100 salary rate, and the social, health, jobless and PIT flags set to 1.
            ' The union-fee flag comes from the HR setup.
            cldDecisionDate.Value = Today
            cldEffectDate.Value = Today
            cldSignerDate.Value = Today
            nudDayStd.Value = _HR.DayStd
            nudWorkHour.Value = _HR.WorkHour
            nudSalaryRate.Value = 100
            nudiSI.Value = 1 : nudiHI.Value = 1 : nudiJL.Value = 1 : nudiUF.Value = _HR.iUF : nudiPIT.Value = 1
        End If
        If Status = 2 Then
            ' A new or copied decision gets its own number and waits for approval when the transaction asks for it.
            If CopyID <> "" Then txtDecisionNo.Text = ""
            chkIsApp.Checked = Not _Trans.IsApp
            chkIsLocked.Checked = False
        End If
        _IsLoading = False
        ' Runs after _IsLoading is reset because the salary handlers skipped their recalculation
        ' during loading. Without it the monthly salary would keep whatever value the control
        ' held.
        SalaryCalc()
    End Sub

    ''' <summary>
    ''' The monthly salary shown: time salary plus insurance salary.
    ''' </summary>
    Private Sub SalaryCalc()
        ' Bonus salary is not part of the total. For example, basic 5,000,000 plus insurance
        ' 3,000,000 shows 8,000,000 whatever the bonus is.
        nudMonthlySalary.Value = nudBasicSalary.Value + nudInsurSalary.Value
    End Sub

    ''' <summary>
    ''' With salary scales in use (HR setup), the salary of a scale and step; otherwise _Value unchanged.
    ''' </summary>
    Private Function ScaleSalary(ByVal _ScaleID As String, ByVal _ScaleNo As Decimal, ByVal _Value As Decimal) As Decimal
        ' Any one of these conditions leaves the caller's current value in place: loading, Status
        ' below 2, scales turned off in the HR setup, or no scale chosen. For example, changing a
        ' step while viewing at Status 1 leaves the salary untouched.
        If _IsLoading OrElse Status < 2 OrElse Not _HR.IsUseScale OrElse _ScaleID = "" Then Return _Value
        Dim dt As DataTable = Libs.Data.JS_fReturnDataTable("HR_spSalaryScale_Get", New String() {"@SalaryScaleID", "@ScaleNo"}, New Object() {_ScaleID, _ScaleNo}, True)
        ' An unknown scale and step pair also keeps the current value, and so does a null first
        ' column in the first returned row.
        If dt.Rows.Count = 0 Then Return _Value
        Return Libs.Funs.JS_fIsNull(dt.Rows(0)(0), _Value)
    End Function

    Private Function BefSave() As Boolean
        ' Or rather than OrElse, so all three checks run even after one has already returned True.
        If Libs.Funs.JS_fErrorPro(txtDecisionNo, Status, "") _
           Or Libs.Funs.JS_fErrorPro(cmbSalaryID, Status, "") _
           Or Libs.Funs.JS_fErrorPro(cmbOrglID, Status, "") Then
            Return False
        End If
        Return True
    End Function

    Private Function Save() As Boolean
        ' Stays False unless the commit succeeds, so the caller skips the audit log and keeps the
        ' form open on any failure.
        Save = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            ' The named transaction lets the single save procedure be undone as a whole if it
            ' throws.
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' A timeout of 0 makes the command wait with no time limit.
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spEmployeeSalary_Save"
                ' Both adding and editing go through this one procedure, keyed by RowID.
                .Parameters.AddWithValue("@RowID", RowID)
                .Parameters.AddWithValue("@EmpRowID", EmpRowID)
                .Parameters.AddWithValue("@DecisionNo", txtDecisionNo.Text)
                .Parameters.AddWithValue("@DecisionDate", cldDecisionDate.Value)
                .Parameters.AddWithValue("@SalaryID", cmbSalaryID.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@SalaryScaleID1", cmbSalaryScaleID1.Text)
                .Parameters.AddWithValue("@SalaryScaleID2", cmbSalaryScaleID2.Text)
                .Parameters.AddWithValue("@ScaleNo1", nudScaleNo1.Value)
                .Parameters.AddWithValue("@ScaleNo2", nudScaleNo2.Value)
                .Parameters.AddWithValue("@DayStd", nudDayStd.Value)
                .Parameters.AddWithValue("@WorkHour", nudWorkHour.Value)
                .Parameters.AddWithValue("@InsurSalary", nudInsurSalary.Value)
                .Parameters.AddWithValue("@BasicSalary", nudBasicSalary.Value)
                .Parameters.AddWithValue("@BonusSalary", nudBonusSalary.Value)
                .Parameters.AddWithValue("@SalaryRate", nudSalaryRate.Value)
                .Parameters.AddWithValue("@IncreaseDue", nudIncreaseDue.Value)
                .Parameters.AddWithValue("@iInsurSocial", nudiSI.Value)
                .Parameters.AddWithValue("@iInsurHealth", nudiHI.Value)
                .Parameters.AddWithValue("@iInsurJobless", nudiJL.Value)
                .Parameters.AddWithValue("@iUnionFee", nudiUF.Value)
                .Parameters.AddWithValue("@iPIT", nudiPIT.Value)
                .Parameters.AddWithValue("@IsJobTrial", chkIsJobTrial.Checked)
                .Parameters.AddWithValue("@PITID", cmbPITID.Text)
                .Parameters.AddWithValue("@EffectDate", cldEffectDate.Value)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@SignerID", cmbSignerID.Text)
                .Parameters.AddWithValue("@SignerDate", cldSignerDate.Value)
                ' The Tag is set only by btnID_Click, so a typed decision number sends an empty
                ' text here.
                .Parameters.AddWithValue("@AutomaticText", Libs.Funs.JS_fIsNull(txtDecisionNo.Tag, ""))
                ' The checkbox becomes iApp 2 when checked and 1 when not, mirroring how DataLoad
                ' reads it back.
                .Parameters.AddWithValue("@iApp", IIf(chkIsApp.Checked, 2, 1))
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)
                .Parameters.AddWithValue("@Selected", 1)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            Save = True
        Catch ex As Exception
            Try
                ' If Open or BeginTransaction threw, tran is still Nothing. The inner Try swallows
                ' that failure, and any failed rollback, so the original message is the one shown.
                tran.Rollback()
            Catch ex1 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Private Function App(ByVal _iApp As Byte) As Boolean
        ' Changes only the approval level of the stored row, outside Save. Unsaved edits on the
        ' form are neither written nor needed. The Boolean it returns decides whether the approve
        ' or release handlers flip the checkbox.
        Return Libs.Data.JS_fExecuteNonQuery("UPDATE HR_tblEmployeeSalary SET iApp=@iApp WHERE (RowID=@RowID)", New String() {"@iApp", "@RowID"}, New Object() {_iApp, RowID}, False)
    End Function
#End Region

#Region "Event"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must be created before DataLoad, which reads _Trans.IsApp when Status is 2.
        _Trans = New Cyvotor.Libs.JS_Trans(TransID)
        txtEmployeeName.Text = EmployeeName
        ' The lists are filled first, and DataLoad then sets their Text from the loaded codes. The
        ' signer list is limited to employees whose QuitID is 'Q02' or lower.
        Cyvotor.Libs.ComboHR.JS_sHCSalaryList(cmbSalaryID, "", False)
        Cyvotor.Libs.ComboHR.JS_sHRSalaryScale(cmbSalaryScaleID1, "", True)
        Cyvotor.Libs.ComboHR.JS_sHRSalaryScale(cmbSalaryScaleID2, "", True)
        Cyvotor.Libs.ComboHR.JS_sHIPITList(cmbPITID, "", True)
        Cyvotor.Libs.ComboHR.JS_sHREmployeeList(cmbSignerID, "(QuitID<='Q02')")
        Cyvotor.Libs.ComboCF.JS_sCFForgList(cmbOrglID, "")
        DataLoad()
        ' Set after DataLoad, so any StatusChanged raised here sees the loaded approval checkbox
        ' when enabling approve and release.
        JS_ActionBar1.Status = Status
        JS_ActionBar1.CloseEnable = True
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        If Not Save() Then Exit Sub
        ' Status 2 logs "Add" and every other status logs "Edit". The log key joins the employee
        ' ID and the decision number with a hyphen.
        Libs.Subs.JS_sAuditLog(TransID, IIf(Status = 2, "Add", "Edit"), EmployeeID & "-" & txtDecisionNo.Text, 0)
        ' Setting DialogResult closes the form when it was shown as a dialog and tells the caller
        ' the save succeeded.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Generating a decision number is possible only at Status 2 or higher.
        btnID.Enabled = Status > 1
        ' Approve only an unapproved decision and release only an approved one, and neither while editing.
        btnApp.Enabled = Status = 1
        btnAP.Enabled = Status = 1 AndAlso CanAP AndAlso Not chkIsApp.Checked
        btnRL.Enabled = Status = 1 AndAlso CanRL AndAlso chkIsApp.Checked
    End Sub

    ''' <summary>
    ''' Asks the numbering service for a document number based on the transaction and the decision
    ''' date. The number is kept only on success, and its automatic text goes into the Tag for Save
    ''' to pass on.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        With New Cyvotor.Libs.JS_Automatic
            .TransID = TransID
            .TransDate = cldDecisionDate.Value
            If .CreateID() Then
                txtDecisionNo.Text = .DocumentID
                txtDecisionNo.Tag = .AutomaticText
            End If
        End With
    End Sub

    Private Sub btnAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAP.Click
        ' In a single-line If, every statement after Then runs only when App succeeds. Resetting
        ' the bar status refreshes the button states so that release replaces approve.
        If App(2) Then chkIsApp.Checked = True : JS_ActionBar1.Status = 1
    End Sub

    Private Sub btnRL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRL.Click
        ' Releases back to level 1, which clears the checkbox and lets approve be used again.
        If App(1) Then chkIsApp.Checked = False : JS_ActionBar1.Status = 1
    End Sub

    Private Sub cmbSalaryID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalaryID.SelectedIndexChanged
        ' Column 1 of the selected salary row supplies the name shown beside the code.
        txtSalaryName.Text = cmbSalaryID.ColValue(1)
    End Sub

    Private Sub cmbSalaryScaleID1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalaryScaleID1.SelectedIndexChanged
        ' Scale 1 and its step drive the basic salary. A change here goes on to fire
        ' nudBasicSalary_ValueChanged, which updates the monthly total.
        nudBasicSalary.Value = ScaleSalary(cmbSalaryScaleID1.Text, nudScaleNo1.Value, nudBasicSalary.Value)
    End Sub

    Private Sub nudScaleNo1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudScaleNo1.ValueChanged
        nudBasicSalary.Value = ScaleSalary(cmbSalaryScaleID1.Text, nudScaleNo1.Value, nudBasicSalary.Value)
    End Sub

    Private Sub cmbSalaryScaleID2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalaryScaleID2.SelectedIndexChanged
        ' Scale 2 and its step drive the insurance salary in the same way, and through it the
        ' monthly total.
        nudInsurSalary.Value = ScaleSalary(cmbSalaryScaleID2.Text, nudScaleNo2.Value, nudInsurSalary.Value)
    End Sub

    Private Sub nudScaleNo2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudScaleNo2.ValueChanged
        nudInsurSalary.Value = ScaleSalary(cmbSalaryScaleID2.Text, nudScaleNo2.Value, nudInsurSalary.Value)
    End Sub

    Private Sub nudBasicSalary_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudBasicSalary.ValueChanged
        ' Skipped while loading, since DataLoad recalculates once at its end.
        If Not _IsLoading Then SalaryCalc()
    End Sub

    Private Sub nudInsurSalary_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInsurSalary.ValueChanged
        If Not _IsLoading Then SalaryCalc()
    End Sub
#End Region
End Class
