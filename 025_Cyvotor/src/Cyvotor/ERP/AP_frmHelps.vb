' Help browser form that fills a module bar, a per-module menu tree and a help-topic tree from the
' database, then shows the help page for the chosen item in an embedded browser. On load,
' ModuleLoad adds one bar button per module and loads the menu tree for the current module, then
' HelpPLoad builds the help tree. Clicking a module reloads the menu tree. Double-clicking a leaf
' in either tree, or activating the form with MenuID set, builds a page address from a module ID
' and an item ID and navigates the browser. The Navigated handler copies the address into lblUrl,
' which the open and PDF buttons then use.
Namespace Cyvotor.ERP
Public Class AP_frmHelps
    Inherits Libs.JS_Form
    ''' <summary>
    ''' Shared by the menu loaders: MenuPLoad sets ModuleID and IsHide on it, and MenuCLoad's
    ''' recursive MenuList(parentID) queries run with those settings.
    ''' </summary>
    Private _MenuList As New AP_clsMenuList
#Region "Modules Functions"
    Private Sub ModuleLoad()
        Dim dtGrp As New DataTable
        dtGrp = _MenuList.ModuleList
        NavigationBar1.Items.Clear()
        For i As Integer = 0 To dtGrp.Rows.Count - 1
            Dim btnTmp As New DevComponents.DotNetBar.ButtonItem
            With btnTmp
                ' The button's Name is the ModuleID and is reused as the ImageList2 key and as the
                ' argument NavigationBar1_ItemClick passes to MenuPLoad, so it must stay the raw
                ' ID.
                .Name = dtGrp.Rows(i)("ModuleID")
                .Text = dtGrp.Rows(i)("ModuleName")
                .Image = ImageList2.Images(.Name)
                .Tooltip = dtGrp.Rows(i)("ModuleName")
            End With
            NavigationBar1.Items.Add(btnTmp)
            ' At startup only the button matching Libs.JS_ModuleID loads its menu; if no module
            ' matches, the menu tree stays empty until a button is clicked.
            If btnTmp.Name = Libs.JS_ModuleID Then
                ExpandablePanel1.TitleText = dtGrp.Rows(i)("ModuleName").ToString.ToUpper
                ExpandablePanel1.Tag = Libs.JS_ModuleID
                MenuPLoad(Libs.JS_ModuleID)
            End If
        Next
        ' The height is multiplied by a fixed factor regardless of how many buttons were added,
        ' e.g. 30 becomes 210.
        NavigationBar1.Height = NavigationBar1.Height * 7
    End Sub
    Private Sub NavigationBar1_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavigationBar1.ItemClick
        ' sender is typed Object, so Text and Name are resolved late-bound from the clicked button
        ' at run time.
        ExpandablePanel1.Text = sender.Text.ToString.ToUpper
        ExpandablePanel1.Tag = sender.Name
        MenuPLoad(sender.Name)
    End Sub
#End Region

