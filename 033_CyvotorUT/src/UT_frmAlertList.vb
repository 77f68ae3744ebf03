''' <summary>
''' Shows per-user alert counts in a two-level alert tree and lists the records behind a chosen
''' alert. On load, Grid sets up the grids and filters, UserPLoad and AlertPLoad build the user and
''' alert trees from stored procedures, and AlertGet fetches one user's counts and writes them into
''' alert node captions through the AlertSO, AlertPO, AlertPM, AlertOM and AlertPN passes.
''' Double-clicking a user leaf re-runs AlertGet for that user, and double-clicking an alert leaf
''' calls AlertLoad, which fills the BindingSource shared by both list grids. lblMRowID is bound to
''' that source's MRowID column and carries the alert code in its Tag, so moving between rows
''' triggers AlertDetail, and the cell double-click handlers open the matching entry. Each alert
''' node's TagString keeps its base caption, so counts can be appended and later stripped off.
''' </summary>
Public Class UT_frmAlertList
    ''' <summary>
    ''' Holds the rows returned by the last AlertLoad call; it is replaced on each load rather than
    ''' refilled.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' One binding source is shared by dgvList, dgvNorm, both filters and the lblMRowID binding, so
    ''' they all follow the same current row.
    ''' </summary>
    Private bds As New BindingSource
    ''' <summary>
    ''' Rebuilds tvUser as group nodes with their users underneath, hides groups that have no users,
    ''' then appends the no-group node through UserP0Load.
    ''' </summary>
    Private Sub UserPLoad()
        'Xóa hết
        tvUser.Nodes.Clear()

        'Đưa thông tin vào TreeUser
        Dim dtP As New DataTable
        ' Each returned row is one group: its id comes from the UserID column and its caption from
        ' UserName, and the group id becomes the node Name that UserCLoad passes as @GroupID.
        dtP = Cyvotor.Libs.Data.JS_fReturnDataTable("AP_spUserGroup_Get", New String() {"@iApp"}, New Object() {Cyvotor.Libs.Common.AP_Application}, True)
        'Vong lặp từng nhóm
        Dim pNode As DevComponents.AdvTree.Node
        For j = 0 To dtP.Rows.Count - 1
            With tvUser
                .BeginUpdate()
                pNode = New DevComponents.AdvTree.Node()
                With pNode
                    .Name = dtP.Rows(j)("UserID")
                    .Text = dtP.Rows(j)("UserName")
                    .Tooltip = dtP.Rows(j)("UserID") & " - " & dtP.Rows(j)("UserName")
                    ' TagString falls back to an empty string when the id is null, while Name and
                    ' Text take the raw column values.
                    .TagString = Cyvotor.Libs.Funs.JS_fIsNull(dtP.Rows(j)("UserID"), "")
                    .Style = ElementStyle1
                    .CheckBoxVisible = False
                    .Image = My.Resources.Home
                End With
                .Nodes.Add(pNode)
                ' Children are loaded right after the group node is added, so HasChildNodes below
                ' reflects whether the query returned any users for it.
                UserCLoad(pNode)
                .EndUpdate()
                ' A group with no assigned users stays in the tree but is hidden, so it cannot be
                ' double-clicked.
                If pNode.HasChildNodes = False Then pNode.Visible = False
            End With
        Next j
        'Vong lặp không nhóm
        UserP0Load()
        'Mở rộng
        tvUser.ExpandAll()
    End Sub
    Private Sub UserP0Load()
        'Đưa thông tin vào TreeUser
        With tvUser
            .BeginUpdate()
            Dim pNode As New DevComponents.AdvTree.Node()
            With pNode
                .Name = "JS"
                .Text = "Không có nhóm"
                .Tooltip = .Text
                .TagString = .Name
                .Style = ElementStyle1
                .CheckBoxVisible = False
                .Image = My.Resources.Home
            End With
            .Nodes.Add(pNode)
            UserCLoad(pNode)
            ' Like the regular groups, the no-group node is hidden when the query returns no users
            ' for it.
            If pNode.HasChildNodes = False Then pNode.Visible = False
            .EndUpdate()
            .ExpandAll()
        End With
    End Sub
    ''' <summary>
    ''' Clears and refills the users under one group node. The query is filtered by the logged-in
    ''' user, by the group node's Name and by the application, so the same user can appear under
    ''' several groups.
    ''' </summary>
    Private Sub UserCLoad(ByVal pNode As DevComponents.AdvTree.Node)
        pNode.Nodes.Clear()
        'Đưa thông tin vào TreeUser
        Dim dtC As New DataTable
        dtC = Cyvotor.Libs.Data.JS_fReturnDataTable("AP_spUserAssign_Get", New String() {"@UserID", "@GroupID", "@iApp"},
                             New Object() {Cyvotor.Libs.Common.JS_UserID, pNode.Name, Cyvotor.Libs.Common.AP_Application}, True)
        'Vong lặp User
        Dim pUsNode As DevComponents.AdvTree.Node
        For j = 0 To dtC.Rows.Count - 1
            With tvUser
                .BeginUpdate()
                pUsNode = New DevComponents.AdvTree.Node()
                With pUsNode
                    .Name = dtC.Rows(j)("UserID")
                    ' User nodes keep their own id in Name (used by tvUser_NodeDoubleClick and by
                    ' FindNodeByName in Me_Load) and their group id in TagString.
                    .TagString = Cyvotor.Libs.Funs.JS_fIsNull(dtC.Rows(j)("GroupID"), "")
                    .Text = dtC.Rows(j)("UserName")
                    .Image = My.Resources.UserGroup
                    .CheckBoxVisible = False
                    .Style = ElementStyle2
                End With
                pNode.Nodes.Add(pUsNode)
                .EndUpdate()
            End With
        Next j
        ' Auto lets the tree show the expand marker only when the node actually has children.
        pNode.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Auto
    End Sub
    Private Sub AlertPLoad()
        'Xóa hết
        tvAlert.Nodes.Clear()

        'Đưa thông tin vào TreeAlert
        Dim dtP As New DataTable
        ' Each group node's Name is its CodeID, which the AlertSO..AlertPN passes later look up
        ' with Nodes.Find, for example "SO" or "PN".
        dtP = Cyvotor.Libs.Data.JS_fReturnDataTable("UT_spAlertList_Get", New String() {"@ParentID", "@IsParent"}, New Object() {"", 1}, True)
        'Vong lặp từng nhóm
        Dim pNode As DevComponents.AdvTree.Node
        For j = 0 To dtP.Rows.Count - 1
            With tvAlert
                .BeginUpdate()
                pNode = New DevComponents.AdvTree.Node()
                With pNode
                    .Name = dtP.Rows(j)("CodeID")
                    .Text = dtP.Rows(j)("CodeName")
                    .Tooltip = dtP.Rows(j)("CodeID") & " - " & dtP.Rows(j)("CodeName")
                    ' TagString keeps the plain caption so AlertGet can restore it after counts
                    ' such as "(3)" have been appended to Text.
                    .TagString = .Text
                    .Style = ElementStyle1
                    .CheckBoxVisible = False
                    .Image = My.Resources.Home
                End With
                .Nodes.Add(pNode)
                ' Children are requested with this node's CodeID as @ParentID, so the tree is
                ' exactly two levels deep.
                AlertCLoad(pNode)
                .EndUpdate()
                ' An empty alert group is hidden instead of removed, so it can still be found by
                ' name but is not shown.
                If pNode.HasChildNodes = False Then pNode.Visible = False
            End With
        Next j
        'Mở rộng
        tvAlert.ExpandAll()
    End Sub
    ''' <summary>
    ''' Loads the child alerts of one group. Child Names follow the group code plus one more
    ''' character, for example "SO2"; tvAlert_NodeDoubleClick relies on this to split the name into
    ''' alert code and due value.
    ''' </summary>
    Private Sub AlertCLoad(ByVal pNode As DevComponents.AdvTree.Node)
        pNode.Nodes.Clear()
        'Đưa thông tin vào TreeAlert
        Dim dtC As New DataTable
        dtC = Cyvotor.Libs.Data.JS_fReturnDataTable("UT_spAlertList_Get", New String() {"@ParentID", "@IsParent"}, New Object() {pNode.Name, 0}, True)
        'Vong lặp cảnh báo
        Dim pUsNode As DevComponents.AdvTree.Node
        For j = 0 To dtC.Rows.Count - 1
            With tvAlert
                .BeginUpdate()
                pUsNode = New DevComponents.AdvTree.Node()
                With pUsNode
                    .Name = dtC.Rows(j)("CodeID")
                    .Text = dtC.Rows(j)("CodeName")
                    .TagString = .Text
                    .CheckBoxVisible = False
                    .Style = ElementStyle2
                    .Image = My.Resources.Note
                End With
                pNode.Nodes.Add(pUsNode)
                .EndUpdate()
            End With
        Next j
        pNode.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Auto
    End Sub
    ''' <summary>
    ''' Refreshes every alert caption for one user. Step one resets all nodes to their base caption,
    ''' normal style and note icon; step two applies the counts from AP_spMetroAlert group by group.
    ''' Without the reset, a count that dropped to zero would keep its old "(n)" suffix and warning
    ''' style.
    ''' </summary>
    Private Sub AlertGet(ByVal _UserID As String)
        Dim _rs As New DataTable
        _rs = Cyvotor.Libs.Data.JS_fReturnDataTable("AP_spMetroAlert", New String() {"@UserID"}, New Object() {_UserID}, True)
        'Set back original color
        For Each pnod As DevComponents.AdvTree.Node In tvAlert.Nodes
            For Each cNod As DevComponents.AdvTree.Node In pnod.Nodes
                cNod.Style = ElementStyle2
                cNod.Image = My.Resources.Note
                cNod.Text = cNod.TagString
            Next
            pnod.Text = pnod.TagString
        Next
        'Get Alert
        AlertSO(_rs)
        AlertPO(_rs)
        AlertPM(_rs)
        AlertOM(_rs)
        AlertPN(_rs)
    End Sub
    ''' <summary>
    ''' Marks the "SO" group and its children with their counts. Only the first row whose AlertID is
    ''' "SO" is used. When AlertID0 is zero or missing, nothing changes, even if the other counts
    ''' are positive. Each child is highlighted only when its own count is above zero: AlertID1 = 3
    ''' turns "SO1" into TagString &amp; "(3)" with the warning style and icon.
    ''' </summary>
    Private Sub AlertSO(ByVal _rs As DataTable)
        ' Field(Of Integer) is evaluated for every row before the Where clause, so every returned
        ' row must carry integer values in these columns. The query is lazy, so xs.Count and each
        ' xs(0) enumerate _rs again.
        Dim xs = From row In _rs.AsEnumerable()
                 Let AlertID = row.Field(Of String)("AlertID")
                 Let AlertID0 = row.Field(Of Integer)("AlertID0")
                 Let AlertID1 = row.Field(Of Integer)("AlertID1")
                 Let AlertID2 = row.Field(Of Integer)("AlertID2")
                 Let AlertID3 = row.Field(Of Integer)("AlertID3")
                 Let AlertID4 = row.Field(Of Integer)("AlertID4")
                 Where AlertID.Equals("SO")
                 Select AlertID, AlertID0, AlertID1, AlertID2, AlertID3, AlertID4
        If xs.Count > 0 AndAlso xs(0).AlertID0 > 0 Then
            ' Find with True searches child nodes too. The first match is taken as the group, and
            ' the method stops quietly if the tree has no node with that name.
            Dim _Nod() As DevComponents.AdvTree.Node = tvAlert.Nodes.Find("SO", True)
            If _Nod.Length <= 0 Then Exit Sub
            For Each cNod As DevComponents.AdvTree.Node In _Nod(0).Nodes
                Select Case cNod.Name
                    Case "SO1"
                        If xs(0).AlertID1 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID1 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "SO2"
                        If xs(0).AlertID2 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID2 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "SO3"
                        If xs(0).AlertID3 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID3 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "SO4"
                        If xs(0).AlertID4 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID4 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                End Select
            Next
            ' The group caption always shows the total from AlertID0, whether or not any child was
            ' highlighted.
            _Nod(0).Text = _Nod(0).TagString & "(" & xs(0).AlertID0 & ")"
        End If
    End Sub
    ''' <summary>
    ''' Same procedure as AlertSO for the "PO" row and the children "PO1" to "PO4".
    ''' </summary>
    Private Sub AlertPO(ByVal _rs As DataTable)
        Dim xs = From row In _rs.AsEnumerable()
                 Let AlertID = row.Field(Of String)("AlertID")
                 Let AlertID0 = row.Field(Of Integer)("AlertID0")
                 Let AlertID1 = row.Field(Of Integer)("AlertID1")
                 Let AlertID2 = row.Field(Of Integer)("AlertID2")
                 Let AlertID3 = row.Field(Of Integer)("AlertID3")
                 Let AlertID4 = row.Field(Of Integer)("AlertID4")
                 Where AlertID.Equals("PO")
                 Select AlertID, AlertID0, AlertID1, AlertID2, AlertID3, AlertID4
        If xs.Count > 0 AndAlso xs(0).AlertID0 > 0 Then
            Dim _Nod() As DevComponents.AdvTree.Node = tvAlert.Nodes.Find("PO", True)
            If _Nod.Length <= 0 Then Exit Sub
            For Each cNod As DevComponents.AdvTree.Node In _Nod(0).Nodes
                Select Case cNod.Name
                    Case "PO1"
                        If xs(0).AlertID1 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID1 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "PO2"
                        If xs(0).AlertID2 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID2 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "PO3"
                        If xs(0).AlertID3 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID3 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "PO4"
                        If xs(0).AlertID4 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID4 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                End Select
            Next
            _Nod(0).Text = _Nod(0).TagString & "(" & xs(0).AlertID0 & ")"
        End If
    End Sub
    ''' <summary>
    ''' Same procedure as AlertSO for the "PM" row, but this one reads an extra AlertID5 column.
    ''' </summary>
    Private Sub AlertPM(ByVal _rs As DataTable)
        Dim xs = From row In _rs.AsEnumerable()
                 Let AlertID = row.Field(Of String)("AlertID")
                 Let AlertID0 = row.Field(Of Integer)("AlertID0")
                 Let AlertID1 = row.Field(Of Integer)("AlertID1")
                 Let AlertID2 = row.Field(Of Integer)("AlertID2")
                 Let AlertID3 = row.Field(Of Integer)("AlertID3")
                 Let AlertID4 = row.Field(Of Integer)("AlertID4")
                 Let AlertID5 = row.Field(Of Integer)("AlertID5")
                 Where AlertID.Equals("PM")
                 Select AlertID, AlertID0, AlertID1, AlertID2, AlertID3, AlertID4, AlertID5
        If xs.Count > 0 AndAlso xs(0).AlertID0 > 0 Then
            Dim _Nod() As DevComponents.AdvTree.Node = tvAlert.Nodes.Find("PM", True)
            If _Nod.Length <= 0 Then Exit Sub
            For Each cNod As DevComponents.AdvTree.Node In _Nod(0).Nodes
                Select Case cNod.Name
                    Case "PM1"
                        If xs(0).AlertID1 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID1 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "PM2"
                        If xs(0).AlertID2 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID2 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "PM3"
                        If xs(0).AlertID3 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID3 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "PM4"
                        If xs(0).AlertID4 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID4 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    ' The fifth count is shown on the child named "PM8", not "PM5".
                    Case "PM8"
                        If xs(0).AlertID5 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID5 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                End Select
            Next
            _Nod(0).Text = _Nod(0).TagString & "(" & xs(0).AlertID0 & ")"
        End If
    End Sub
    ''' <summary>
    ''' Same procedure as AlertPM for the "OM" row, including the AlertID5 count that goes to the
    ''' child named "OM8".
    ''' </summary>
    Private Sub AlertOM(ByVal _rs As DataTable)
        Dim xs = From row In _rs.AsEnumerable()
                 Let AlertID = row.Field(Of String)("AlertID")
                 Let AlertID0 = row.Field(Of Integer)("AlertID0")
                 Let AlertID1 = row.Field(Of Integer)("AlertID1")
                 Let AlertID2 = row.Field(Of Integer)("AlertID2")
                 Let AlertID3 = row.Field(Of Integer)("AlertID3")
                 Let AlertID4 = row.Field(Of Integer)("AlertID4")
                 Let AlertID5 = row.Field(Of Integer)("AlertID5")
                 Where AlertID.Equals("OM")
                 Select AlertID, AlertID0, AlertID1, AlertID2, AlertID3, AlertID4, AlertID5
        If xs.Count > 0 AndAlso xs(0).AlertID0 > 0 Then
            Dim _Nod() As DevComponents.AdvTree.Node = tvAlert.Nodes.Find("OM", True)
            If _Nod.Length <= 0 Then Exit Sub
            For Each cNod As DevComponents.AdvTree.Node In _Nod(0).Nodes
                Select Case cNod.Name
                    Case "OM1"
                        If xs(0).AlertID1 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID1 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "OM2"
                        If xs(0).AlertID2 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID2 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "OM3"
                        If xs(0).AlertID3 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID3 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "OM4"
                        If xs(0).AlertID4 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID4 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                    Case "OM8"
                        If xs(0).AlertID5 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID5 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                End Select
            Next
            _Nod(0).Text = _Nod(0).TagString & "(" & xs(0).AlertID0 & ")"
        End If
    End Sub
    ''' <summary>
    ''' Reads only AlertID0 and AlertID1 from the "PN" row, and then uses AlertID0 for both the
    ''' group caption and its single child "PN1".
    ''' </summary>
    Private Sub AlertPN(ByVal _rs As DataTable)
        Dim xs = From row In _rs.AsEnumerable()
                 Let AlertID = row.Field(Of String)("AlertID")
                 Let AlertID0 = row.Field(Of Integer)("AlertID0")
                 Let AlertID1 = row.Field(Of Integer)("AlertID1")
                 Where AlertID.Equals("PN")
                 Select AlertID, AlertID0, AlertID1
        If xs.Count > 0 AndAlso xs(0).AlertID0 > 0 Then
            Dim _Nod() As DevComponents.AdvTree.Node = tvAlert.Nodes.Find("PN", True)
            If _Nod.Length <= 0 Then Exit Sub
            For Each cNod As DevComponents.AdvTree.Node In _Nod(0).Nodes
                Select Case cNod.Name
                    ' Because the outer condition already requires AlertID0 > 0, "PN1" is always
                    ' highlighted whenever this branch runs.
                    Case "PN1"
                        If xs(0).AlertID0 > 0 Then
                            cNod.Text = cNod.TagString & "(" & xs(0).AlertID0 & ")"
                            cNod.Style = ElementStyle3
                            cNod.Image = My.Resources.Warni
                        End If
                End Select
            Next
            _Nod(0).Text = _Nod(0).TagString & "(" & xs(0).AlertID0 & ")"
        End If
    End Sub
    ''' <summary>
    ''' Fills the shared list for one alert code and due value, for the user whose id is stored in
    ''' lblUser.Tag.
    ''' </summary>
    Private Sub AlertLoad(ByVal _AlertID As String, ByVal _iDue As Byte)
        ' The Tag must be set before the data source is replaced: rebinding moves the current row,
        ' which fires lblMRowID_TextChanged, and AlertDetail reads this Tag as @TransID.
        lblMRowID.Tag = _AlertID
        _dtList = Cyvotor.Libs.Data.JS_fReturnDataTable("UT_spAlertList_Load",
                                      New String() {"@UserID", "@AlertID", "@iDue"},
                                      New Object() {lblUser.Tag, _AlertID, _iDue}, True)
        ' Both grids point at the same binding source, so the filters and the MRowID binding work
        ' on this one table whichever tab is shown.
        bds.DataSource = _dtList
        dgvList.DataSource = bds
        dgvNorm.DataSource = bds
        ' Only the "PN" code uses the dgvNorm layout; every other code is shown in dgvList.
        If _AlertID.Equals("PN") Then
            tabNorm.Visible = True
            tabList.Visible = False
        Else
            tabNorm.Visible = False
            tabList.Visible = True
        End If
    End Sub
    Private Sub AlertDetail(ByVal _TransID As String, ByVal _MRowID As String)
        Dim _rs As New DataTable
        _rs = Cyvotor.Libs.Data.JS_fReturnDataTable("UT_spAlertList_Detail", New String() {"@TransID", "@MRowID"}, New Object() {_TransID, _MRowID}, True)
        ' Setting the source to Nothing first makes the grid drop the previous table before the
        ' new result is attached.
        dgvItem.DataSource = Nothing
        dgvItem.DataSource = _rs
    End Sub
    ''' <summary>
    ''' Sets up the three grids as read-only, fixed-row views, each keyed by MenuID or MenuID plus
    ''' "N" or "I", then attaches the two filters to the shared binding source.
    ''' </summary>
    Private Sub Grid()
        'evList
        Dim e As Cyvotor.Libs.JS_GridCol = New Cyvotor.Libs.JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With

        'eventN
        Dim eN As Cyvotor.Libs.JS_GridCol = New Cyvotor.Libs.JS_GridCol(MenuID & "N", dgvNorm)
        With dgvNorm
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With

        'eventL
        Dim eL As Cyvotor.Libs.JS_GridCol = New Cyvotor.Libs.JS_GridCol(MenuID & "I", dgvItem)
        With dgvItem
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            ' CreatePanel is called after the search-bar and summary-bar flags are set, so the
            ' panel is built with those settings.
            .CreatePanel()
        End With

        'FillterIN
        JS_Fillter1.DataGrid = dgvList
        JS_Fillter1.BindSource = bds

        JS_Fillter2.DataGrid = dgvNorm
        JS_Fillter2.BindSource = bds
    End Sub
    ''' <summary>
    ''' Binds lblMRowID.Text to the MRowID column of the current bds row. It must run only once,
    ''' because adding a second binding for the same property raises an error.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
    End Sub

    ''' <summary>
    ''' The order matters. The grids must exist before any data is bound, the user tree must be
    ''' filled before the current user's node is looked up, and the alert tree must exist before
    ''' AlertGet marks it.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        'Load TreeUser
        UserPLoad()
        'Load TreeAlert
        AlertPLoad()
        'Current User
        lblUser.Text = tvUser.FindNodeByName(Cyvotor.Libs.Common.JS_UserID).Text
        lblUser.Tag = Cyvotor.Libs.Common.JS_UserID
        'AlertList
        AlertGet(Cyvotor.Libs.Common.JS_UserID)
        ' The first list shown is the "SO" code with due value 9, before any alert node has been
        ' clicked.
        AlertLoad("SO", 9)
        ' The binding is added after the first load, so lblMRowID picks up the current row's
        ' MRowID as soon as it is bound.
        Bind()
    End Sub

    ''' <summary>
    ''' Recounts alerts for the user currently shown in lblUser without reloading the list.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        AlertGet(lblUser.Tag)
    End Sub
    ''' <summary>
    ''' Switches the selected user. Group nodes with children are ignored, so only user leaves
    ''' change lblUser, and the alert counts are refreshed immediately.
    ''' </summary>
    Private Sub tvUser_NodeDoubleClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvUser.NodeDoubleClick
        If e.Node.HasChildNodes = True Then Return
        'Display
        lblUser.Text = e.Node.Text
        lblUser.Tag = e.Node.Name
        AlertGet(e.Node.Name)
    End Sub
    ''' <summary>
    ''' Opens the list for a leaf alert node. The first two characters of the name give the alert
    ''' code and the third gives the due value, so "SO2" becomes AlertLoad("SO", 2).
    ''' </summary>
    Private Sub tvAlert_NodeDoubleClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvAlert.NodeDoubleClick
        If e.Node.HasChildNodes = True Then Return
        ' Nodes whose name contains "DM" never load a list.
        If e.Node.Name.Contains("DM") Then Return
        Dim _Alert As String = e.Node.Name.Substring(0, 2)
        ' CByte needs the third character to be a digit; a leaf name shorter than three characters
        ' cannot be split this way.
        Dim _Due As Byte = CByte(e.Node.Name.Substring(2, 1))
        AlertLoad(_Alert, _Due)
    End Sub
    ''' <summary>
    ''' Runs whenever the bound MRowID changes, which includes moving between rows and reloading the
    ''' list.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(sender As Object, e As EventArgs) Handles lblMRowID.TextChanged
        AlertDetail(lblMRowID.Tag, lblMRowID.Text)
    End Sub

    'DoubleClick
    Private Sub dgvList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellDoubleClick
        ' Builds a drill-down request from the label rather than from e, so it opens the entry for
        ' the binding source's current row. Both the transaction and menu ids are set to the alert
        ' code in lblMRowID.Tag.
        Dim _up As Cyvotor.Libs.JS_MenuRun
        _up = New Cyvotor.Libs.JS_MenuRun
        With _up
            .IsThrilldown = True
            .EntryID = lblMRowID.Text
            .RowID = lblMRowID.Text
            .TransID = lblMRowID.Tag
            .MenuID = lblMRowID.Tag
        End With
        Cyvotor.ALL.MenuAll.JS_TransOpen(_up)
    End Sub
    ''' <summary>
    ''' Same drill-down as dgvList_CellDoubleClick, because both grids share bds and therefore the
    ''' same lblMRowID values.
    ''' </summary>
    Private Sub dgvNorm_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNorm.CellDoubleClick
        Dim _up As Cyvotor.Libs.JS_MenuRun
        _up = New Cyvotor.Libs.JS_MenuRun
        With _up
            .IsThrilldown = True
            .EntryID = lblMRowID.Text
            .RowID = lblMRowID.Text
            .TransID = lblMRowID.Tag
            .MenuID = lblMRowID.Tag
        End With
        Cyvotor.ALL.MenuAll.JS_TransOpen(_up)
    End Sub
End Class
