Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs

Namespace Cyvotor.ERP
Partial Public Class AP_frmMenu
    Private _Activated As Boolean = False
    Private _Schedule As New AP_clsScheduleAllow
    ''' <summary>
    ''' Holds the module and menu state shared by the whole navigation path. ModuleSet sets its
    ''' ModuleID, MenuPLoad reads rows from it, and MenuNode copies its ModuleID into every tree
    ''' node's Tag.
    ''' </summary>
    Private _MenuList As New AP_clsMenuList

    ''' <summary>
    ''' Style for the favourites group nodes; MenuSpcCreate gives it _Font1 (bold) and SteelBlue
    ''' text. stChild below gets _Font2 (regular) and black text for the entries.
    ''' </summary>
    Friend stParent As New DevComponents.DotNetBar.ElementStyle


    Friend stChild As New DevComponents.DotNetBar.ElementStyle
    Dim _Font1 As New Font("Arial", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Dim _Font2 As New Font("Arial", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))


#Region "未读信息和留言"
    Private bdsMsg As New BindingSource
    ''' <summary>
    ''' Loaded message rows. MsgReaded counts the unread ones by filtering this table on IsReaded=0.
    ''' </summary>
    Private _dtMsg As New DataTable
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this worker, and assigning a new worker to the
    ''' field moves those handlers over.
    ''' </summary>
    Private WithEvents bgwMsg As New System.ComponentModel.BackgroundWorker
    Private _MsgTime As DateTime
    ''' <summary>
    ''' Set while a message load runs; MsgReload drops requests while it is True instead of starting
    ''' bgwMsg a second time.
    ''' </summary>
    Private _IsMsg As Boolean
#End Region

#Region "Metro"
    Private WithEvents bgwMetro As New System.ComponentModel.BackgroundWorker
    Private _MetroTime As DateTime
    ''' <summary>
    ''' True from the start of bgwMetro_DoWork until bgwMetro_RunWorkerCompleted, so btnMetro_Click
    ''' never calls RunWorkerAsync on a busy worker, which would throw InvalidOperationException.
    ''' </summary>
    Private _IsMetro As Boolean
#End Region

#Region "Chart"
    Private _MarqueeText As JS_MarqueeText
    Private Timer1 As System.Windows.Forms.Timer
#End Region