#Region "Menu Function"
    Private Sub MenuPLoad(ByVal _ModuleID As String)
        With _MenuList
            .ModuleID = _ModuleID : .IsHide = True
            .MenuList()
        End With
        tvMenu.Nodes.Clear()
        Dim dt As New List(Of DataRow)
        ' The empty parent ID yields the top-level rows. Each node's Tag keeps its ModuleID, or ""
        ' when null, for use as the folder in the help address.
        dt = _MenuList.MenuList("")
        For i As Integer = 0 To dt.Count - 1
            ' Each BeginUpdate is matched by an EndUpdate in the same iteration, so the calls stay
            ' paired even through the recursion in MenuCLoad.
            tvMenu.BeginUpdate()
            Dim pNode As New TreeNode
            With pNode
                .Name = dt(i)("MenuID") : .Text = dt(i)("MenuName")
                .ToolTipText = dt(i)("MenuID") & " - " & dt(i)("MenuName")
                .Tag = Libs.JS_fIsNull(dt(i)("ModuleID"), "")
            End With
            tvMenu.Nodes.Add(pNode)
            MenuCLoad(_ModuleID, pNode)
            tvMenu.EndUpdate()
        Next
        tvMenu.ExpandAll()
        ' The count check prevents indexing Nodes(0) on an empty tree.
        If tvMenu.Nodes.Count > 0 Then tvMenu.SelectedNode = tvMenu.Nodes(0)
    End Sub
    Private Sub MenuCLoad(ByVal _ModuleID As String, ByVal pNode As TreeNode)
        pNode.Nodes.Clear()
        Dim dt As New List(Of DataRow)
        Dim cNode As TreeNode
        ' Children are fetched by the parent's MenuID (its Name), and the recursion below descends
        ' only for rows flagged IsParent.
        dt = _MenuList.MenuList(pNode.Name)

        For i As Integer = 0 To dt.Count - 1
            tvMenu.BeginUpdate()
            cNode = New TreeNode
            With cNode
                .Name = dt(i)("MenuID") : .Text = dt(i)("MenuName")
                .ToolTipText = dt(i)("MenuID") & " - " & dt(i)("MenuName") & " - " & dt(i)("Notes")
                .Tag = Libs.JS_fIsNull(dt(i)("ModuleID"), "")
                .ImageKey = "Help"
            End With
            pNode.Nodes.Add(cNode)
            ' A parent switches to the "Add" icon once it gains a child; a top-level item with no
            ' children keeps the tree's default image.
            pNode.ImageKey = "Add"
            If dt(i)("IsParent") Then MenuCLoad(_ModuleID, cNode)
            tvMenu.EndUpdate()
        Next
    End Sub
    Private Sub tvMenu_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMenu.NodeMouseDoubleClick
        ' Only leaf nodes open a page, using the node's MenuID and the ModuleID stored in its Tag.
        If e.Node.Nodes.Count > 0 Then Exit Sub
        Libs.JS_sWait(True, "Đang thực hiện...")
        LinkHepls(e.Node.Name, e.Node.Tag)
        Libs.JS_sWait(False, "")
    End Sub
#End Region

#Region "Help Functions"
    Private Sub HelpPLoad()
        tvHelp.Nodes.Clear()
        Dim dt As New DataTable
        dt = HelpList("")
        For i As Integer = 0 To dt.Rows.Count - 1
            tvHelp.BeginUpdate()
            Dim pNode As New TreeNode
            With pNode
                .Name = dt.Rows(i)("HelpID") : .Text = dt.Rows(i)("HelpName")
                .ToolTipText = dt.Rows(i)("HelpID") & " - " & dt.Rows(i)("HelpName")
                ' A null ParentID is stored as "CYVOTOR".
                .Tag = Libs.JS_fIsNull(dt.Rows(i)("ParentID"), "CYVOTOR")
            End With
            tvHelp.Nodes.Add(pNode)
            HelpCLoad(pNode)
            tvHelp.EndUpdate()
        Next
        tvHelp.ExpandAll()
        If tvHelp.Nodes.Count > 0 Then tvHelp.SelectedNode = tvHelp.Nodes(0)
    End Sub
    Private Sub HelpCLoad(ByVal pNode As TreeNode)
        pNode.Nodes.Clear()
        Dim dt As New DataTable
        ' Child rows are looked up by this node's Tag, which holds its ParentID (or "CYVOTOR").
        dt = HelpList(pNode.Tag)
        For i As Integer = 0 To dt.Rows.Count - 1
            tvHelp.BeginUpdate()
            Dim cNode As New TreeNode
            With cNode
                .Name = dt.Rows(i)("HelpID") : .Text = dt.Rows(i)("HelpName")
                .ToolTipText = dt.Rows(i)("HelpID") & " - " & dt.Rows(i)("HelpName")
                .Tag = Libs.JS_fIsNull(dt.Rows(i)("ParentID"), "CYVOTOR")
                .ImageKey = "Help"
            End With
            pNode.Nodes.Add(cNode)
            HelpCLoad(cNode)
            tvHelp.EndUpdate()
        Next
        ' The icon is chosen after the children are loaded, so it reflects whether any were found.
        If pNode.Nodes.Count > 0 Then pNode.ImageKey = "Add" Else pNode.ImageKey = "Help"
    End Sub
    Private Sub tvHelp_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvHelp.NodeMouseDoubleClick
        If e.Node.Nodes.Count > 0 Then Exit Sub
        Libs.JS_sWait(True, "Đang thực hiện...")
        ' Help topics always use "AP" as the folder segment of the address.
        LinkHepls(e.Node.Name, "AP")
        Libs.JS_sWait(False, "")
    End Sub
