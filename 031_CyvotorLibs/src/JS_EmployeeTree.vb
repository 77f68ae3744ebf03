Imports DevComponents.DotNetBar.Controls
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
''' <summary>
''' Builds a three-level AdvTree of branches, their departments and each department's current
''' employees. Load is the entry point, and Tree and RowID must be set before it is called.
''' </summary>
Public Class JS_EmployeeTree
    ''' <summary>
    ''' Styles configured in Load and registered on Tree. stBranch is shared by branch and
    ''' department nodes, and stEmp is used for employee nodes.
    ''' </summary>
    Friend stBranch As New ElementStyle
    Friend stEmp As New ElementStyle
#Region "Propertise"
    Public Property Tree As AdvTree
    Public Property RowID As String
#End Region

#Region "Sub"

    ''' <summary>
    ''' Saves branch access for session RowID through JS_Session.Save12 with CodeID "%". If that
    ''' returns False, it exits before the tree is touched; otherwise it rebuilds the tree from
    ''' branches linked to the session with IsWrite=1.
    ''' </summary>
    Private Sub MenuBLoad()
        Dim _Ss As New JS_Session
        Dim _Dt As DataTable
        With _Ss
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            If Not .Save12 Then Exit Sub
        End With
        ' _Tree is the backing field of the Tree auto-property, so this clears the control
        ' assigned to Tree.
        _Tree.Nodes.Clear()
        'Đơn vị tổ chức acess công ty
        _Dt = New DataTable
        Dim _Sql = "SELECT BranchID, BranchName FROM AP_tblBranchList B INNER JOIN AP_tblSessionList T ON T.CodeID=B.BranchID WHERE (T.SessionID=@SessionID) AND (T.CFID='BranchID') AND (T.IsWrite=1) ORDER BY BranchID DESC"
        Dim _Str(0 To 0) As String : Dim _Sbj(0 To 0) As Object
        _Str(0) = "@SessionID" : _Sbj(0) = RowID
        _Dt = JS_fReturnDataTable(_Sql, _Str, _Sbj, False)
        For i = 0 To _Dt.Rows.Count - 1
            ' Each branch is added with its whole department and employee subtree inside one
            ' BeginUpdate/EndUpdate pair. The child loaders make their own nested calls.
            _Tree.BeginUpdate()
            Dim _N As New Node
            With _N
                .Image = My.Resources.Home
                ' Name carries BranchID because MenuDLoad reads pNode.Name back as the @BranchID
                ' filter.
                .Name = _Dt.Rows(i).Item("BranchID")
                .Text = _Dt.Rows(i).Item("BranchName")
                .Tooltip = _Dt.Rows(i).Item("BranchID") & " - " & _Dt.Rows(i).Item("BranchName")
                .TagString = JS_fIsNull(_Dt.Rows(i).Item("BranchID"), "")
                .Style = stBranch
                .Image = My.Resources.Home
            End With
            _Tree.Nodes.Add(_N)
            MenuDLoad(_N)
            _Tree.EndUpdate()
        Next
        _Tree.ExpandAll()
    End Sub

    ''' <summary>
    ''' Replaces the children of a branch node with its departments, in DepartmentID order. Each
    ''' department is filled with its employees before the next one is added.
    ''' </summary>
    Private Sub MenuDLoad(pNode As Node)
        pNode.Nodes.Clear()

        'Phòng ban


        Dim _Dt As New DataTable
        Dim _Sql = "SELECT DepartmentID, DepartmentName, BranchID FROM AP_tblDepartmentList WHERE (BranchID=@BranchID) ORDER BY DepartmentID "
        Dim _Str(0 To 0) As String : Dim _Sbj(0 To 0) As Object
        _Str(0) = "@BranchID" : _Sbj(0) = pNode.Name
        _Dt = JS_fReturnDataTable(_Sql, _Str, _Sbj, False)
        For i = 0 To _Dt.Rows.Count - 1
            _Tree.BeginUpdate()
            Dim _N As New Node
            With _N
                ' Name holds DepartmentID, which MenuELoad reads back as @DepartmentID.
                .Name = _Dt.Rows(i).Item("DepartmentID")
                .TagString = JS_fIsNull(_Dt.Rows(i).Item("BranchID"), "") 'Lưu BranchID để khi chiếu dữ liệu lên lưới thì lấy bộ phận theo công ty
                .Text = _Dt.Rows(i).Item("DepartmentID") & " - " & _Dt.Rows(i).Item("DepartmentName")
                .Image = My.Resources.UserGroup
                .Style = stBranch
            End With
            pNode.Nodes.Add(_N)
            MenuELoad(_N)
            _Tree.EndUpdate()
        Next
        pNode.ExpandVisibility = eNodeExpandVisibility.Auto
    End Sub

    ''' <summary>
    ''' Lists employees whose job in the period returned by JS_fPeriodID(Today) is in the department
    ''' named by pNode.Name.
    ''' </summary>
    Private Sub MenuELoad(pNode As Node)
        pNode.Nodes.Clear()
        'Nhân viên
        Dim _Dt As New DataTable
        ' QuitID<='Q02' is a string comparison. It keeps codes that sort at or before Q02, such as
        ' Q01 and Q02, and drops Q03.
        Dim _Sql = "SELECT E.EmpRowID, E.EmployeeID, E.EmployeeName, E.Gender FROM HR_ftEmployeeJob(@PeriodID) J INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = J.EmpRowID WHERE (E.QuitID<='Q02') AND (J.DepartmentID=@DepartmentID) ORDER BY E.EmployeeID"
        Dim _Str(0 To 1) As String : Dim _Sbj(0 To 1) As Object
        _Str(0) = "@DepartmentID" : _Sbj(0) = pNode.Name
        _Str(1) = "@PeriodID" : _Sbj(1) = CStr(JS_fPeriodID(Today))
        _Dt = JS_fReturnDataTable(_Sql, _Str, _Sbj, False)


        For i = 0 To _Dt.Rows.Count - 1
            _Tree.BeginUpdate()
            Dim _N As New Node
            With _N
                ' Name holds EmpRowID, the key joining the job function to the employee list.
                ' TagString and the tooltip carry EmployeeID instead.
                .Name = _Dt.Rows(i).Item("EmpRowID")
                .Text = _Dt.Rows(i).Item("EmployeeName")
                .TagString = _Dt.Rows(i).Item("EmployeeID")
                .Tooltip = _Dt.Rows(i).Item("EmployeeID") & " - " & _Dt.Rows(i).Item("EmployeeName")

                ' Gender 0 gets the male icon, and every other value, not only 1, gets the female
                ' icon.
                If _Dt.Rows(i).Item("Gender") = 0 Then
                    .Image = My.Resources.Male
                Else
                    .Image = My.Resources.Female
                End If
                .Style = stEmp
            End With
            pNode.Nodes.Add(_N)
            _Tree.EndUpdate()
        Next
        pNode.ExpandVisibility = eNodeExpandVisibility.Auto
    End Sub

    ''' <summary>
    ''' The styles are configured and added to Tree.Styles before MenuBLoad runs, so every node it
    ''' creates points at a registered style.
    ''' </summary>
    Public Sub Load()
        With stBranch
            .CornerType = eCornerType.Square
            .Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
            .TextColor = System.Drawing.Color.Black
            .Name = "stBranch"
        End With
        With stEmp
            .CornerType = eCornerType.Square
            .Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
            .TextColor = System.Drawing.Color.Black
            .Name = "stEmp"
        End With
        Tree.Styles.Add(stBranch)
        Tree.Styles.Add(stEmp)
        MenuBLoad()
    End Sub

#End Region

End Class