#Region "公告"
    ''' <summary>
    ''' Gate for LinkSEO; while False, the help browser is never navigated.
    ''' </summary>
    Private _IsWeb As Boolean = True
#End Region


#Region "界面显示事件"

    Private WithEvents bgwCalendar As New System.ComponentModel.BackgroundWorker
    Private mnuEventMenu As New System.Windows.Forms.ContextMenuStrip
#End Region

    Private _FR As New JS_MenuRun

    ''' <summary>
    ''' InitializeComponent must run first, because every designer control stays Nothing until it
    ''' does, so any setup added here goes after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Module - Menu"
    Private Sub ModuleLoad()
        Dim _Table As DataTable = _MenuList.ModuleList()
        NavigationBar1.Items.Clear()
        For I As Integer = 0 To _Table.Rows.Count - 1
            Dim _btn As New DevComponents.DotNetBar.ButtonItem
            With _btn
                ' The button's Name is the ModuleID, which NavigationBar1_ItemClick passes back to
                ' ModuleSet. The image is looked up in ImageList2 by that same key, and a missing
                ' key leaves the button without an image.
                .Name = _Table.Rows(I)("ModuleID") : .Text = _Table.Rows(I)("ModuleName")
                .Image = ImageList2.Images(.Name) : .Tooltip = _Table.Rows(I)("ModuleName")
            End With
            NavigationBar1.Items.Add(_btn)
        Next
        ' The module of the last session opens first; without one, the first module.
        If _Table.Rows.Count <= 0 Then Exit Sub
        ' Single quotes are doubled so the ID stays one literal inside the DataTable.Select
        ' filter; for example O'K becomes 'O''K'.
        Dim _Row() As DataRow = _Table.Select("ModuleID='" & Replace(JS_fIsNull(JS_ModuleID, ""), "'", "''") & "'")
        ' When the stored module is not in the list, the first module row is used instead, so a
        ' module is always opened once any module exists.
        If _Row.Length <= 0 Then _Row = New DataRow() {_Table.Rows(0)}
        ModuleSet(_Row(0)("ModuleID"), _Row(0)("ModuleName"))
    End Sub
    Private Sub ModuleSet(ByVal _ModuleID As String, ByVal _ModuleName As String)
        lblModule.Text = _ModuleName.ToUpper : lblModule.Tag = _ModuleID
        JS_ModuleID = _ModuleID
        MenuPLoad(_ModuleID)
    End Sub
    Private Sub NavigationBar1_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavigationBar1.ItemClick
        ' sender is the clicked ButtonItem, resolved late-bound; its Name and Text were set from
        ' ModuleID and ModuleName in ModuleLoad.
        ModuleSet(sender.Name, sender.Text)
    End Sub
    Private Sub MenuPLoad(ByVal _ModuleID As String)
        With _MenuList
            ' The properties are set before the parameterless MenuList call. The per-parent
            ' MenuList calls below run on the same object afterwards, so they see this module and
            ' IsHide setting.
            .ModuleID = _ModuleID : .IsHide = True : .MenuList()
        End With
        ' BeginUpdate and EndUpdate suppress redrawing while the whole tree is rebuilt.
        tvMenu.BeginUpdate()
        tvMenu.Nodes.Clear()
        ' The roots are the rows returned for the empty parent key. Each root's full subtree is
        ' built by MenuCLoad before the next root is added.
        For Each _Row As DataRow In _MenuList.MenuList("")
            Dim pNode As TreeNode = MenuNode(_Row)
            tvMenu.Nodes.Add(pNode)
            MenuCLoad(pNode)
        Next
        tvMenu.EndUpdate()
    End Sub
    Private Sub MenuCLoad(ByVal pNode As TreeNode)
        For Each _Row As DataRow In _MenuList.MenuList(pNode.Name)
            Dim cNode As TreeNode = MenuNode(_Row)
            pNode.Nodes.Add(cNode)
            ' The method recurses only into rows flagged IsParent, so the recursion depth equals
            ' the menu depth.
            If CBool(_Row("IsParent")) Then MenuCLoad(cNode)
        Next
        ' Both statements belong to the single-line If. A node with children gets the "Add" image
        ' and loses the favourites menu, so only leaves can be added to favourites.
        If pNode.Nodes.Count > 0 Then pNode.ImageKey = "Add" : pNode.ContextMenuStrip = Nothing
    End Sub
    ''' <summary>
    ''' Name is the MenuID and Tag the ModuleID, as the menu bar of AP_frmMain keeps them. A leaf offers the
    ''' favourites menu; one that is not allowed shows grey.
    ''' </summary>
    Private Function MenuNode(ByVal _Row As DataRow) As TreeNode
        Dim _Node As New TreeNode
        With _Node
            .Name = _Row("MenuID") : .Text = _Row("MenuName")
            .ToolTipText = _Row("MenuID") & " - " & _Row("MenuName")
            ' The double-click handler hands this Tag to MenuERP.JS_MenuERP together with the
            ' MenuID.
            .Tag = _MenuList.ModuleID
            .ImageKey = "OK" : .SelectedImageKey = "Select"
            .ContextMenuStrip = mnuMenu
            If Not CBool(_Row("IsAllow")) Then .ForeColor = Color.DarkGray
        End With
        Return _Node
    End Function
    Private Sub tvMenu_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMenu.NodeMouseDoubleClick
        ' Branches only expand and collapse; only a leaf opens a form.
        If e.Node.Nodes.Count > 0 Then Exit Sub
        Call Subs.JS_sWait(True, "Đang thực hiện...")
        ' The wait indicator shown above stays up until JS_MenuERP returns.
        MenuERP.JS_MenuERP(e.Node.Name, e.Node.Tag) : Call Subs.JS_sWait(False, "")
        ' After a form opens, the SEO tab shows the help page for that MenuID.
        LinkSEO(e.Node.Name)
    End Sub
    Private Sub tvMenu_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMenu.NodeMouseClick
        ' The favourites menu acts on the node it was opened on.
        tvMenu.SelectedNode = e.Node
    End Sub
#End Region

