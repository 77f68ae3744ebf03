Namespace Cyvotor.ERP
''' <summary>
''' The menu tree of one module, locked menus included; a menu opens in AP_frmMenuAdd to be changed, or a new one is
''' added under the selected menu.
''' </summary>
Public Class AP_frmMenuDesign
    ''' <summary>
    ''' Filled once per reload by the argument-free MenuList call in MenuPLoad. MenuCLoad then asks
    ''' it, through MenuList(parentID), for the rows under each parent.
    ''' </summary>
    Private _MenuList As New AP_clsMenuList
    ''' <summary>
    ''' Must be set before the form is shown, because Me_Load builds the tree from it and MenuEdit
    ''' passes it on to every AP_frmMenuAdd it opens.
    ''' </summary>
    Public Property ModuleID As String

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the vendor's support may add menus; AP_frmMenuAdd lets others lock or unlock one.
        btnAdd.Enabled = Libs.Common.JS_IsWelvoTro
        MenuPLoad()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from a fresh load, with IsHide set to False, and then expands every
    ''' node. BeginUpdate and EndUpdate stop the tree from repainting once for each node that is
    ''' added.
    ''' </summary>
    Private Sub MenuPLoad()
        With _MenuList
            .ModuleID = ModuleID : .IsHide = False : .MenuList()
        End With
        tvMenu.BeginUpdate()
        tvMenu.Nodes.Clear()
        MenuCLoad(tvMenu.Nodes, "")
        tvMenu.ExpandAll()
        tvMenu.EndUpdate()
    End Sub
    ''' <summary>
    ''' Recursive. Each row becomes a node keyed by MenuID (the node's Name, which MenuEdit reads
    ''' back), with MenuName as its text. The method descends only into rows whose IsParent is True.
    ''' </summary>
    Private Sub MenuCLoad(ByVal _Nodes As TreeNodeCollection, ByVal _ParentID As String)
        For Each _Row As DataRow In _MenuList.MenuList(_ParentID)
            Dim _Node As TreeNode = _Nodes.Add(_Row("MenuID"), _Row("MenuName"))
            _Node.ToolTipText = _Row("MenuID") & " - " & _Row("MenuName")
            If CBool(_Row("IsParent")) Then MenuCLoad(_Node.Nodes, _Row("MenuID"))
        Next
    End Sub

    ''' <summary>
    ''' Status 2 (add) treats the selected node, if any, as the parent of the new menu; with no
    ''' selection, ParentID and ParentName are left unset. Status 3 (edit) does nothing when no node
    ''' is selected. The tree reloads only when the dialog returns OK.
    ''' </summary>
    Private Sub MenuEdit(ByVal _Status As Byte)
        Dim _frm As New AP_frmMenuAdd
        With _frm
            .ModuleID = ModuleID
            .Status = _Status
            If _Status = 2 Then
                If Not tvMenu.SelectedNode Is Nothing Then .ParentID = tvMenu.SelectedNode.Name : .ParentName = tvMenu.SelectedNode.Text
            Else
                If tvMenu.SelectedNode Is Nothing Then Exit Sub
                .MenuID = tvMenu.SelectedNode.Name
            End If
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then MenuPLoad()
        End With
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        MenuEdit(2)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        MenuEdit(3)
    End Sub

    Private Sub tvMenu_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMenu.NodeMouseDoubleClick
        ' Selects the clicked node first, because MenuEdit edits SelectedNode rather than the node
        ' that was clicked.
        tvMenu.SelectedNode = e.Node
        MenuEdit(3)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
