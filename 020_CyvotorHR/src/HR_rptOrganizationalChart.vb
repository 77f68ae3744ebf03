' Builds an organizational chart as a tree when the form loads. Root branches (those with no
' parent) come first, then their direct child branches, then each branch's departments, then each
' department's employees for the current period. Company fills the center node, BranchList and
' Department add nodes under a given node, and Employee adds the leaf nodes. Each node's TagString
' holds its database ID, which the next level passes as its query parameter. A slider scales the
' chart, and context menu items expand or collapse the selected node.
Imports Cyvotor.Libs
Imports DevComponents.Tree
Public Class HR_rptOrganizationalChart
    Inherits Libs.JS_Form

    Private Sub Company()
        Dim sSQL As String
        Dim dt As New DataTable
        sSQL = "SELECT BranchID, BranchName FROM AP_tblBranchList " + _
               "WHERE (ParentID IS NULL) ORDER BY BranchID"
        dt = Libs.Data.JS_fReturnDataTable(sSQL, False)
        ' With exactly one root branch, the center node becomes that branch. With zero or several,
        ' the center node stays a placeholder with an Add image, and each root becomes its child;
        ' with zero rows it has no children.
        If dt.Rows.Count = 1 Then
            nodCenter.TagString = dt.Rows(0).Item("BranchID")
            nodCenter.Text = dt.Rows(0).Item("BranchName")
            nodCenter.Image = My.Resources.Home
            ' Sub-branches are added before the root's own departments, so they appear first under
            ' the node.
            BranchList(nodCenter)
            Department(nodCenter)
        Else
            nodCenter.Image = My.Resources.Add
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim nodChild As New Node
                With nodChild
                    .Expanded = False
                    .Name = dt.Rows(i).Item("BranchID")
                    .Text = dt.Rows(i).Item("BranchName")
                    .TagString = dt.Rows(i).Item("BranchID")
                    .Style = stBranch
                    .Image = My.Resources.Home
                    .ContextMenu = mnu
                End With
                nodCenter.Nodes.Add(nodChild)
                BranchList(nodChild)
                Department(nodChild)
            Next
        End If
        TreeGX1.Update()
    End Sub

    Private Sub BranchList(ByVal _Nod As Node)
        Dim sSQL As String
        Dim dt As New DataTable
        sSQL = "SELECT BranchID, BranchName FROM AP_tblBranchList " + _
               "WHERE (ParentID=@ParentID) ORDER BY BranchID"
        ' The parent's TagString is its BranchID, set before this call, so the query returns that
        ' branch's direct children only.
        dt = Libs.Data.JS_fReturnDataTable(sSQL, New String() {"@ParentID"}, New Object() {_Nod.TagString}, False)
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim nodChild As New Node
            With nodChild
                .Expanded = False
                .Name = dt.Rows(i).Item("BranchID")
                .Text = dt.Rows(i).Item("BranchName")
                .TagString = dt.Rows(i).Item("BranchID")
                .Style = stBranch
                .Image = My.Resources.Home
                .ContextMenu = mnu
            End With
            _Nod.Nodes.Add(nodChild)
            ' Each child branch gets its departments, but not further sub-branches, so the chart
            ' goes at most one branch level below a root.
            Department(nodChild)
            TreeGX1.Update()
        Next
    End Sub

    Private Sub Department(ByVal _Nod As Node)
        Dim dt As New DataTable
        Dim sSQL As String
        sSQL = "SELECT DepartmentID, DepartmentName, ManagerID FROM AP_tblDepartmentList " + _
                            "WHERE (BranchID=@BranchID) ORDER BY DepartmentID"
        dt = Libs.Data.JS_fReturnDataTable(sSQL, New String() {"@BranchID"}, New Object() {_Nod.TagString}, False)
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim nodChild As New Node
            With nodChild
                .Expanded = False
                .Name = dt.Rows(i).Item("DepartmentID")
                .Text = dt.Rows(i).Item("DepartmentName")
                .TagString = dt.Rows(i).Item("DepartmentID")
                .Style = stDepartment
                .Image = My.Resources.UserGroup
                .ContextMenu = mnu
            End With
            _Nod.Nodes.Add(nodChild)
            Employee(nodChild)
            TreeGX1.Update()
        Next

    End Sub


    Private Sub Employee(ByVal _Nod As Node)
        Dim dt As New DataTable
        Dim sSQL As String
        sSQL = "SELECT E.EmployeeID, E.EmployeeName, E.Gender FROM dbo.HR_ftEmployeeJob(@PeriodID) J " & _
               "INNER JOIN HR_tblEmployeeList E ON e.EmpRowID = J.EmpRowID " & _
               "WHERE (J.DepartmentID=@DepartmentID) ORDER BY E.EmployeeID"
        ' The period ID comes from today's date, so the employee list reflects the period that
        ' contains the current day.
        dt = Libs.Data.JS_fReturnDataTable(sSQL, New String() {"@PeriodID", "@DepartmentID"}, New Object() {Funs.JS_fPeriodID(Today), _Nod.TagString}, False)
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim nodChild As New Node
            With nodChild
                .Expanded = False
                .Name = dt.Rows(i).Item("EmployeeID")
                .Text = dt.Rows(i).Item("EmployeeName")
                .TagString = dt.Rows(i).Item("EmployeeID")
                .Style = stEmployee
                ' Gender 0 shows the male image, and any other value shows the female image.
                ' Employee nodes get no context menu.
                If dt.Rows(i).Item("Gender") = 0 Then
                    .Image = My.Resources.Male
                Else
                    .Image = My.Resources.Female
                End If
            End With
            _Nod.Nodes.Add(nodChild)
            TreeGX1.Update()
        Next

    End Sub

    Private Sub HR_rptOrganizationalChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Company()
    End Sub

    Private Sub lblZoom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblZoom.DoubleClick
        ' Setting the value to 100 raises ValueChanged, which resets the zoom to 1 and the label
        ' to "100%".
        sldZoom.Value = 100
    End Sub

    Private Sub sldZoom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldZoom.ValueChanged
        ' The slider holds a percentage: for example, 150 gives a zoom factor of 1.5 and the label
        ' "150%".
        TreeGX1.Zoom = sldZoom.Value / 100
        lblZoom.Text = sldZoom.Value.ToString & "%"
    End Sub

    Private Sub mnuExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExpand.Click
        ' Both calls are made so that the selected node and everything beneath it end up expanded.
        TreeGX1.SelectedNode.ExpandAll()
        TreeGX1.SelectedNode.Expand()
    End Sub

    Private Sub mnuCollapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCollapse.Click
        TreeGX1.SelectedNode.CollapseAll()
    End Sub
End Class
