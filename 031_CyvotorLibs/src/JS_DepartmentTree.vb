' Fills a DevComponents AdvTree with branches and their departments for the session given in
' RowID. Load must run first: it sets up the parent and child styles and registers them on Tree,
' then calls MenuPLoad. MenuPLoad records the session's branch selection, lists the branches that
' session can write to, and calls MenuDLoad for each one to add its departments. Tree and RowID
' have to be set before Load.
Imports DevComponents.DotNetBar
Imports DevComponents.AdvTree


Public Class JS_DepartmentTree
    Friend stParent As New DevComponents.DotNetBar.ElementStyle
    Friend stChild As New DevComponents.DotNetBar.ElementStyle

    Private _Tree As DevComponents.AdvTree.AdvTree
    Public Property Tree() As DevComponents.AdvTree.AdvTree
        Get
            Return _Tree
        End Get
        Set(ByVal Value As DevComponents.AdvTree.AdvTree)
            _Tree = Value
        End Set
    End Property

    Private _RowID As String
    Public Property RowID() As String
        Get
            Return _RowID
        End Get
        Set(ByVal Value As String)
            _RowID = Value
        End Set
    End Property
    Private Sub MenuPLoad()
        Dim _Sess As New JS_Session
        With _Sess
            .CFID = "BranchID" : .SessionID = RowID
            .CodeID = "%"
            ' If saving the session selection fails, the method exits before clearing the tree, so
            ' the old nodes stay visible.
            If Not (.Save12()) Then Exit Sub
        End With

        Tree.Nodes.Clear()
        Dim _dt As New DataTable
        ' Only branches linked to this session with IsWrite=1 are listed. The DESC order sets the
        ' order in which nodes are added.
        Dim _SQL As String = "SELECT BranchID, BranchName FROM AP_tblBranchList B INNER JOIN AP_tblSessionList T ON T.CodeID=B.BranchID WHERE (T.SessionID=@SessionID) AND (T.CFID='BranchID') AND (T.IsWrite=1) ORDER BY BranchID DESC"
        _dt = Data.JS_fReturnDataTable(_SQL, New String() {"@SessionID"}, New Object() {RowID}, False)
        For i As Integer = 0 To _dt.Rows.Count - 1
            ' Load Node Parent
            Tree.BeginUpdate()
            Dim _Node As New DevComponents.AdvTree.Node
            With _Node
                .Image = My.Resources.Home
                ' The node Name holds the BranchID, which MenuDLoad uses as its query parameter.
                .Name = _dt.Rows(i)("BranchID")
                .Text = _dt.Rows(i)("BranchName")
                .Tooltip = _dt.Rows(i)("BranchID") & " - " & _dt.Rows(i)("BranchName")
                ' Parent and child nodes both carry the BranchID in TagString, so code handling
                ' any node can read its branch the same way.
                .TagString = Funs.JS_fIsNull(_dt.Rows(i)("BranchID"), "")
                .Style = stParent
                .Image = My.Resources.Home
            End With
            Tree.Nodes.Add(_Node)
            ' Load Child
            MenuDLoad(_Node)
            ' Visible
            If Not _Node.HasChildNodes Then _Node.Visible = False
            Tree.EndUpdate()
        Next
        Tree.ExpandAll()
    End Sub
    Private Sub MenuDLoad(ByVal pNode As DevComponents.AdvTree.Node)

        pNode.Nodes.Clear()
        Dim _dt As New DataTable
        Dim _SQL As String = "SELECT DepartmentID, DepartmentName, BranchID " _
            & "FROM AP_tblDepartmentList WHERE (BranchID=@BranchID) ORDER BY DepartmentID "
        ' pNode.Name is the BranchID stored by MenuPLoad.
        _dt = Data.JS_fReturnDataTable(_SQL, New String() {"@BranchID"}, New Object() {pNode.Name}, False)
        For i As Integer = 0 To _dt.Rows.Count - 1
            ' Load Node
            Tree.BeginUpdate()
            Dim _Node As New DevComponents.AdvTree.Node
            With _Node
                .Name = _dt.Rows(i)("DepartmentID")
                .TagString = Funs.JS_fIsNull(_dt.Rows(i)("BranchID"), "")
                .Text = _dt.Rows(i)("DepartmentID") & " - " & _dt.Rows(i)("DepartmentName")
                .Image = My.Resources.UserGroup
                .Style = stChild
            End With
            pNode.Nodes.Add(_Node)
            Tree.EndUpdate()
        Next i
        ' Auto shows the expand marker only when the node has child nodes.
        pNode.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Auto
    End Sub
    Public Sub Load()
        stParent.CornerType = DevComponents.DotNetBar.eCornerType.Square
        stParent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        stParent.TextColor = System.Drawing.Color.Black
        stParent.Name = "stParent"
        stChild.CornerType = DevComponents.DotNetBar.eCornerType.Square
        stChild.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        stChild.TextColor = System.Drawing.Color.Black
        stChild.Name = "stChild"

        ' The styles must be in Tree.Styles before nodes reference them through Style.
        Tree.Styles.Add(stParent)
        Tree.Styles.Add(stChild)

        MenuPLoad()
    End Sub
End Class