#End Region

#Region "Execute Function"
    Private Function HelpList(ByVal _ParentID As String)
        Dim tb As New DataTable
        Dim sSQL As String = "AP_spHelpList_Get"
        ' The current language Libs.JS_Lang is passed with the parent ID. The function has no
        ' declared return type and returns the DataTable as Object.
        tb = Libs.JS_fReturnDataTable(sSQL, New String() {"@ParentID", "@LangID"}, New Object() {_ParentID, Libs.JS_Lang}, True)
        Return tb
    End Function
    Private Sub LinkHepls(ByVal _MenuID As String, ByVal _ModuleID As String)
        Dim uri As String = "http://help.example/help/htm/" & _ModuleID & "/" & _MenuID & ".htm"
        ' If the Uri constructor rejects the string, the exception is swallowed and the browser
        ' stays on its current page.
        Try
            WebBrowser1.Url = New Uri(uri)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when GetResponse completes without throwing. Any request or response error
    ''' yields False.
    ''' </summary>
    Private Function UrlValid(ByVal _Url As String) As Boolean
        Dim valid As Boolean = False
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(_Url)
            Dim response As System.Net.WebResponse = request.GetResponse()
            valid = True
        Catch ex As Exception
        End Try
        Return valid
    End Function
#End Region

    ''' <summary>
    ''' Runs on every activation, so returning to the form navigates again to MenuID's page.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If MenuID Is Nothing Then Exit Sub
        ' MenuID values of zero or one character are ignored.
        If MenuID.Length <= 1 Then Exit Sub
        Dim sSQL As String = "SELECT ModuleID, MenuID FROM AP_tblMenuList WHERE (MenuID=@MenuID)"
        Dim tb As New DataTable
        tb = Libs.JS_fReturnDataTable(sSQL, New String() {"@MenuID"}, New Object() {MenuID}, False)
        Dim _ModuleID As String
        ' The first column is ModuleID, per the SELECT order; an unknown MenuID falls back to the
        ' "AP" folder.
        If tb.Rows.Count > 0 Then _ModuleID = tb.Rows(0)(0) Else _ModuleID = "AP"
        LinkHepls(MenuID, _ModuleID)
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ModuleLoad()
        HelpPLoad()
    End Sub
    Private Sub btnIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIE.Click
        System.Diagnostics.Process.Start(lblUrl.Text)
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub WebBrowser1_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated
        ' lblUrl tracks the last completed navigation, and btnIE opens that address through the
        ' shell's default handler.
        lblUrl.Text = WebBrowser1.Url.OriginalString
    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        WebBrowser1.GoBack()
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        WebBrowser1.GoForward()
    End Sub
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If WebBrowser1.Url Is Nothing Then Exit Sub
        Dim strUrl As String = WebBrowser1.Url.OriginalString
        ' Replace changes every occurrence, e.g. .../htm/AR/X01.htm becomes .../pdf/AR/X01.pdf,
        ' which is then opened through the shell.
        strUrl = Replace(strUrl, "/htm/", "/pdf/") : strUrl = Replace(strUrl, ".htm", ".pdf")
        System.Diagnostics.Process.Start(strUrl)
    End Sub

End Class
End Namespace
