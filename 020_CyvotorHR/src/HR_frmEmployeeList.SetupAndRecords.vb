Imports Cyvotor.Libs
Imports DevComponents.DotNetBar
Imports System.Drawing

Imports System.IO               '文件操作
Imports System.Runtime.InteropServices  '内存操作

Partial Public Class HR_frmEmployeeList
    Inherits Libs.JS_Form

#Region "全局变量"
#End Region

#Region "私有方法"
    Private Sub Grid()
        ' The column set comes from the layout stored under MenuID for this grid, as in GridSub
        ' for the tab grids.
        Dim Col As New JS_GridCol(MenuID, Me.dgvList)

        With Me.dgvList

            ' Columns are not generated from the bound data source, so only columns defined on the
            ' grid are shown.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False     '禁止自动添加行
            .AllowUserToDeleteRows = False  '禁止删除行

            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True

            .CreatePanel()      '查询条

            ' SQLSelect stays empty. The rows come from HR_spEmployeeList_Find in
            ' dgvList_FindClick, which passes dgvList.SQLWhere as @Where.
            .SQLSelect = ""
            ' ISNULL maps a missing IsRead to 1, so rows with no value still meet this condition.
            ' The alias B must exist in the grid's query.
            .SQLException = "(ISNULL(B.IsRead,1)=1)"
            ' This is a string comparison, so codes are ordered character by character: Q01 and
            ' Q02 pass but Q03 does not. A NULL QuitID never satisfies it. The alias E must exist
            ' in the grid's query.
            .SQLNoRow = "(E.QuitID<='Q02')"
        End With

    End Sub

    ''' <summary>
    ''' The tab grids: columns from the grid layouts, read only; rows are changed through the tab's dialog.
    ''' </summary>
    Private Sub GridSub(ByVal _ID As String, ByVal _Grid As Object)
        ' Same setup as Grid, but each tab grid loads its layout under its own ID (HRES, HREJ and
        ' so on) instead of MenuID.
        Dim _Col As New JS_GridCol(_ID, _Grid)
        ' _Grid is typed Object, so these members are resolved at run time. Any object passed in
        ' must expose them, or the call fails when the line runs.
        With _Grid
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub

    ''' <summary>
    ''' Fills every picker before Bind runs, so each bound combo has its list when the first
    ''' employee row is shown. Me_Load calls it first for that reason.
    ''' </summary>
    Private Sub Combo()
        ComboAP.JS_sAPSystemList(cmbGender, "Gender", "")
        ComboAP.JS_sAPSystemList(cmbP_Blood, "Blood", "")
        ComboAP.JS_sAPSystemList(cmbQuitID, "QuitID", "")
        ComboCF.JS_sCFNationList(cmbNationID, "", True)
        ComboHR.JS_sHCReligionList(cmbReligionID, "", True)
        ComboHR.JS_sHCEthnicList(cmbEthnicID, "", True)
        ComboHR.JS_sHCMaritalList(cmbMaritalID, "", True)
        ComboHR.JS_sHCDegreeList(cmbDegreeID, "", True)
        ComboHR.JS_sHCJobTitleList(cmbJobTitleID, "", True)
        ComboAP.JS_sAPDepartmentList(cmbDepartmentID, "", True, True, True)
        ' Managers and signers are limited to employees whose QuitID sorts at or before Q02, by
        ' string order. This is the same condition Grid gives dgvList as SQLNoRow.
        ComboHR.JS_sHREmployeeList(cmbManagerID, "(QuitID<='Q02')")
        ComboHR.JS_sHREmployeeList(cmbSignerID, "(QuitID<='Q02')")
        ComboCF.JS_sCFBankList(cmbBankID, "", True)
        ComboAP.JS_sAPPeriodList(cmbInsurPeriodID)
        ComboAP.JS_sAPUserList(cmbUserID)
        ' The four province pickers share one source. The two district pickers below use the
        ' district table, whose ProvinceID column the address handlers read to keep province and
        ' district matched.
        For Each _cmb As JS_ComboEx In New JS_ComboEx() {cmbIDProvinceID, cmbNativeProvinceID, cmbP_ProvinceID1, cmbP_ProvinceID2}
            ComboList(_cmb, "CF_tblProvinceList", "ProvinceID", "CFP")
        Next
        ComboList(cmbP_DistrictID1, "CF_tblDistrictList", "DistrictID", "CFQ")
        ComboList(cmbP_DistrictID2, "CF_tblDistrictList", "DistrictID", "CFQ")
    End Sub

    ''' <summary>
    ''' Provinces and districts: "SELECT * FROM table", on the shape of the ComboCF pickers.
    ''' </summary>
    Private Sub ComboList(ByVal cmb As JS_ComboEx, ByVal _Table As String, ByVal _ID As String, ByVal _SearchID As String)
        ' The combo shows two columns with filter and headers. The query is built by joining
        ' _Table and _ID into the text, so both must be plain table and column names as passed by
        ' Combo.
        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = _Table
            .SQLValueMember = _ID
            .SQLSearchID = _SearchID
            .SQLSource = "SELECT * FROM " & _Table & " ORDER BY " & _ID
            ' DataLoad runs SQLSource right away, so each list is fetched once when the form loads
            ' and is not refreshed afterwards.
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Binds every employee field to bds, the binding source over _dtList. It must run after Combo
    ''' and after the first search has given bds its columns. Save walks
    ''' bds.CurrencyManager.Bindings, so each control bound here also becomes a parameter of
    ''' HR_spEmployeeList_Save.
    ''' </summary>
    Private Sub Bind()
        ' Adding a control to these arrays adds a parameter named after its column to the save
        ' call, so the procedure must accept that name.
        For Each _Ctl As Control In New Control() {txtEmployeeID, txtBarCode, txtEmployeeName, txtEmployeeNameASCII, txtBirthPlace, txtNative, txtTAXCode, _
                txtIDNumber, txtIDPlace, txtPassportNo, txtPassportPlace, txtP_Mobile, txtP_OfficeTel, txtP_HomeTel, txtP_OfficeEmail, txtP_EmailYahoo, _
                txtP_EmailGmail, txtP_EmailLive, txtP_Skype, txtP_Facebook, txtP_Twitter, txtP_Web, txtP_Address1, txtP_Address2, txtInsurSocialNo, _
                txtHealthRemarks, txtP_Goal, txtP_Hobbies, txtP_Strength, txtP_Weakness, txtBankHolder, txtBankNo, txtBranchID, txtDecisionNo, txtRemarks, _
                txtQuitedNo, txtQuitedText, cmbGender, cmbNativeProvinceID, cmbUserID, cmbNationID, cmbReligionID, cmbEthnicID, cmbMaritalID, cmbDegreeID, _
                cmbIDProvinceID, cmbP_ProvinceID1, cmbP_DistrictID1, cmbP_ProvinceID2, cmbP_DistrictID2, cmbInsurPeriodID, cmbP_Blood, cmbBankID, _
                cmbDepartmentID, cmbManagerID, cmbJobTitleID, cmbSignerID, cmbQuitID}
            ' Each field is bound to the column named as the control without its prefix (txtEmployeeID -> EmployeeID).
            _Ctl.DataBindings.Add(New Binding("Text", bds, _Ctl.Name.Substring(3), True))
        Next
        ' An empty date shows today, an empty number 0 and an empty flag unticked, and they are saved so.
        For Each _Ctl As Control In New Control() {cldBirthDay, cldEnterDate, cldJoinDate, cldIDDate, cldPassportDate, cldPassportDue, cldInsurSocialDate, _
                cldSignerDate, cldBeginDate, cldDecisionDate, cldQuitDate, cldQuitedDate}
            ' Formatting is on (the True argument), so NullValue shows DBNull as today and
            ' DataSourceNullValue writes today back. For example, an employee with no passport
            ' date shows today and, after Save's WriteValue, stores today.
            _Ctl.DataBindings.Add(New Binding("Value", bds, _Ctl.Name.Substring(3), True) With {.NullValue = Today, .DataSourceNullValue = Today})
        Next
        For Each _Ctl As Control In New Control() {nudP_Height, nudP_Weight}
            _Ctl.DataBindings.Add(New Binding("Value", bds, _Ctl.Name.Substring(3), True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        Next
        ' The flags bind Checked instead of Text or Value, so they are set up apart from the
        ' loops, with False for a missing value in both directions.
        chkIsPaidBank.DataBindings.Add(New Binding("Checked", bds, "IsPaidBank", True) With {.NullValue = False, .DataSourceNullValue = False})
        chkIsEmailPayslip.DataBindings.Add(New Binding("Checked", bds, "IsEmailPayslip", True) With {.NullValue = False, .DataSourceNullValue = False})
        ' txtEmpRowID carries the row ID of the current employee. Its TextChanged handler reloads
        ' the picture and the shown tab, so each move of bds to another row drives those loads.
        txtEmpRowID.DataBindings.Add(New Binding("Text", bds, "EmpRowID", True))
        ' Bound to pic, not bds: the picture lives in its own table, which Picture reloads for
        ' each employee. Because of this it is also outside the bindings that Save sends.
        picPicture.DataBindings.Add(New Binding("Image", pic, "Picture", True))
    End Sub

    Private Sub LockEdit()
        ' Status is 1 when the search returned rows and 0 when it returned none.
        If bds.Count > 0 Then
            JS_ActionBarEmp.Status = 1
        Else
            JS_ActionBarEmp.Status = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the tab of SuperTabControl3 that is shown, for the employee in txtEmpRowID.
    ''' </summary>
    Private Sub SubLoad()
        ' With no tab selected the index is -1 and nothing loads.
        If SuperTabControl3.SelectedTabIndex < 0 Then Exit Sub
        ' Dispatch is by tab Name, so a tab whose name is not listed here loads nothing, with no
        ' error.
        Select Case SuperTabControl3.Tabs(SuperTabControl3.SelectedTabIndex).Name
            Case "tabSalary" : Salary()
            Case "tabJob" : Job()
            Case "tabFamily" : Family()
            Case "tabFile" : FileList()
            Case "tabExperience" : Exp()
            Case "tabDegree" : Degree()
            Case "tabContract" : Contract()
            Case "tabBHYT" : BHYT()
            Case "tabAccid" : TNLD()
            Case "tabVacation" : Vacation()
            Case "tabPause" : Pause()
            ' These three tabs have no action bar, so their grids are only filled and no SubBar
            ' call follows.
            Case "tabPIT" : dgvPIT.DataSource = SubTable("HR_spEmployeePIT_Load")
            Case "tabInsur" : dgvInsur.DataSource = SubTable("HR_spEmployeeInsur_Load")
            Case "tabIncome" : dgvIncome.DataSource = SubTable("HR_spEmployeeIncome_Load")
        End Select
    End Sub

    Private Function SubTable(ByVal _SP As String) As DataTable
        Return JS_fReturnDataTable(_SP, New String() {"@EmpRowID"}, New Object() {Me.txtEmpRowID.Text}, True)
    End Function

    ''' <summary>
    ''' Same rule as TNLD: Add while the employee is shown, Edit with rows, Delete and Print follow Edit.
    ''' </summary>
    Private Sub SubBar(ByVal _Bar As JS_ActionBar, ByVal _Grid As JS_Grid)
        ' Add needs Status 1. Edit needs at least one row, and Delete and Print need Edit plus
        ' their own right. For example, with Status 1, three rows, CanEdit True and CanDel False,
        ' Add follows CanAdd, Edit is on, Delete is off, and Print follows CanPrt.
        _Bar.AddEnable = IIf(Me.Status = 1, CanAdd, False)
        _Bar.EditEnable = IIf(_Grid.RowCount > 0, CanEdit, False)
        _Bar.DelEnable = _Bar.EditEnable AndAlso CanDel
        _Bar.PrintEnable = _Bar.EditEnable AndAlso CanPrt
    End Sub

    ''' <summary>
    ''' Each loader below keeps its table in a field, rebinds its grid and resets its bar from the
    ''' new row count. The Add, Edit and Delete handlers call it after the dialog or delete, so the
    ''' grid shows what was saved.
    ''' </summary>
    Private Sub Salary()
        _dtSalary = SubTable("HR_spEmployeeSalary_Load")
        dgvSalary.DataSource = _dtSalary
        SubBar(JS_ActionBarSalary, dgvSalary)
    End Sub
    Private Sub Job()
        _dtJob = SubTable("HR_spEmployeeJobHistory_Load")
        dgvJob.DataSource = _dtJob
        SubBar(JS_ActionBarJob, dgvJob)
    End Sub
    Private Sub Family()
        _dtFamily = SubTable("HR_spEmployeeFamily_Load")
        dgvFamily.DataSource = _dtFamily
        SubBar(JS_ActionBarFamily, dgvFamily)
    End Sub
    Private Sub FileList()
        ' Attached files are kept by AP_spFileEmbed_Save under this screen's MenuID and the employee's row ID.
        _dtFile = JS_fReturnDataTable("AP_spFileEmbed_List", New String() {"@MenuID", "@EntryID"}, New Object() {MenuID, Me.txtEmpRowID.Text}, True)
        ' Same pattern as the other loaders, but keyed by MenuID and the employee's row ID instead
        ' of a single @EmpRowID.
        dgvFile.DataSource = _dtFile
        SubBar(JS_ActionBarFile, dgvFile)
    End Sub
    Private Sub Exp()
        _dtExp = SubTable("HR_spEmployeeExp_Load")
        dgvExp.DataSource = _dtExp
        SubBar(JS_ActionBarExp, dgvExp)
    End Sub
    Private Sub Degree()
        _dtDegree = SubTable("HR_spEmployeeDegree_Load")
        dgvDegree.DataSource = _dtDegree
        SubBar(JS_ActionBarDegree, dgvDegree)
    End Sub
    Private Sub Contract()
        _dtContract = SubTable("HR_spEmployeeContract_Load")
        dgvContract.DataSource = _dtContract
        SubBar(JS_ActionBarContract, dgvContract)
    End Sub

    ''' <summary>
    ''' Opens a tab's dialog for the employee shown: Status 2 adds, 3 edits, 1 views the row _RowID.
    ''' </summary>
    Private Sub SubShow(ByVal _frm As Object, ByVal _RowID As String, ByVal _Status As Byte, Optional ByVal _Suffix As String = "")
        ' _frm is Object, so any dialog exposing these members can be passed. The members are
        ' resolved at run time.
        With _frm
            ' As for the pause dialogs, the suffix stays in the dialog's TransID.
            .MenuID = MenuID & _Suffix
            .MenuAllow = MenuAllow
            .RowID = _RowID
            ' The dialog receives the employee from the form's text boxes, so it uses the values
            ' on screen.
            .EmpRowID = Me.txtEmpRowID.Text
            .EmployeeID = Me.txtEmployeeID.Text
            .EmployeeName = Me.txtEmployeeName.Text
            .Status = _Status
            ' ShowDialog blocks until the dialog closes, so the loader the caller runs after
            ' SubShow sees whatever the dialog saved.
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' RowID of the grid's current row, "" when the grid has none.
    ''' </summary>
    Private Function SubRowID(ByVal _Grid As JS_Grid, Optional ByVal _Row As Integer = -1) As String
        ' Without a current cell there is no row to read. This also covers an empty grid.
        If _Grid.CurrentCell Is Nothing Then Return ""
        ' Double-click handlers pass the clicked row, which can differ from the current cell's
        ' row.
        If _Row < 0 Then _Row = _Grid.CurrentCell.RowIndex
        ' The grid needs a column named RowID. A DBNull there gives "", the same result as no row.
        Return JS_fIsNull(_Grid.Item("RowID", _Row).Value, "")
    End Function

    Private Function SubDel(ByVal _SP As String, ByVal _Grid As JS_Grid) As Boolean
        If SubRowID(_Grid) = "" Then Return False
        ' SubRowID is read a second time here. Nothing moves the current cell between the check
        ' and the call, so both reads give the same ID.
        Return JS_fExecuteNonQuery(_SP, New String() {"@RowID"}, New Object() {SubRowID(_Grid)}, True)
    End Function

    ''' <summary>
    ''' Checks the six required fields first. Then, only when adding, it checks that the EmployeeID
    ''' is not already in HR_tblEmployeeList. During edit txtEmployeeID is disabled, so its value
    ''' cannot change there.
    ''' </summary>
    Private Function BefSave() As Boolean
        ' Or, not OrElse, so all six checks run even after one fails, and any marks they set
        ' appear together.
        If JS_fErrorPro(txtEmployeeID, Status, "") _
           Or JS_fErrorPro(txtEmployeeName, Status, "") _
           Or JS_fErrorPro(cmbGender, Status, "") _
           Or JS_fErrorPro(cmbDepartmentID, Status, "") _
           Or JS_fErrorPro(cmbJobTitleID, Status, "") _
           Or JS_fErrorPro(cmbQuitID, Status, "") Then
            Return False
        End If
        If Status = 2 AndAlso JS_fExistID(txtEmployeeID.Text, "HR_tblEmployeeList", "EmployeeID") Then
            ' The error mark goes on the ID box and focus moves there, so the user lands on the
            ' duplicate.
            AP_Err.SetError(txtEmployeeID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtEmployeeID.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sends the current row to HR_spEmployeeList_Save inside one transaction. On success it stores
    ''' the JobRowID in the row and ends the edit. On any exception it rolls back, shows the message
    ''' and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Dim mn As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim tran As SqlClient.SqlTransaction
        Save = False
        ' A job row ID is made when none is set. For example, editing a row whose JobRowID is null
        ' leaves "" from EditClick, and a new ID is made here. Add and Copy set one before this.
        If _JobRowID = "" Then _JobRowID = JS_NewID()
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With mn
                .Connection = cnn
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spEmployeeList_Save"
                .Parameters.AddWithValue("@JobRowID", _JobRowID)
                ' Every bound field goes as @<column>, the column it is bound to, with the value on screen.
                Dim _Row As DataRowView = bds.Current
                For Each _Bind As Binding In bds.CurrencyManager.Bindings
                    ' WriteValue pushes each control's value into the current row before it is
                    ' read. The parameter then carries what is on screen, even if that control
                    ' never lost focus.
                    _Bind.WriteValue()
                    .Parameters.AddWithValue("@" & _Bind.BindingMemberInfo.BindingField, _Row(_Bind.BindingMemberInfo.BindingField))
                Next
                ' The Tag holds the numbering text that AutoID stored when a decision number was
                ' generated. An empty Tag is sent as "".
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDecisionNo.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            ' The list row keeps its job row, so a later edit of an employee added here updates it.
            CType(bds.Current, DataRowView)("JobRowID") = _JobRowID
            ' EndEdit commits the pending row edit to _dtList only after the database commit. A
            ' failed save leaves the row still in edit.
            bds.EndEdit()
            Save = True
        Catch ex As Exception
            Try
                ' If Open or BeginTransaction threw, tran was never assigned and Rollback throws
                ' too. The inner Try absorbs that, so the original message is still shown.
                tran.Rollback()
            Catch ex2 As Exception
            End Try
            ' Save then returns False, so SaveClick writes no audit entry and does not call
            ' LockEdit. The form stays in add or edit mode with the values kept.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs after success and failure alike, so the connection and command are released on
            ' both paths.
            cnn.Close()
            cnn.Dispose()
            mn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The employee's picture (HR_tblEmployeePic), bound to picPicture through pic.
    ''' </summary>
    Private Sub Picture()
        ' Plain SQL text with a parameter, so the last argument is False, while the procedure
        ' calls elsewhere pass True. An employee with no picture gives an empty table.
        pic.DataSource = JS_fReturnDataTable("SELECT EmpRowID, Picture FROM HR_tblEmployeePic WHERE (EmpRowID=@EmpRowID)", _
                                             New String() {"@EmpRowID"}, New Object() {Me.txtEmpRowID.Text}, False)
        ' An empty result leaves nothing for the binding to show, so the image is cleared here
        ' explicitly.
        If pic.Count = 0 Then picPicture.Image = Nothing
    End Sub

    ''' <summary>
    ''' A new decision number for the text box from the automatic numbering of _TransID.
    ''' </summary>
    Private Sub AutoID(ByVal _Text As JS_TextBox, ByVal _TransID As String, ByVal _Date As Date)
        ' The number is built for _TransID on _Date in a branch. That is the employee's branch
        ' from txtBranchID, or JS_BranchID when the box is empty.
        With New JS_Automatic
            .BranchID = IIf(txtBranchID.Text = "", JS_BranchID, txtBranchID.Text)
            .TransID = _TransID
            .TransDate = _Date
            ' When CreateID returns False, the text box and its Tag keep their previous values.
            If .CreateID() Then
                _Text.Text = .DocumentID
                ' Save sends txtDecisionNo's Tag as @AutomaticText.
                _Text.Tag = .AutomaticText
            End If
        End With
    End Sub
#End Region

#Region "Event"
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' _ControlCreated is set only at the end, so this one-time pass is skipped on every later
        ' activation.
        If _ControlCreated Then Exit Sub
        ' Runs only on the first activation: each tab of the employee's fields is shown once, so its bound controls
        ' are created and write back, then every tab control shows its first tab.
        SuperTabControl1.SelectedTabIndex = 1
        ' SuperTabControl2 is walked from its third page down to its first, so each of its three
        ' pages is shown once.
        SuperTabControl2.SelectedTabIndex = 2
        SuperTabControl2.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 0
        SuperTabControl3.SelectedTabIndex = 0
        ' SuperTabControl1 goes back to the list last, so the form opens on the list after the
        ' pass.
        SuperTabControl1.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load order matters: pickers first, then the grids and the first search, then the picture
        ' source, then the bindings. Each step needs what the previous one built.
        Combo()
        Grid()
        GridSub("HRES", dgvSalary)
        GridSub("HREJ", dgvJob)
        GridSub("HREF", dgvFamily)
        GridSub("FEB", dgvFile)
        GridSub("HREX", dgvExp)
        GridSub("HRED", dgvDegree)
        GridSub("HREC", dgvContract)
        GridSub("HREBHYT", dgvBHYT)
        GridSub("HREPIT", dgvPIT)
        GridSub("HREI", dgvInsur)
        GridSub("HREIC", dgvIncome)
        GridAccid()
        GridVL()
        GridPause()
        ' The search fills bds before Bind, so the column names Bind refers to already exist in
        ' the bound table.
        dgvList.Find()
        ' pic gets its columns before picPicture is bound to it.
        Picture()
        Bind()
        ' The Tag "Copy" given here is what SubItemClick matches. Ctrl+S triggers the copy item.
        JS_ActionBarEmp.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
        JS_ActionBarSalary.SubMenuAdd("Add", "Sao chép", "Copy")
        ' The contract bar's Edit button gets a "Sub" item, handled in
        ' JS_ActionBarContract_SubItemClick.
        JS_ActionBarContract.SubMenuAdd("Edit", "Thông tin lương", "Sub")
        QuitStatus(False)
    End Sub

    ''' <summary>
    ''' Saves every branch ("%") under this form's RowID as the session, then runs the find. If
    ''' saving the session fails, the current list stays as it was.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Dim SS As New JS_Session
        With SS
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            ' The find procedure reads the branches saved under this session.
            If Not .Save12() Then Exit Sub
        End With
        ' @OutputName is Common.JS_OutputName, the same value the report queries use in their
        ' table names.
        _dtList = JS_fReturnDataTable("HR_spEmployeeList_Find", New String() {"@SessionID", "@Where", "@OutputName"}, New Object() {RowID, dgvList.SQLWhere, Common.JS_OutputName}, True)
        ' bds keeps its field bindings when its DataSource is replaced, so each search must return
        ' the columns Bind uses.
        bds.DataSource = _dtList
        JS_ActionBarEmp.BindingBar = bds
        dgvList.DataSource = bds
        ' Resets the action bar from the new row count: 1 with rows, 0 with none.
        LockEdit()
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        ' Switching to the detail tab raises SelectedTabChanged, which loads the shown sub tab in
        ' view mode.
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While adding or editing the list cannot be shown, so the row being edited stays current.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        ' Sub tabs load only when the detail tab is shown and the employee is not being added or
        ' edited.
        If SuperTabControl1.SelectedTabIndex = 1 AndAlso Status <= 1 Then SubLoad()
    End Sub

    Private Sub SuperTabControl3_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl3.SelectedTabChanged
        ' Tab changes made in code during add or edit, such as in Me_Activated or AddClick, load
        ' nothing.
        If Status > 1 Then Exit Sub
        SubLoad()
    End Sub

    Private Sub txtEmpRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpRowID.TextChanged
        ' Picture runs before the guard. During Add the new row ID has no picture row, so the
        ' image is cleared.
        Picture()
        ' The tabs follow the employee only while viewing and while the employee tab is shown.
        If Status > 1 OrElse SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        SubLoad()
    End Sub

    Private Sub txtEmployeeName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmployeeName.TextChanged
        ' The label always mirrors the name.
        lblEmployeeName.Text = txtEmployeeName.Text
        ' The ASCII name is rebuilt only while adding or editing, so loading a row for viewing
        ' keeps its stored ASCII name.
        If Status > 1 Then txtEmployeeNameASCII.Text = JS_fNoneVN(txtEmployeeName.Text)
    End Sub

    Private Sub JS_ActionBarEmp_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarEmp.AddClick
        ' The empty row goes into _dtList. bds is moved to it through JS_fViewIndex because the
        ' view can be sorted, so the table index and the view index can differ.
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        ' Status 2 comes before the new row ID, so txtEmpRowID_TextChanged loads no tab for it.
        JS_ActionBarEmp.Status = 2
        SuperTabControl1.SelectedTabIndex = 1
        txtEmpRowID.Text = JS_NewID()
        _JobRowID = JS_NewID()
        ' Defaults for a new employee: gender code "0", quit status Q01 (which meets the <='Q02'
        ' condition of the lists), and today for the main dates.
        cmbGender.Text = "0"
        cmbQuitID.Text = "Q01"
        cldBirthDay.Value = Today
        cldEnterDate.Value = Today
        cldJoinDate.Value = Today
        cldBeginDate.Value = Today
        cldDecisionDate.Value = Today
        cldSignerDate.Value = Today
        txtEmployeeID.Focus()
    End Sub

    Private Sub JS_ActionBarEmp_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarEmp.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                If _dtList.Rows.Count <= 0 Then Exit Sub
                ' Reading ItemArray of a deleted DataRow throws DeletedRowInaccessibleException,
                ' so a deleted current row is not copied.
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub
                Dim Row As DataRow = _dtList.NewRow
                ' Every column is copied, EmployeeID too, so the duplicate check stops the save until it is changed.
                Row.ItemArray = CType(bds.Current, DataRowView).Row.ItemArray
                _dtList.Rows.Add(Row)
                bds.Position = Libs.JS_fViewIndex(bds, Row)
                JS_ActionBarEmp.Status = 2
                SuperTabControl1.SelectedTabIndex = 1
                ' The copy gets fresh row and job IDs. Save writes them into the new row, so it is
                ' saved as a separate employee.
                txtEmpRowID.Text = JS_NewID()
                _JobRowID = JS_NewID()
                txtEmployeeID.Focus()
        End Select
    End Sub

    Private Sub JS_ActionBarEmp_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarEmp.EditClick
        ' Takes the row's JobRowID so Save updates that job row. A null gives "", and Save then
        ' makes a new ID.
        _JobRowID = JS_fIsNull(CType(bds.Current, DataRowView)("JobRowID"), "")
        JS_ActionBarEmp.Status = 3
        ' StatusChanged has already disabled the list, so this tab switch keeps the row being
        ' edited current.
        SuperTabControl1.SelectedTabIndex = 1
        txtEmployeeName.Focus()
    End Sub

    Private Sub JS_ActionBarEmp_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarEmp.DeleteClick
        Dim _Index As Integer = bds.Position
        ' The row is removed locally only after the server delete succeeds, so a failed delete
        ' leaves the list unchanged.
        If JS_fExecuteNonQuery("HR_spEmployeeList_Del", New String() {"@EmpRowID"}, New Object() {txtEmpRowID.Text}, True) Then
            JS_sAuditLog(MenuID, "Delete", txtEmployeeID.Text, 0)
            bds.RemoveAt(_Index)
            ' AcceptChanges makes the removal final, so _dtList holds no pending deletion.
            _dtList.AcceptChanges()
            LockEdit()
            ' Position after removal. Deleting index 4 of 5 rows leaves Count 4, so it moves to 3.
            ' Deleting index 2 stays on 2, now the next row. Deleting index 0 of several leaves
            ' bds's own position.
            If _Index = bds.Count Then
                bds.Position = _Index - 1
            ElseIf _Index > 0 Then
                bds.Position = _Index
            End If
        End If
    End Sub

    Private Sub JS_ActionBarEmp_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarEmp.SaveClick
        If Not BefSave() Then Exit Sub
        If Save() Then
            ' Status is read before LockEdit puts it back to 1, so a new or copied employee is
            ' logged as "Add".
            JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtEmployeeID.Text, 0)
            LockEdit()
            ' SubLoad refreshes the shown sub tab for the saved employee, now that the form is
            ' back in view mode.
            SubLoad()
        End If
    End Sub

    Private Sub JS_ActionBarEmp_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarEmp.UndoClick
        ' Undo reruns the search, so unsaved edits and added rows go away with the old _dtList.
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBarEmp_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarEmp.StatusChanged
        ' The list and the tabs' bars are locked while the employee is added or edited.
        dgvList.Enabled = CloseButton
        SuperTabControl3.Enabled = CloseButton
        ' The ID cannot be typed over during edit. Changing it goes through btnIDE, which is
        ' available only in view mode.
        If Status = 3 Then txtEmployeeID.Enabled = False
        ' btnIDE needs view mode and the edit right. btnIDJ, the decision numbering, is available
        ' only while adding or editing.
        btnIDE.Enabled = IIf(Status = 1, CanEdit, False)
        btnIDJ.Enabled = Status > 1
        QuitStatus(False)
    End Sub

    Private Sub btnIDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIDE.Click
        ' The ID change dialog gets the current ID as both its old and new value. On OK only the
        ' text box receives the new ID.
        With New ALL.JS_frmCFIDChange
            .MenuAllow = MenuAllow
            .TransID = "EmployeeID"
            .CFName = Me.Text
            .ID1 = txtEmployeeID.Text
            .ID2 = txtEmployeeID.Text
            ' CByte throws an OverflowException when MaxLength is above 255, so txtEmployeeID's
            ' MaxLength must stay within a byte.
            .MaxLen = CByte(txtEmployeeID.MaxLength)
            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                txtEmployeeID.Text = .ID2
            End If
        End With
    End Sub

    Private Sub btnIDJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIDJ.Click
        ' Decision numbers use TransID MenuID & "J" and the decision date. Quit numbers below use
        ' MenuID & "Q" and the quit date.
        AutoID(txtDecisionNo, MenuID & "J", cldDecisionDate.Value)
    End Sub

    Private Sub btnQuitID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitID.Click
        AutoID(txtQuitedNo, MenuID & "Q", cldQuitedDate.Value)
    End Sub

    Private Sub cmbGender_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGender.SelectedIndexChanged
        ' Column 1 of the chosen item is shown beside the code. The manager handler below reads
        ' its column by name instead.
        txtGender.Text = cmbGender.ColValue(1)
    End Sub

    Private Sub cmbJobTitleID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbJobTitleID.SelectedIndexChanged
        txtJobTitleName.Text = cmbJobTitleID.ColValue(1)
    End Sub

    Private Sub cmbManagerID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbManagerID.SelectedIndexChanged
        txtManagerName.Text = cmbManagerID.ColValue("EmployeeName")
    End Sub

    Private Sub cmbQuitID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuitID.SelectedIndexChanged
        txtQuitName.Text = cmbQuitID.ColValue(1)
    End Sub

    Private Sub cmbDepartmentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDepartmentID.SelectedIndexChanged
        ' The employee belongs to the branch of the department.
        If Status > 1 Then txtBranchID.Text = JS_fIsNull(cmbDepartmentID.ColValue("BranchID"), "")
    End Sub

    Private Sub cmbIDProvinceID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbIDProvinceID.SelectedIndexChanged
        ' Place of issue and native place are copied from the chosen province only while adding or
        ' editing, so viewing keeps the stored text.
        If Status > 1 Then txtIDPlace.Text = cmbIDProvinceID.ColValue(1)
    End Sub

    Private Sub cmbNativeProvinceID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNativeProvinceID.SelectedIndexChanged
        If Status > 1 Then txtNative.Text = cmbNativeProvinceID.ColValue(1)
    End Sub

    Private Sub cmbP_ProvinceID1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbP_ProvinceID1.SelectedIndexChanged
        ' A district of another province is cleared; choosing a district sets its province.
        If Status <= 1 OrElse cmbP_DistrictID1.SelectedIndex < 0 Then Exit Sub
        ' Example: district D belongs to P1 and the user picks P2. D's ProvinceID P1 differs from
        ' P2, so D is cleared. With no district chosen there is nothing to compare.
        If JS_fIsNull(cmbP_DistrictID1.ColValue("ProvinceID"), "") <> cmbP_ProvinceID1.Text Then cmbP_DistrictID1.Text = ""
    End Sub

    Private Sub cmbP_DistrictID1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbP_DistrictID1.SelectedIndexChanged
        ' JS_fIsNull keeps the current province when the district has no ProvinceID. If setting
        ' the province raises its handler, the district then matches and is kept.
        If Status > 1 AndAlso cmbP_DistrictID1.SelectedIndex >= 0 Then cmbP_ProvinceID1.Text = JS_fIsNull(cmbP_DistrictID1.ColValue("ProvinceID"), cmbP_ProvinceID1.Text)
    End Sub

    Private Sub cmbP_DistrictID2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbP_DistrictID2.SelectedIndexChanged
        ' Address 2 gets the same district-to-province fill as address 1.
        If Status > 1 AndAlso cmbP_DistrictID2.SelectedIndex >= 0 Then cmbP_ProvinceID2.Text = JS_fIsNull(cmbP_DistrictID2.ColValue("ProvinceID"), cmbP_ProvinceID2.Text)
    End Sub

    Private Sub picPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPicture.Click
        ' With no row ID no employee is shown, so the menu does not open.
        If Me.txtEmpRowID.Text = "" Then Exit Sub
        ' Choosing and deleting need the edit right and a saved employee.
        mnuSavePic.Enabled = CanEdit AndAlso Status = 1
        mnuDelPic.Enabled = mnuSavePic.Enabled AndAlso pic.Count > 0
        ' Zoom needs only a picture, so a user without the edit right can still zoom.
        mnuZoom.Enabled = pic.Count > 0
        mnuPic.Show(MousePosition)
    End Sub

    Private Sub mnuSavePic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSavePic.Click
        With New OpenFileDialog
            .Multiselect = False
            .Filter = "Image files|*.jpg;*.jpeg;*.png;*.bmp;*.gif|All file: *.*|*.*"
            If .ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' The chosen file is read into bytes and saved under the employee's row ID. On success
            ' Picture reloads pic, and the bound image follows.
            If JS_fExecuteNonQuery("HR_spEmployeePic_Save", New String() {"@EmpRowID", "@Picture"}, New Object() {Me.txtEmpRowID.Text, JS_sFile2Byte(.FileName)}, True) Then Picture()
        End With
    End Sub

    Private Sub mnuDelPic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelPic.Click
        ' After a successful delete Picture finds no row and clears the image.
        If JS_fExecuteNonQuery("HR_spEmployeePic_Del", New String() {"@EmpRowID"}, New Object() {Me.txtEmpRowID.Text}, True) Then Picture()
    End Sub

    Private Sub mnuZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuZoom.Click
        With New HR_frmEmployeeListPic
            .MenuAllow = MenuAllow
            .ShowDialog(Me)
        End With
    End Sub
#End Region

#Region "QĐ Lương"
    Private Sub JS_ActionBarSalary_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarSalary.AddClick
        ' The salary decisions go under MenuID with "S" appended, the TransID their report and import use.
        SubShow(New HR_frmEmployeeSalary, JS_NewID(), 2, "S")
        ' Reloading after the dialog shows the new decision, or the same rows if nothing was
        ' saved.
        Salary()
    End Sub

    Private Sub JS_ActionBarSalary_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarSalary.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                ' A new decision that starts from the values of the current one.
                If SubRowID(dgvSalary) = "" Then Exit Sub
                ' CopyID names the decision to start from. The new decision still gets its own ID
                ' and opens as Add.
                SubShow(New HR_frmEmployeeSalary With {.CopyID = SubRowID(dgvSalary)}, JS_NewID(), 2, "S")
                Salary()
        End Select
    End Sub

    Private Sub JS_ActionBarSalary_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarSalary.EditClick
        If SubRowID(dgvSalary) = "" Then Exit Sub
        SubShow(New HR_frmEmployeeSalary, SubRowID(dgvSalary), 3, "S")
        Salary()
    End Sub

    Private Sub dgvSalary_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSalary.CellDoubleClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        ' Double-click opens the clicked row for viewing (Status 1) and reloads nothing, since
        ' viewing changes no data.
        SubShow(New HR_frmEmployeeSalary, SubRowID(dgvSalary, e.RowIndex), 1, "S")
    End Sub

    Private Sub JS_ActionBarSalary_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarSalary.BefDelClick
        ' An approved or locked decision cannot be deleted.
        With _EntrySalary
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            ' The current decision is loaded by its RowID, and the CanDel read afterwards turns
            ' the delete button on or off before the delete runs.
            .EntryLoad(SubRowID(dgvSalary))
            JS_ActionBarSalary.DelEnable = .CanDel
        End With
    End Sub

    Private Sub JS_ActionBarSalary_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarSalary.DeleteClick
        If SubDel("HR_spEmployeeSalary_Del", dgvSalary) Then
            ' Salary audit entries go under MenuID & "S", the same ID the salary dialog runs
            ' under.
            JS_sAuditLog(MenuID & "S", "Delete", txtEmployeeID.Text, 0D)
            Salary()
        End If
    End Sub

    Private Sub JS_ActionBarSalary_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarSalary.PrintClick
        ' The salary decision report (HR_rptEmployeeSalary) for the current decision only.
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID & "S"
            .ModuleID = "HR"
            ' A fresh RowID serves as the session under which SubPrint saves branches and
            ' departments for this single print.
            .RowID = JS_NewID()
            .EmployeeID = txtEmployeeID.Text
            .EntryID = SubRowID(dgvSalary)
            .CanPrt = CanPrt
            ' The report reads the table the procedure fills, whose name is built from
            ' Common.JS_OutputName.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_HR_tmpEmployeeSalary]"
        End With
        ' Both date parameters are today, and the decision is picked by @SalaryRowID. The report
        ' viewer opens only when the procedure succeeds.
        If SubPrint(_FR, "HR_rptEmployeeSalary", New String() {"@Date1", "@Date2", "@EmployeeID", "@SalaryRowID"}, New Object() {Today, Today, _FR.EmployeeID, _FR.EntryID}) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Runs a report procedure for all branches and departments (saved under _FR.RowID), with @SessionID and @OutputName.
    ''' </summary>
    Private Function SubPrint(ByVal _FR As JS_MenuRun, ByVal _SP As String, ByVal _Names() As String, ByVal _Values() As Object) As Boolean
        Dim SS As New JS_Session
        With SS
            .CFID = "BranchID"
            .SessionID = _FR.RowID
            .CodeID = "%"
            .iAllow = 1
            ' Saves all branches, then with the same session object all departments, under
            ' _FR.RowID. Either failure stops the print before the procedure runs.
            If Not .Save12() Then Return False
            .CFID = "DepartmentID"
            If Not .Save12() Then Return False
        End With
        ' The caller's parameters come first, then @SessionID and @OutputName. The names and
        ' values lists must keep the same length and order.
        Dim _N As New List(Of String)(_Names) : _N.AddRange(New String() {"@SessionID", "@OutputName"})
        Dim _V As New List(Of Object)(_Values) : _V.AddRange(New Object() {_FR.RowID, Common.JS_OutputName})
        ' A True result is what lets the caller open the report.
        Return JS_fExecuteNonQuery(_SP, _N.ToArray, _V.ToArray, True)
    End Function
#End Region

#Region "Quá trình công tác, thân nhân, kinh nghiệm, bằng cấp"
    Private Sub JS_ActionBarJob_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarJob.AddClick
        ' Each tab below repeats one pattern. Add opens the dialog with a new ID and Edit with the
        ' current RowID, then the tab reloads. Delete reloads only on success, and double-click
        ' views without reloading. These dialogs get no suffix, so they run under MenuID itself.
        SubShow(New HR_frmEmployeeJob, JS_NewID(), 2) : Job()
    End Sub
    Private Sub JS_ActionBarJob_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarJob.EditClick
        If SubRowID(dgvJob) = "" Then Exit Sub
        SubShow(New HR_frmEmployeeJob, SubRowID(dgvJob), 3) : Job()
    End Sub
    Private Sub JS_ActionBarJob_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarJob.DeleteClick
        ' SubDel returns False when there is no current row, so nothing reloads then.
        If SubDel("HR_spEmployeeJobHistory_Del", dgvJob) Then Job()
    End Sub
    Private Sub dgvJob_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvJob.CellDoubleClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        SubShow(New HR_frmEmployeeJob, SubRowID(dgvJob, e.RowIndex), 1)
    End Sub

    Private Sub JS_ActionBarFamily_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarFamily.AddClick
        SubShow(New HR_frmEmployeeFamily, JS_NewID(), 2) : Family()
    End Sub
    Private Sub JS_ActionBarFamily_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarFamily.EditClick
        If SubRowID(dgvFamily) = "" Then Exit Sub
        SubShow(New HR_frmEmployeeFamily, SubRowID(dgvFamily), 3) : Family()
    End Sub
    Private Sub JS_ActionBarFamily_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarFamily.DeleteClick
        If SubDel("HR_spEmployeeFamily_Del", dgvFamily) Then Family()
    End Sub
    Private Sub dgvFamily_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFamily.CellDoubleClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        SubShow(New HR_frmEmployeeFamily, SubRowID(dgvFamily, e.RowIndex), 1)
    End Sub

    Private Sub JS_ActionBarExp_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarExp.AddClick
        SubShow(New HR_frmEmployeeExp, JS_NewID(), 2) : Exp()
    End Sub
    Private Sub JS_ActionBarExp_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarExp.EditClick
        If SubRowID(dgvExp) = "" Then Exit Sub
        SubShow(New HR_frmEmployeeExp, SubRowID(dgvExp), 3) : Exp()
    End Sub
    Private Sub JS_ActionBarExp_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarExp.DeleteClick
        If SubDel("HR_spEmployeeExp_Del", dgvExp) Then Exp()
    End Sub
    Private Sub dgvExp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExp.CellDoubleClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        SubShow(New HR_frmEmployeeExp, SubRowID(dgvExp, e.RowIndex), 1)
    End Sub

    Private Sub JS_ActionBarDegree_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarDegree.AddClick
        SubShow(New HR_frmEmployeeDegree, JS_NewID(), 2) : Degree()
    End Sub
    Private Sub JS_ActionBarDegree_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarDegree.EditClick
        If SubRowID(dgvDegree) = "" Then Exit Sub
        SubShow(New HR_frmEmployeeDegree, SubRowID(dgvDegree), 3) : Degree()
    End Sub
    Private Sub JS_ActionBarDegree_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarDegree.DeleteClick
        If SubDel("HR_spEmployeeDegree_Del", dgvDegree) Then Degree()
    End Sub
    Private Sub dgvDegree_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDegree.CellDoubleClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        SubShow(New HR_frmEmployeeDegree, SubRowID(dgvDegree, e.RowIndex), 1)
    End Sub
#End Region

#Region "Hợp đồng"
    Private Sub JS_ActionBarContract_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarContract.AddClick
        SubShow(New HR_frmEmployeeContract, JS_NewID(), 2) : Contract()
    End Sub
    Private Sub JS_ActionBarContract_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarContract.EditClick
        If SubRowID(dgvContract) = "" Then Exit Sub
        SubShow(New HR_frmEmployeeContract, SubRowID(dgvContract), 3) : Contract()
    End Sub
    Private Sub JS_ActionBarContract_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarContract.DeleteClick
        If SubDel("HR_spEmployeeContract_Del", dgvContract) Then Contract()
    End Sub
    Private Sub dgvContract_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvContract.CellDoubleClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        SubShow(New HR_frmEmployeeContract, SubRowID(dgvContract, e.RowIndex), 1)
    End Sub

    Private Sub JS_ActionBarContract_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarContract.SubItemClick
        Select Case Sender.Tag
            Case "Sub"
                ' The salary lines of the current contract.
                If SubRowID(dgvContract) = "" Then Exit Sub
                With New HR_frmEmployeeContractSub
                    .MenuAllow = MenuAllow
                    ' MRowID is the current contract's RowID, the key the salary lines are shown
                    ' under.
                    .MRowID = SubRowID(dgvContract)
                    .ShowDialog(Me)
                End With
        End Select
    End Sub

    Private Sub JS_ActionBarContract_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarContract.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID & "C"
            .ModuleID = "HR"
            .RowID = JS_NewID()
            .EmployeeID = txtEmployeeID.Text
            .EntryID = SubRowID(dgvContract)
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_HR_tmpEmployeeContract]"
        End With
        If SubPrint(_FR, "HR_rptEmployeeContract", New String() {"@RowID"}, New Object() {_FR.EntryID}) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub
#End Region

#Region "Hồ sơ đính kèm"
    Private Sub JS_ActionBarFile_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarFile.AddClick
        ' Attachments are added under this screen's MenuID and the employee's row ID, the same
        ' keys FileList reads back.
        With New ALL.JS_frmFileEmbed1
            .MenuID = MenuID
            .MenuAllow = MenuAllow
            .EntryID = Me.txtEmpRowID.Text
            .EntryName = Me.txtEmployeeName.Text
            .ShowDialog(Me)
        End With
        FileList()
    End Sub
    Private Sub JS_ActionBarFile_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarFile.EditClick
        If SubRowID(dgvFile) = "" Then Exit Sub
        ' The stored file opens in its program.
        With New JS_FileEmbed
            .RowID = SubRowID(dgvFile)
            ' The embedded file is looked up by the current row's RowID, and what Save(True)
            ' returns is handed to Open.
            .Open(.Save(True))
        End With
    End Sub
    Private Sub JS_ActionBarFile_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBarFile.DeleteClick
        ' File rows are deleted by their RowID through the shared SubDel, then the list is
        ' reloaded.
        If SubDel("AP_spFileEmbed_Del", dgvFile) Then FileList()
    End Sub
    Private Sub dgvFile_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFile.CellDoubleClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        ' Double-click reuses the Edit handler, which opens the current cell's row. Clicking a
        ' cell makes its row current first.
        JS_ActionBarFile_EditClick(JS_ActionBarFile, e)
    End Sub
#End Region

End Class