#Region "Menu Cá Nhân"
    ''' <summary>
    ''' One group node per favourites group: the Tag (A-D) and the text of the menu items that add to it.
    ''' </summary>
    Private Sub MenuSpcCreate()
        stParent.Name = "stParent" : stParent.Font = _Font1 : stParent.TextColor = Color.SteelBlue
        stChild.Name = "stChild" : stChild.Font = _Font2 : stChild.TextColor = Color.Black
        ' Both styles must be registered on tvMenuSpc before nodes can use them.
        tvMenuSpc.Styles.Add(stParent) : tvMenuSpc.Styles.Add(stChild)
        tvMenuSpc.Nodes.Clear()
        ' The four menu items define the four groups. Each item's Tag becomes the group node's
        ' Name, which MenuSpcPLoad matches against FavoriteID.
        For Each _mnu As ToolStripMenuItem In New ToolStripMenuItem() {mnuMenu1, mnuMenu2, mnuMenu3, mnuMenu4}
            Dim pNode As New DevComponents.AdvTree.Node
            With pNode
                .Name = _mnu.Tag : .Text = _mnu.Text : .Style = stParent
            End With
            tvMenuSpc.Nodes.Add(pNode)
        Next
        MenuSpcPLoad()
    End Sub
    Private Sub MenuSpcPLoad()
        ' One query fetches all of the user's favourites in the current language, and every group
        ' is filled from that single table.
        Dim _dt As DataTable = JS_fReturnDataTable("AP_spMenuFavorite_Get", New String() {"@UserID", "@LangID"}, New Object() {JS_UserID, JS_Lang}, True)
        For Each pNode As DevComponents.AdvTree.Node In tvMenuSpc.Nodes
            ' Each group is emptied before it is refilled, so repeated loads from the tab change
            ' do not duplicate entries.
            pNode.Nodes.Clear()
            For Each _Row As DataRow In _dt.Select("FavoriteID='" & pNode.Name & "'")
                Dim cNode As New DevComponents.AdvTree.Node
                With cNode
                    ' The favourite row's RowID is kept in TagString, apart from the MenuID held
                    ' in Name.
                    .Name = _Row("MenuID") : .Text = _Row("MenuName") : .TagString = _Row("RowID")
                    .Tooltip = _Row("MenuID") & " - " & _Row("MenuName")
                    .Style = stChild : .ContextMenu = mnuMenuSpc
                End With
                pNode.Nodes.Add(cNode)
            Next
        Next
        tvMenuSpc.ExpandAll()
    End Sub
    Private Sub SuperTabControl3_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl3.SelectedTabChanged
        ' Favourites added from the menu tree show when their tab is opened.
        If SuperTabControl3.SelectedTabIndex = 1 Then MenuSpcPLoad()
    End Sub
#End Region

#Region "Nhắc việc"
    Private Sub TreeCreate()
        Dim es As New DevComponents.DotNetBar.ElementStyle
        es.TextColor = System.Drawing.Color.SteelBlue
        es.Name = "Lines2"
        Me.tvTodoList.Styles.Add(es)
        es = New DevComponents.DotNetBar.ElementStyle
        es.TextColor = System.Drawing.Color.Maroon
        es.Name = "Lines3"
        Me.tvTodoList.Styles.Add(es)
        With Me.tvTodoList
            .TileSize = New Drawing.Size(200, 48)
            .GroupingMembers = "TodoName"
            .DisplayMembers = "Subject,Memo,ToDoDate"
            ' SelectedValue then returns RowID, which the edit and delete menus pass on.
            .ValueMember = "RowID"
            .ContextMenuStrip = mnuTreeItem
        End With

        ' TreeCreate only positions the calendar on today; the list is first filled when a day or
        ' the today button is clicked.
        Me.MonthCalendarAdv1.DisplayMonth = Today
        Me.MonthCalendarAdv1.SelectedDate = Today
    End Sub
    Private Sub TodoList(ByVal _Date As Date)
        Dim _strSQL As String = "SELECT [Subject], Memo, ToDoDate, ToDoID, S.CodeName AS TodoName, RowID " & _
                                "FROM UT_tblToDoList T " & _
                                "LEFT JOIN dbo.AP_ftSystemList('TodoID') S " & _
                                "ON T.ToDoID=S.CodeID " & _
                                "WHERE (DATEDIFF(DAY,T.ToDoDate,@Date)=0) AND (T.CreatorID=@UserID)"
        Me.tvTodoList.DataSource = JS_fReturnDataTable(_strSQL, New String() {"@Date", "@UserID"}, New Object() {_Date, JS_UserID}, False)
    End Sub
    Private Sub MonthCalendarAdv1_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCalendarAdv1.ItemClick
        ' Only a day label or the today button reloads the list.
        If TypeOf (sender) Is DevComponents.Editors.DateTimeAdv.DayLabel OrElse sender.Name = "sysTodayButton" Then
            TodoList(Me.MonthCalendarAdv1.SelectedDate)
        End If
    End Sub
    Private Sub tvTodoList_NodeDoubleClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvTodoList.NodeDoubleClick
        ' Group nodes hold the to-do type only.
        If e.Node.HasChildNodes OrElse e.Node.Cells.Count < 2 Then Exit Sub
        ' The message box shows the Memo as its text and the Subject as its title.
        MsgBox(e.Node.Cells(1).Text, , e.Node.Cells(0).Text)
    End Sub
    Private Sub mnuNodeEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNodeEdit.Click
        If tvTodoList.SelectedValue Is Nothing Then Exit Sub
        Dim frm As New AP_frmTodoList
        With frm
            .CanEdit = True
            .Status = 3
            .RowID = tvTodoList.SelectedValue
            ' The list for the date shown on the calendar is reloaded only when the dialog returns
            ' OK.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then TodoList(Me.MonthCalendarAdv1.SelectedDate)
        End With
    End Sub
    Private Sub mnuNodeDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNodeDel.Click
        If tvTodoList.SelectedValue Is Nothing Then Exit Sub
        ' The list reloads only when the delete reports success.
        If JS_fExecuteNonQuery("UT_spToDoList_Del", New String() {"@RowID"}, New Object() {tvTodoList.SelectedValue}, True) Then
            TodoList(Me.MonthCalendarAdv1.SelectedDate)
        End If
    End Sub
#End Region

#Region "Thông báo"
    ''' <summary>
    ''' Sets the bit column _ColName (IsReaded, IsLocked) of the user's message row.
    ''' </summary>
    Private Function MsgSet(ByVal _ColName As String, ByVal _RowID As String) As Boolean
        ' Returns the success flag of the stored procedure; the callers reload the messages only
        ' on True.
        Return JS_fExecuteNonQuery("UT_spMessage_Set", New String() {"@ColName", "@RowID"}, New Object() {_ColName, _RowID}, True)
    End Function
    ''' <summary>
    ''' The messages tile shows how many of the loaded messages are still unread.
    ''' </summary>
    Private Sub MsgReaded()
        Dim _iCount As Integer = _dtMsg.Select("IsReaded=0").Length
        ' With 3 unread messages the tile shows "3"; with 0 it shows nothing, while the tooltip
        ' still states the count.
        mtrMsg.Text = IIf(_iCount > 0, _iCount.ToString, "")
        mtrMsg.Tooltip = "Anh/Chị có " & _iCount.ToString & " Thông báo chưa đọc"
    End Sub
    ''' <summary>
    ''' Shows a message in the start page's message pane; Subs.JS_sMsg calls it by name.
    ''' </summary>
    Public Sub Msg(ByVal _Msg As String)
        ' The start page's tab is selected first, then the message pane inside it, so the text is
        ' visible wherever the user was.
        SuperTabControl3.SelectedTabIndex = 0
        SuperTabControl1.SelectedTabIndex = 1
        txtMessage.Text = _Msg
    End Sub
    Private Sub MsgReload()
        If _IsMsg Then Exit Sub
        bgwMsg.RunWorkerAsync()
    End Sub
    Private Sub mnuMsgLocked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMsgLocked.Click
        If sgvMsg.ActiveRow Is Nothing Then Exit Sub
        ' The RowID comes from the grid's active row; a row is locked and then the whole message
        ' list is reloaded.
        If MsgSet("IsLocked", sgvMsg.ActiveRow.Cells("RowID").Value) Then MsgReload()
    End Sub
    Private Sub mnuMsgDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMsgDel.Click
        If sgvMsg.ActiveRow Is Nothing Then Exit Sub
        If JS_fExecuteNonQuery("UT_spMessage_Del", New String() {"@RowID"}, New Object() {sgvMsg.ActiveRow.Cells("RowID").Value}, True) Then MsgReload()
    End Sub
    Private Sub mnuMsgReply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMsgReply.Click
        If sgvMsg.ActiveRow Is Nothing Then Exit Sub
        ' The reply dialog takes the original message's RowID and MenuName, with an empty MenuName
        ' when that cell is null.
        With New Cyvotor.ALL.UT_frmMessage
            .IsReply = True
            .RowID = sgvMsg.ActiveRow.Cells("RowID").Value
            .MenuName = JS_fIsNull(sgvMsg.ActiveRow.Cells("MenuName").Value, "")
            .ShowDialog(Me)
        End With
    End Sub
    Private Sub mtrMsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtrMsg.Click
        SuperTabControl4.SelectedTabIndex = 1
    End Sub
