Imports System.Data.SqlClient
Imports Cyvotor.Libs

''' <summary>
''' Shows the current user's messages in three read-only grids: a view grid of unlocked messages the
''' user received, an inbox of everything received, and an outbox of what the user sent. A tree of
''' user groups and their users sits beside them. On load the tree is built, each grid gets its
''' filter and the context menu is attached, then all three grids are searched. Every search ends in
''' Find, which runs UT_spMessage_Find with a WHERE string and rebinds the grid picked by index 0, 1
''' or 2. Entering a row shows its Messages text in txtMsg, and the view grid's menu marks rows
''' through MsgSet before searching again.
''' </summary>
Public Class UT_frmMessageList

#Region " Grid "

    Private Sub Grid()
        Dim _MenuID As New JS_GridCol(MenuID, dgvView)
        With dgvView
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' Each grid's SQLException holds its user-specific condition, and
            ' tvUser_NodeDoubleClick later reuses it as the start of its WHERE clause. It must
            ' stay a valid SQL fragment over the M and U aliases. Quotes in JS_UserID are doubled,
            ' so an ID like O'Neil becomes 'O''Neil' inside the literal.
            .SQLNoRow = "(U.SendDate=" & JS_fCDate(Today) & ")"
            .SQLException = "(M.IsLocked=0) AND (M.RecipientID='" & Replace(JS_UserID, "'", "''") & "')"
        End With

        Dim _Menu As New JS_GridCol(MenuID, dgvInbox)
        With dgvInbox
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLNoRow = "(U.SendDate=" & JS_fCDate(Today) & ")"
            ' Unlike the view grid, the inbox has no IsLocked condition, so marked messages still
            ' appear here.
            .SQLException = "(M.RecipientID='" & Replace(JS_UserID, "'", "''") & "')"
        End With

        Dim _Category As New JS_GridCol(MenuID, dgvOutbox)
        With dgvOutbox
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLNoRow = "(U.SendDate=" & JS_fCDate(Today) & ")"
            ' The outbox filters on the sender, not the recipient.
            .SQLException = "(U.SenderID='" & Replace(JS_UserID, "'", "''") & "')"
        End With

    End Sub

#End Region

#Region " Form & DataGridView Event "

    ''' <summary>
    ''' Grid must run before the Find calls and before any tree double-click, because those read the
    ''' filter strings it sets.
    ''' </summary>
    Private Sub UT_frmMessageList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MenuPLoad()
        Grid()
        MenuAdd()
        dgvView.Find()
        dgvInbox.Find()
        dgvOutbox.Find()
    End Sub

    Private Sub dgvView_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvView.FindClick
        ' The index tells Find which grid to rebind: 0 is the view grid, 1 the inbox and 2 the
        ' outbox.
        Find(dgvView.SQLWhere, 0)
    End Sub

    Private Sub dgvInbox_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvInbox.FindClick
        Find(dgvInbox.SQLWhere, 1)
    End Sub

    Private Sub dgvOutbox_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvOutbox.FindClick
        Find(dgvOutbox.SQLWhere, 2)
    End Sub

    Private Sub dgvView_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvView.RowEnter
        If dgvView.CurrentCell Is Nothing Then Return
        ' All three grids write to the one txtMsg box, so it shows the Messages value of whichever
        ' row was entered last.
        txtMsg.Text = dgvView.Item("Messages", e.RowIndex).Value
    End Sub

    Private Sub dgvInbox_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInbox.RowEnter
        If dgvInbox.CurrentCell Is Nothing Then Return
        txtMsg.Text = dgvInbox.Item("Messages", e.RowIndex).Value
    End Sub

    Private Sub dgvOutbox_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOutbox.RowEnter
        If dgvOutbox.CurrentCell Is Nothing Then Return
        txtMsg.Text = dgvOutbox.Item("Messages", e.RowIndex).Value
    End Sub

#End Region

#Region " Find "
    Private Sub Find(ByVal _Where As String, ByVal iGrid As Byte)
        Dim tbl As New DataTable
        tbl = JS_fReturnDataTable("UT_spMessage_Find", New String() {"@Where", "@LangID"}, New Object() {_Where, JS_Lang}, True)
        Select Case iGrid
            Case 0
                ' Setting DataSource to Nothing first detaches the old table before the new one is
                ' bound.
                dgvView.DataSource = Nothing
                dgvView.DataSource = tbl
            Case 1
                dgvInbox.DataSource = Nothing
                dgvInbox.DataSource = tbl
            Case Else
                dgvOutbox.DataSource = Nothing
                dgvOutbox.DataSource = tbl
        End Select
    End Sub

#End Region

#Region " TreeView "

    Private Sub MenuPLoad()
        tvUser.Nodes.Clear()
        Dim tbl As New DataTable
        tbl = JS_fReturnDataTable("AP_spUserGroup_Get", New String() {"@iApp"}, New Object() {AP_Application}, True)
        Dim pNode As DevComponents.AdvTree.Node
        For i As Integer = 0 To tbl.Rows.Count - 1
            ' Each BeginUpdate is paired with an EndUpdate in the same pass, so each group and its
            ' children are drawn as one change.
            tvUser.BeginUpdate()
            pNode = New DevComponents.AdvTree.Node
            With pNode
                .Name = tbl.Rows(i)("UserID")
                .Text = tbl.Rows(i)("UserName")
                .Tooltip = tbl.Rows(i)("UserID") & " - " & tbl.Rows(i)("UserName")
                .TagString = JS_fIsNull(tbl.Rows(i)("UserID"), "")
                .Style = ElementStyle1
                .CheckBoxVisible = False
                .Image = My.Resources.Home
            End With
            tvUser.Nodes.Add(pNode)
            MenuCLoad(pNode)
            tvUser.EndUpdate()
        Next

        ' The no-group node is added after all real groups, so it always ends up last.
        MenuP0Load()
        tvUser.ExpandAll()
    End Sub

    Private Sub MenuP0Load()
        tvUser.BeginUpdate()
        Dim pNode As New DevComponents.AdvTree.Node
        With pNode
            ' JS is the value MenuCLoad sends as @GroupID for this node.
            .Name = "JS"
            .Text = "Không có nhóm"
            .Tooltip = .Text
            .TagString = .Name
            .Style = ElementStyle1
            .CheckBoxVisible = False
            .Image = My.Resources.Home
        End With
        tvUser.Nodes.Add(pNode)
        MenuCLoad(pNode)
        ' The node stays hidden when the lookup returns no users.
        If pNode.HasChildNodes = False Then pNode.Visible = False
        tvUser.EndUpdate()
        tvUser.ExpandAll()
    End Sub

    Private Sub MenuCLoad(ByVal pNode As DevComponents.AdvTree.Node)
        pNode.Nodes.Clear()
        Dim tbl As New DataTable
        ' Each child's Name is the UserID that a double-click later filters on.
        tbl = JS_fReturnDataTable("AP_spUserList_Get", New String() {"@GroupID", "@iApp"}, New Object() {pNode.Name, AP_Application}, True)
        Dim cNode As DevComponents.AdvTree.Node
        For i As Integer = 0 To tbl.Rows.Count - 1
            tvUser.BeginUpdate()
            cNode = New DevComponents.AdvTree.Node
            With cNode
                .Name = tbl.Rows(i)("UserID")
                .TagString = JS_fIsNull(tbl.Rows(i)("GroupID"), "")
                .Text = tbl.Rows(i)("UserName")
                .Image = My.Resources.UserGroup
                .CheckBoxVisible = False
                .Style = ElementStyle2
            End With
            pNode.Nodes.Add(cNode)
            tvUser.EndUpdate()
        Next
        pNode.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Auto
    End Sub

    Private Sub tvUser_NodeDoubleClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvUser.NodeDoubleClick
        ' Only nodes without children start a search. A group node that got no users passes too,
        ' and its Name is then used the same way.
        If e.Node.HasChildNodes Then Return
        Dim _Where As String
        _Where = dgvView.SQLException
        ' For the view grid and inbox, the clicked user is the sender. For the outbox, the clicked
        ' user is the recipient. For example, in the inbox: WHERE (M.RecipientID='me') AND
        ' (U.SenderID='A').
        _Where += " AND (U.SenderID='" & Replace(e.Node.Name, "'", "''") & "')"
        ' Find passes the string through unchanged, so the WHERE keyword is added here.
        _Where = " WHERE " & _Where
        Find(_Where, 0)

        _Where = dgvInbox.SQLException
        _Where += " AND (U.SenderID='" & Replace(e.Node.Name, "'", "''") & "')"
        _Where = " WHERE " & _Where
        Find(_Where, 1)

        _Where = dgvOutbox.SQLException
        _Where += " AND (M.RecipientID='" & Replace(e.Node.Name, "'", "''") & "')"
        _Where = " WHERE " & _Where
        Find(_Where, 2)
    End Sub
#End Region

#Region " Menu "

    ''' <summary>
    ''' Builds a context menu with a single item tagged LK and attaches it only to dgvView.
    ''' </summary>
    Private Sub MenuAdd()
        Dim _mnu As New ContextMenuStrip
        Dim _SubMenu As ToolStripMenuItem
        For i As Integer = 1 To 1
            _SubMenu = New ToolStripMenuItem
            Select Case i
                Case 1
                    _SubMenu.Image = My.Resources.Note
                    _SubMenu.Text = "Đánh dấu Đã thực hiện"
                    _SubMenu.Tag = "LK"
            End Select
            ' mnu_Click picks its action from the clicked item's Tag, so each new item needs a
            ' matching Case.
            AddHandler _SubMenu.Click, AddressOf mnu_Click
            _mnu.Items.Add(_SubMenu)
        Next
        dgvView.Menu(_mnu)
        dgvView.IsUsedID = False
    End Sub

    Private Sub mnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim _RowID As String
        Select Case sender.Tag
            Case "LK"
                With dgvView
                    ' The loop runs over selected cells, not rows. A row with three selected cells
                    ' is sent to MsgSet three times.
                    For i As Integer = 0 To dgvView.SelectedCells.Count - 1
                        _RowID = .Item("RowID", dgvView.SelectedCells(i).RowIndex).Value
                        MsgSet("IsLocked", _RowID)
                    Next
                End With
                ' Searching again reloads the view grid, whose filter keeps only rows with
                ' IsLocked=0.
                dgvView.Find()
        End Select
    End Sub

    ''' <summary>
    ''' Opens a fresh connection for each call and runs UT_spMessage_Set with the column name and
    ''' row ID. It returns True only if no exception was raised. On error the message is shown and
    ''' False is returned, and the Finally block closes the connection on both paths. mnu_Click does
    ''' not read the result.
    ''' </summary>
    Private Function MsgSet(ByVal _ColName As String, ByVal _RowID As String) As Boolean
        Dim mReturn As Boolean = False
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlCommand
        Try
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            With cmd
                .Connection = cnn
                ' A CommandTimeout of 0 lets the command wait without any time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "UT_spMessage_Set"
                .Parameters.AddWithValue("@ColName", _ColName)
                .Parameters.AddWithValue("@RowID", _RowID)
                .ExecuteNonQuery()
            End With
            mReturn = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
        End Try
        Return mReturn
    End Function

#End Region

End Class
