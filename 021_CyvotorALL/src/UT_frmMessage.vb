' Lets the user compose a message, or a reply, and pick its recipients from a two-level tree of
' user groups and their member users, then saves it. Me_Load builds the tree with MenuPLoad, which
' calls MenuCLoad per group and then MenuP0Load for users in no group. In reply mode it fills the
' header from the earlier message and ticks its recipients. Saving runs SaveNode over the tree
' into _dt, writes those rows through UT_spMessageDetailTmp_Save, then saves the header; RowID is
' passed as @SessionID to both calls. A separate pair of buttons stores and reloads a per-user,
' per-menu default recipient list.
Imports System
Imports Cyvotor.Libs 
Imports Cyvotor.Libs.JS_Enum 
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.AdvTree

Public Class UT_frmMessage
    ''' <summary>
    ''' Holds one row per ticked recipient; its only column, RecipientID, is added at the end of
    ''' Me_Load, so SaveNode's dr(0) depends on Load having run.
    ''' </summary>
    Dim _dt As New DataTable
    Dim _PRowID As String ''Xac dinh PRowID
    Dim _CRowID As String = "" ''Xac dinh CRowID
    Dim _EntryID As String '' Xac dinh EntryID
    Dim _IsReply As Boolean = False '' Xac dinh day la tin nhan tra loi


    ''' <summary>
    ''' MenuName, DocID and Subject have no fields of their own; they read and write the text boxes
    ''' directly, so values set before Load show on the form.
    ''' </summary>
    Public Property MenuName() As String
        Get
            Return txtMenuName.Text
        End Get
        Set(ByVal value As String)
            txtMenuName.Text = value
        End Set
    End Property

    Public Property PRowID() As String
        Get
            Return _PRowID
        End Get
        Set(ByVal value As String)
            _PRowID = value
        End Set
    End Property

    Public Property CRowID() As String
        Get
            Return _CRowID
        End Get
        Set(ByVal value As String)
            _CRowID = value
        End Set
    End Property

    Public Property EntryID() As String
        Get
            Return _EntryID
        End Get
        Set(ByVal value As String)
            _EntryID = value
        End Set
    End Property

    Public Property DocID() As String
        Get
            Return txtDocID.Text
        End Get
        Set(ByVal value As String)
            txtDocID.Text = value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return txtSubject.Text
        End Get
        Set(ByVal value As String)
            txtSubject.Text = value
        End Set
    End Property

    Public Property IsReply() As Boolean
        Get
            Return _IsReply
        End Get
        Set(ByVal value As Boolean)
            _IsReply = value
        End Set
    End Property


    ''************************************************************
    '' Proc: MenuPLoad
    '' Ngay tao: 01/19/2014
    '' Noi dung: Load menu cha
    '' Arguments: N/A
    '' Parameters: N/A
    ''************************************************************
    Private Sub MenuPLoad()
        ' Clearing first lets the tree be rebuilt without duplicate group nodes.
        tvUser.Nodes.Clear()

        Dim dt As New DataTable
        Dim strSQL As String

        ' AP_Application 1 lists only HRM accounts and any other value lists only ERP accounts;
        ' MenuCLoad uses the same switch, so groups and members always come from the same account
        ' set.
        Select Case AP_Application
            Case 1
                strSQL = "SELECT UserID, UserName FROM AP_tblUserList WHERE (IsGroup=1) AND (IsHRM=1) AND (IsLocked=0) ORDER BY UserID"
            Case Else
                strSQL = "SELECT UserID, UserName FROM AP_tblUserList WHERE (IsGroup=1) AND (IsERP=1) AND (IsLocked=0) ORDER BY UserID"
        End Select

        dt = JS_fReturnDataTable(strSQL, False)

        Dim iRow As Integer
        Dim _Node As Node
        For iRow = 0 To dt.Rows.Count - 1
            tvUser.BeginUpdate()
            _Node = New Node
            With _Node
                ' Name holds the UserID because MenuCLoad passes pNode.Name as @GroupID, and
                ' Nodes.Find in RecipientList and btnGet_Click searches by Name.
                .Name = dt.Rows(iRow)("UserID")
                .Text = dt.Rows(iRow)("UserName")
                .Tooltip = dt.Rows(iRow)("UserID") & " - " & dt.Rows(iRow)("UserName")
                .TagString = JS_fIsNull(dt.Rows(iRow)("UserID"), "")
                .Style = ElementStyle1
                .CheckBoxVisible = True
                .Image = My.Resources.Home2
            End With
            tvUser.Nodes.Add(_Node)
            MenuCLoad(_Node)
            tvUser.EndUpdate()
        Next
        ' Added after the real groups, so the no-group node is always last in the tree.
        MenuP0Load()
        tvUser.ExpandAll()
    End Sub

    Private Sub MenuP0Load()
        tvUser.BeginUpdate()
        Dim _Node As Node
        _Node = New Node
        With _Node
            ' The name "JS" matches the ISNULL(M.GroupID,'JS') fallback in MenuCLoad, so users
            ' with no AP_tblUserMap row land under this node.
            .Name = "JS"
            .Text = "Không có nhóm"
            .Tooltip = .Text
            .TagString = .Name
            .Style = ElementStyle1
            .CheckBoxVisible = True
            .Image = My.Resources.Home2
        End With

        tvUser.Nodes.Add(_Node)
        MenuCLoad(_Node)
        ' When every user has a group this node is hidden rather than removed; it stays unchecked,
        ' so SaveNode adds nothing for it.
        If _Node.HasChildNodes = False Then
            _Node.Visible = False
        End If
        tvUser.EndUpdate()
        tvUser.ExpandAll()


    End Sub

    ''************************************************************
    '' Proc: MenuCLoad
    '' Ngay tao: 01/19/2014
    '' Noi dung: Load menu con
    '' Arguments: N/A
    '' Parameters: N/A
    ''************************************************************
    Private Sub MenuCLoad(ByVal pNode As Node)
        ' Clears existing children so reloading one group does not duplicate its users.
        pNode.Nodes.Clear()

        Dim dt As New DataTable
        Dim strSQL As String

        Select Case AP_Application
            Case 1
                strSQL = "SELECT U.UserID, U.UserName, ISNULL(M.GroupID,'JS') AS GroupID FROM AP_tblUserList U LEFT JOIN AP_tblUserMap M ON U.UserID = M.UserID WHERE (ISNULL(M.GroupID,'JS')=@GroupID) AND (U.IsGroup=0) AND (U.IsLocked=0) AND (U.IsHRM=1) ORDER BY U.UserID"
            Case Else
                strSQL = "SELECT U.UserID, U.UserName, ISNULL(M.GroupID,'JS') AS GroupID FROM AP_tblUserList U LEFT JOIN AP_tblUserMap M ON U.UserID = M.UserID WHERE (ISNULL(M.GroupID,'JS')=@GroupID) AND (U.IsGroup=0) AND (U.IsLocked=0) AND (U.IsERP=1) ORDER BY U.UserID"
        End Select

        ' The filter compares against the parent's Name; for example, user U05 with no map row
        ' gets GroupID 'JS' and only appears when pNode is the "JS" node. A user mapped to two
        ' groups is added under both.
        dt = JS_fReturnDataTable(strSQL, New String() {"@GroupID"}, New Object() {pNode.Name}, False)

        Dim iRow As Integer
        Dim _Node As Node
        For iRow = 0 To dt.Rows.Count - 1
            tvUser.BeginUpdate()
            _Node = New Node
            With _Node
                .Name = dt.Rows(iRow)("UserID")
                ' TagString keeps the group the user was loaded under, 'JS' for ungrouped users.
                .TagString = JS_fIsNull(dt.Rows(iRow)("GroupID"), "")
                .Text = dt.Rows(iRow)("UserName")
                .Image = My.Resources.UserGroup
                .CheckBoxVisible = True
                .Style = ElementStyle2
            End With

            pNode.Nodes.Add(_Node)
            tvUser.EndUpdate()
        Next


        ' Auto shows the expand button only for groups that got at least one child.
        pNode.ExpandVisibility = eNodeExpandVisibility.Auto
    End Sub


    Private Function Save() As Boolean
        Dim blnOK As Boolean = False

        ' Detail rows are written first, so when no recipient is ticked or the detail save fails,
        ' no header is saved.
        If SaveDetail() = False Then
            Return False
        End If

        Dim tmpCmd As New SqlClient.SqlCommand
        Dim tmpConn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim tmpTrans As SqlClient.SqlTransaction = Nothing
        Try
            tmpConn.Open()
            ' Opening sits inside the Try, so if it fails tmpTrans is still Nothing; the nested
            ' Try around Rollback swallows that second error so the first message is the one
            ' shown.
            tmpTrans = tmpConn.BeginTransaction("A")
            With tmpCmd
                .Connection = tmpConn
                ' A timeout of 0 makes the command wait without limit.
                .CommandTimeout = 0
                .Transaction = tmpTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "UT_spMessage_Save"

                ' RowID goes in both as @MRowID and as @SessionID, the same session value
                ' SaveDetail used for the detail rows.
                .Parameters.AddWithValue("@MRowID", RowID)
                .Parameters.AddWithValue("@PRowID", PRowID)
                .Parameters.AddWithValue("@CRowID", CRowID)
                .Parameters.AddWithValue("@SenderID", JS_UserID)
                .Parameters.AddWithValue("@MenuID", MenuID)
                .Parameters.AddWithValue("@EntryID", EntryID)
                .Parameters.AddWithValue("@DocID", txtDocID.Text)
                .Parameters.AddWithValue("@Subject", txtSubject.Text)
                .Parameters.AddWithValue("@Messages", txtMessages.Text)
                .Parameters.AddWithValue("@SendDate", cldSendDate.Value)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tmpTrans.Commit()

            blnOK = True
        Catch ex As Exception
            Try
                tmpTrans.Rollback()
            Catch ex2 As Exception
            End Try
            ' Failures are shown to the user and reported as False, never rethrown.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            tmpConn.Close()
            tmpConn.Dispose()
            tmpCmd.Dispose()
        End Try

        Return blnOK
    End Function

    Private Function SaveDetail() As Boolean
        ' Rows.Clear removes rows outright, so each save rebuilds the recipient list from the
        ' tree's current ticks.
        _dt.Rows.Clear()

        'Add Treeview to DataTable
        For Each _Node As Node In tvUser.Nodes
            SaveNode(_Node)
        Next

        ' An empty selection shows a message and returns False before any database work.
        If _dt.Rows.Count <= 0 Then
            JS_fMsgBox("Anh/Chị chưa chọn người nhận tin nhắn.", MsgBoxStyle.OkOnly, JS_MsgImage.Information, JS_MsgButton.OK)
            Return False
        End If

        Dim blnOK As Boolean = False
        Dim cmdDel As New SqlCommand
        Dim cmdIns As New SqlCommand
        Dim tmpConn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim tmpDA As New SqlClient.SqlDataAdapter
        Try
            Dim iRow As Integer
            ' Deleted rows are skipped because they cannot be edited; rows here come straight from
            ' Rows.Add, so all are Added.
            For iRow = 0 To _dt.Rows.Count - 1
                If _dt.Rows(iRow).RowState = DataRowState.Deleted Then
                    Continue For
                End If
                _dt.Rows(iRow).EndEdit()
            Next

            If tmpConn.State <> ConnectionState.Open Then
                tmpConn.Open()
            End If

            With tmpDA
                .InsertCommand = cmdIns
                With .InsertCommand
                    .Connection = tmpConn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "UT_spMessageDetailTmp_Save"
                    ' Mapped to the RecipientID source column, so the adapter reads the value from
                    ' each row in turn, while @SessionID stays fixed at RowID for every row.
                    .Parameters.Add("@RecipientID", SqlDbType.VarChar, 50, "RecipientID")
                    .Parameters.AddWithValue("@SessionID", RowID)
                End With

                ' Every row is in the Added state, so only the insert command runs; this
                ' assignment only matters for Modified rows.
                .UpdateCommand = .InsertCommand

                ' GetChanges returns Nothing when no row is Added, hence the check before Update.
                Dim dtTmp As DataTable = _dt.GetChanges(DataRowState.Added)
                If dtTmp IsNot Nothing Then
                    .Update(dtTmp)
                End If

            End With

            blnOK = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            tmpConn.Close()
            tmpConn.Dispose()
            tmpDA.Dispose()
            cmdIns.Dispose()
            cmdDel.Dispose()
        End Try
        Return blnOK
    End Function

    Private Sub SaveNode(ByVal _Node As Node)
        ' Any node with children is treated as a container and only its leaves are examined. For
        ' example, group G1 with checked A and unchecked B adds one row, A. A checked group with
        ' no children is added under its own Name.
        If _Node.HasChildNodes Then
            For Each _obj As Node In _Node.Nodes
                SaveNode(_obj)
            Next
        Else
            If _Node.Checked Then
                Dim dr As DataRow = _dt.NewRow
                dr(0) = _Node.Name
                _dt.Rows.Add(dr)
            End If
        End If

    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The dialog result is set only when both the detail and header saves succeed, so a failed
        ' save leaves the form open for another try.
        If Save() Then
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Reply()
        Dim dt As New DataTable

        ' Looks up the message being answered by the current RowID; Me_Load replaces RowID with a
        ' new id only after this and RecipientList run.
        dt = JS_fReturnDataTable("UT_spMessage_Reply", New String() {"@RowID"}, New Object() {RowID}, True)
        If dt.Rows.Count > 0 Then
            MenuID = dt.Rows(0)("MenuID")
            ' The earlier message's MRowID becomes the parent and its RowID the child reference;
            ' if no row comes back, these properties keep whatever the caller set.
            PRowID = dt.Rows(0)("MRowID")
            CRowID = dt.Rows(0)("RowID")
            EntryID = dt.Rows(0)("EntryID")
            DocID = dt.Rows(0)("DocID")
            ' The prefix is added without a space and without checking for an existing one, so
            ' replying to "Re:Giá" gives "Re:Re:Giá".
            Subject = "Re:" & dt.Rows(0)("Subject")
        End If
    End Sub

    Private Sub RecipientList()
        Dim dt As New DataTable

        dt = JS_fReturnDataTable("UT_spMessage_Tick", New String() {"@MRowID"}, New Object() {PRowID}, True)
        If dt.Rows.Count > 0 Then
            Dim iRow As Integer
            For iRow = 0 To dt.Rows.Count - 1
                ' Find searches the whole tree by Name; if a user sits under two groups only the
                ' first match, _Node(0), is ticked.
                Dim _Node() As DevComponents.AdvTree.Node = tvUser.Nodes.Find(dt.Rows(iRow)(0), True)
                If _Node.Length > 0 Then
                    _Node(0).Checked = True
                    ' ElementStyle3 is the same ticked style tvUser_NodeClick applies, keeping
                    ' pre-ticked and hand-ticked nodes alike.
                    _Node(0).Style = ElementStyle3
                End If
            Next
        End If
    End Sub


    ''************************************************************
    '' Proc: Activated
    '' Ngay tao: 09/28/2014
    ''************************************************************
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtSubject.Focus()
    End Sub

    ''************************************************************
    '' Proc: Load
    '' Ngay tao: 01/19/2014
    '' Noi dung: Load Controls
    '' Arguments: N/A
    '' Parameters: N/A
    ''************************************************************
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CanAdd = True

        ' The tree must exist before Reply and RecipientList, since RecipientList ticks existing
        ' nodes.
        MenuPLoad()
        If IsReply = True Then
            Reply()
            RecipientList()
            ' The reply gets a fresh id only after Reply and RecipientList have used the old RowID
            ' and PRowID.
            RowID = JS_NewID()
        Else
            ' A new message is its own parent, so PRowID equals RowID.
            PRowID = RowID
        End If

        cldSendDate.Value = Today()
        txtSenderID.Text = JS_UserID
        Status = 1
        _dt.Columns.Add("RecipientID", GetType(String))
    End Sub


    ''************************************************************
    ''' Chuyen mau khi lua chon thang truong hoac thanh phan
    ''************************************************************
    Private Sub tvUser_NodeClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvUser.NodeClick

        ' A leaf only has its style changed to match its box. A group pushes its checked state
        ' down to its direct children, which covers the whole two-level tree.
        If e.Node.HasChildNodes = False Then
            If e.Node.Checked = True Then
                e.Node.Style = ElementStyle3
            Else
                e.Node.Style = ElementStyle2
            End If
        Else
            For Each _Object As Node In e.Node.Nodes
                _Object.Checked = e.Node.Checked
                If _Object.Checked = True Then
                    _Object.Style = ElementStyle3
                Else
                    _Object.Style = ElementStyle2
                End If
            Next

        End If
    End Sub

    Private Sub btnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGet.Click
        Dim dt As New DataTable

        ' Loads the recipients saved as defaults for this user and MenuID and ticks them; nodes
        ' already ticked stay ticked.
        dt = JS_fReturnDataTable("UT_spMessageSetup_Get", New String() {"@UserID", "@MenuID"}, New Object() {JS_UserID, MenuID}, True)

        If dt.Rows.Count > 0 Then
            Dim iRow As Integer
            For iRow = 0 To dt.Rows.Count - 1
                Dim _Node() As DevComponents.AdvTree.Node = tvUser.Nodes.Find(dt.Rows(iRow)("RecipientID"), True)
                If _Node.Length > 0 Then
                    _Node(0).Checked = True
                    _Node(0).Style = ElementStyle3
                End If
            Next
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Deletes every stored default for this user and menu first, so the list ends up holding
        ' only the leaves ticked now.
        DefaultDel()
        For Each _Node In tvUser.Nodes
            NodeSave(_Node)
        Next
    End Sub

    ''' <summary>
    ''' Uses the same leaf-only walk as SaveNode, but writes each ticked leaf straight to the
    ''' defaults table instead of to _dt.
    ''' </summary>
    Private Sub NodeSave(ByVal _Node As Node)
        If _Node.HasChildNodes Then
            For Each _obj In _Node.Nodes
                NodeSave(_obj)
            Next
        Else
            If _Node.Checked Then
                DefaultSave(_Node.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each recipient is saved in its own connection and transaction. If one fails, the rows saved
    ''' before it and the earlier delete stay committed, and each failure shows its own error.
    ''' </summary>
    Sub DefaultSave(ByVal _RecipientID As String)
        Dim cmd As New SqlCommand
        Dim conn As New SqlConnection(AP_Code.CNN)
        Dim trans As SqlTransaction = Nothing
        Try
            conn.Open()
            trans = conn.BeginTransaction("A")
            With cmd
                .Connection = conn
                .CommandTimeout = 0
                .Transaction = trans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "UT_spMessageSetup_Save"

                .Parameters.AddWithValue("@UserID", JS_UserID)
                .Parameters.AddWithValue("@MenuID", MenuID)
                .Parameters.AddWithValue("@RecipientID", _RecipientID)
                .ExecuteNonQuery()
            End With
            trans.Commit()
        Catch ex As Exception
            Try
                trans.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The delete commits on its own before any DefaultSave runs.
    ''' </summary>
    Sub DefaultDel()
        Dim cmd As New SqlCommand
        Dim conn As New SqlConnection(AP_Code.CNN)
        Dim trans As SqlTransaction = Nothing
        Try
            conn.Open()
            trans = conn.BeginTransaction("A")
            With cmd
                .Connection = conn
                .CommandTimeout = 0
                .Transaction = trans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "UT_spMessageSetup_Del"

                .Parameters.AddWithValue("@UserID", JS_UserID)
                .Parameters.AddWithValue("@MenuID", MenuID)
                .ExecuteNonQuery()
            End With
            trans.Commit()
        Catch ex As Exception
            Try
                trans.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try
    End Sub
End Class