#End Region

#Region "Metro"
    ''' <summary>
    ''' Each tile whose Tag is an AlertID of AP_spMetroAlert shows that alert's total.
    ''' </summary>
    Private Sub bgwMetro_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwMetro.DoWork
        ' This guard is a second check beside btnMetro_Click. _MetroTime records when this load
        ' started.
        If _IsMetro Then Exit Sub
        _IsMetro = True
        _MetroTime = Now
        e.Result = JS_fReturnDataTable("AP_spMetroAlert", New String() {"@UserID"}, New Object() {JS_UserID}, True)
    End Sub
    Private Sub bgwMetro_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwMetro.RunWorkerCompleted
        _IsMetro = False
        ' If the query failed or returned nothing, the tiles keep their previous values.
        If e.Error IsNot Nothing OrElse e.Result Is Nothing Then Exit Sub
        Dim _dt As DataTable = e.Result
        For Each _Tile As DevComponents.DotNetBar.BaseItem In mtrGroup.SubItems
            If _Tile.Tag Is Nothing Then Continue For
            ' Only totals above zero are shown. For example, a row whose AlertID0 is 5 sets the
            ' tile to "5", while a row with 0, or no row at all, blanks the tile.
            Dim _Row() As DataRow = _dt.Select("AlertID='" & _Tile.Tag & "' AND AlertID0>0")
            _Tile.Text = If(_Row.Length > 0, _Row(0)("AlertID0").ToString, "")
        Next
    End Sub
    Private Sub btnMetro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMetro.Click
        If _IsMetro Then Exit Sub
        bgwMetro.RunWorkerAsync()
    End Sub
    Private Sub btnAlert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlert.Click
        Dim _frm As New Cyvotor.UT.UT_frmAlertList
        With _frm
            ' A new form is built on each click, docked as a document under AP_MainForm. Show runs
            ' only when JS_FormLoaded returns False for it.
            .MenuID = "ALERT"
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            .DockAreas = Cyvotor.Dock.DockAreas.Document
            If Not JS_FormLoaded(_frm) Then .Show()
        End With
    End Sub
#End Region

#Region "Marquee - SEO"
    Private Sub MarqueeText()
        ' The marquee starts with empty text, and the 150 ms timer runs only when _MarqueeText
        ' reports at least one item.
        _MarqueeText = New JS_MarqueeText With {.MaxChar = 120, .MarqueeText = ""}
        Timer1 = New System.Windows.Forms.Timer With {.Interval = 150}
        AddHandler Timer1.Tick, AddressOf Timer1_Tick
        Timer1.Enabled = _MarqueeText.ItemCount > 0
    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each tick advances the marquee one step and copies its current text to the label.
        _MarqueeText.Tick()
        lblMarquee.Text = _MarqueeText.MarqueeText
    End Sub
    Private Sub btnProverb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProverb.Click
        ' Starts the proverbs again after the page lost the focus (Me_Deactivate stops them).
        Timer1.Enabled = _MarqueeText.ItemCount > 0
    End Sub
    ''' <summary>
    ''' Shows the help page of the menu (the start page for "") on the SEO tab.
    ''' </summary>
    Private Sub LinkSEO(ByVal _MenuID As String)
        If Not _IsWeb Then Exit Sub
        ' An empty MenuID opens the help folder itself. Otherwise the path ends in
        ' ModuleID/MenuID.htm, for example AP/M01.htm for menu M01 of module AP.
        Dim uri As String = "http://help.example/help/htm/" & IIf(_MenuID = "", "", JS_ModuleID & "/" & _MenuID & ".htm")
        ' A malformed URI or a browser error is swallowed, leaving the current page in place.
        Try
            WebBrowser1.Url = New Uri(uri)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Declared from urlmon.dll; the returned HRESULT is ignored by DisableClickSound.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("urlmon.dll")> _
    Private Shared Function CoInternetSetFeatureEnabled(ByVal FeatureEntry As Integer, ByVal dwFlags As Integer, ByVal fEnable As Boolean) As Integer
    End Function
    ''' <summary>
    ''' The setting applies to every WebBrowser in the process, not only WebBrowser1.
    ''' </summary>
    Private Sub DisableClickSound()
        ' 21 = FEATURE_DISABLE_NAVIGATION_SOUNDS, 2 = SET_FEATURE_ON_PROCESS. Without urlmon the browser keeps its sounds.
        Try : CoInternetSetFeatureEnabled(21, 2, True) : Catch : End Try
    End Sub
#End Region

End Class
End Namespace
