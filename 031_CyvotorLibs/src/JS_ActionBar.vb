' Implements a toolbar control that drives a data-entry screen through a numeric Status. It has
' add, edit, delete, undo, save, print and close buttons, plus first/previous/next/last navigation
' over a BindingSource. Setting Status pushes the value to the parent JS_Form, re-enables the
' buttons through LockControl, locks or unlocks the form's editors and refreshes the navigation
' through bdsChanged. Button clicks show a wait message, ask for confirmation where needed and
' raise events; the hosting screen handles those events and does the actual work. Permissions come
' from a JS_MenuAllow shared with the form once SetAllow, run on Load, has attached it, and the
' form's own StatusChanged is mirrored back into the bar.
Imports Cyvotor.Libs.JS_Enum

Public Class JS_ActionBar
    Inherits JS_UserControl

    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.                                      


    End Sub

#Region "Properties"
#Region "Declare"
    ''' <summary>
    ''' Status last handed to EditLock; iStatusChanged compares against this value, not against
    ''' _iStatus.
    ''' </summary>
    Private _Status As Byte
    ''' <summary>
    ''' Current bar state read by LockControl: 0 enables only Add and Close, 1 enables the record
    ''' actions, and 2 or 3 enable only Save and Undo. Starts at 3, so Status reads as an editing
    ''' state until it is first set.
    ''' </summary>
    Private _iStatus As Byte = 3
    ''' <summary>
    ''' Used only while no form is attached; once SetAllow stores a form, the form's MenuAllow is
    ''' used instead.
    ''' </summary>
    Private _MenuAllow As JS_MenuAllow

    Private _DocumentID As String = ""
    ''' <summary>
    ''' Read only when MenuAllow has to build its own JS_MenuAllow because no form is attached.
    ''' </summary>
    Private _TransID As String = ""
    ''' <summary>
    ''' When False, Status is not pushed to the form, and EditLock neither locks nor unlocks the
    ''' form's editors.
    ''' </summary>
    Private _IsLockControl As Boolean = True
    Private _IsPrintBar As Boolean = False
    ''' <summary>
    ''' Form stored by SetAllow; while it is set, MenuAllow is read from it and Status changes are
    ''' written to it.
    ''' </summary>
    Private _frm As JS_Form
#End Region

#Region "Properties"
#Region "Lock"
    <System.ComponentModel.Category("Welvotro"), System.ComponentModel.Description("Tình trạng của GroupButton: Đang Thêm/Sửa/Chọn/K Chọn")> _
    Public Property Status() As Byte
        Get
            Return _iStatus
        End Get
        Set(ByVal value As Byte)
            _iStatus = value
            ' In the designer only the value is stored; no form, buttons or events are touched.
            If Common.JS_IsDesignMode Then Exit Property

            If Not _frm Is Nothing AndAlso IsLockControl Then
                _frm.Status = value
                ' The form's close button is allowed only in status 0 or 1; for 2 and above it is
                ' turned off, and LockControl disables btnClose for 2 and 3 as well.
                _frm.CloseButton = IIf(Status <= 1, True, False)
            End If

            Call LockControl()

            ' Listeners run before the shared error holder is cleared, so they can still read an
            ' error left by the previous state.
            RaiseEvent StatusChanged(Me, New System.EventArgs())
            Common.AP_Err.Clear()
        End Set
    End Property

    ''' <summary>
    ''' Each Can* property reads and writes the shared MenuAllow, so on a bar attached to a form
    ''' they change the form's permissions too. CanAdd through CanAP re-run LockControl so the
    ''' buttons follow at once; the others only store the flag.
    ''' </summary>
    <System.ComponentModel.Category("Welvotro")> _
    Public Property CanAdd() As Boolean
        Get
            Return MenuAllow.CanAdd
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanAdd = value
            Call LockControl()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CanEdit() As Boolean
        Get
            Return MenuAllow.CanEdit
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanEdit = value
            Call LockControl()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CanDel() As Boolean
        Get
            Return MenuAllow.CanDel
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanDel = value
            Call LockControl()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CanPrt() As Boolean
        Get
            Return MenuAllow.CanPrt
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanPrt = value
            Call LockControl()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CanAP() As Boolean
        Get
            Return MenuAllow.CanAP
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanAP = value
            LockControl()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CanRL() As Boolean
        Get
            Return MenuAllow.CanRL
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanRL = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CanCL() As Boolean
        Get
            Return MenuAllow.CanCL
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanCL = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CanOP() As Boolean
        Get
            Return MenuAllow.CanOP
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanOP = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CanLK() As Boolean
        Get
            Return MenuAllow.CanLK
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanLK = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CanUL() As Boolean
        Get
            Return MenuAllow.CanUL
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanUL = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property iPri() As Byte
        Get
            Return MenuAllow.iPri
        End Get
        Set(ByVal value As Byte)
            MenuAllow.iPri = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property MenuAllow() As JS_MenuAllow
        Get
            ' Once SetAllow has stored a form, the form's object is returned and _MenuAllow is
            ' ignored. Otherwise one is built on first read from the TransID given so far; setting
            ' TransID afterwards does not rebuild it.
            If Not _frm Is Nothing Then Return _frm.MenuAllow
            If _MenuAllow Is Nothing Then _MenuAllow = New JS_MenuAllow(_TransID)
            Return _MenuAllow

        End Get
        Set(ByVal value As JS_MenuAllow)
            _MenuAllow = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public WriteOnly Property DocumentID() As String
        Set(ByVal value As String)
            _DocumentID = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public WriteOnly Property TransID() As String
        Set(ByVal value As String)
            _TransID = value
        End Set
    End Property
    ''' <summary>
    ''' Group 2 is Save, Print and Close; the getter reports Save's alignment only.
    ''' </summary>
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Group2Alignment() As JS_eItemAlignment
        Get
            Return btnSave.ItemAlignment
        End Get
        Set(ByVal value As JS_eItemAlignment)
            btnSave.ItemAlignment = value
            btnPrint.ItemAlignment = value
            btnClose.ItemAlignment = value
        End Set
    End Property
    ''' <summary>
    ''' Group 1 is Add, Edit, Delete and Undo; the getter reports Add's alignment only.
    ''' </summary>
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Group1Alignment() As JS_eItemAlignment
        Get
            Return btnAdd.ItemAlignment
        End Get
        Set(ByVal value As JS_eItemAlignment)
            btnAdd.ItemAlignment = value
            btnEdit.ItemAlignment = value
            btnDel.ItemAlignment = value
            btnUndo.ItemAlignment = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property IsLockControl() As Boolean
        Get
            Return _IsLockControl
        End Get
        Set(ByVal value As Boolean)
            _IsLockControl = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property IsPrintBar() As Boolean
        Get
            Return _IsPrintBar
        End Get
        Set(ByVal value As Boolean)
            _IsPrintBar = value
            ' These two lines run for either value, so any assignment of IsPrintBar starts a new
            ' group at Print, aligned to the near side.
            Me.btnPrint.BeginGroup = True
            Me.btnPrint.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Near
            If value Then
                AddVisible = False
                EditVisible = False
                DelVisible = False
                UndoVisible = False
                SaveVisible = False
                Me.BarVisible = False
                ' The message label is removed first and then inserted at index 6, so it sits
                ' after Print without appearing in the item list twice.
                Me.Bar1.Items.Remove(Me.lblMsg)
                Me.Bar1.Items.Add(Me.lblMsg, 6)
                ' Status 1 makes LockControl enable Print even without CanPrt, because PrintEnable
                ' ORs in IsPrintBar.
                Me.Status = 1
            End If
        End Set
    End Property

#End Region

#Region "Others"
    ''' <summary>
    ''' Derives each action button's Enabled from _iStatus and the Can* flags, then locks the form's
    ''' editors for status 0 or 1 and unlocks them for 2 and above. A status above 3 matches no
    ''' Case, so the buttons keep their last state while the editors are still unlocked.
    ''' </summary>
    Private Sub LockControl()
        If Me.DesignMode Then Exit Sub

        Select Case Me._iStatus
            Case 0
                AddEnable = CanAdd
                EditEnable = False
                DelEnable = False
                SaveEnable = False
                UndoEnable = False
                PrintEnable = False
                CloseEnable = True
            Case 1
                AddEnable = CanAdd
                EditEnable = CanEdit
                DelEnable = CanDel
                SaveEnable = False
                UndoEnable = False
                PrintEnable = CanPrt OrElse IsPrintBar
                CloseEnable = True
            Case 2, 3
                AddEnable = False
                EditEnable = False
                DelEnable = False
                SaveEnable = True
                UndoEnable = True
                PrintEnable = False
                CloseEnable = False
        End Select
        If Status >= 2 Then
            EditLock(_frm, False)
        Else
            EditLock(_frm)
        End If

        ' Navigation is refreshed here because bdsChanged turns every arrow off while Status is 2
        ' or more.
        bdsChanged()
    End Sub

    Private Function iStatusChanged(ByVal i As Byte) As Boolean
        If i <> _Status Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Records the status being applied, then passes the form to Subs.JS_sEditLock with LockEdit
    ''' True to lock its editors or False to open them. _Status is updated even when IsLockControl
    ''' is off.
    ''' </summary>
    Private Sub EditLock(ByRef GrpBox As Object, Optional ByVal LockEdit As Boolean = True)
        _Status = Status
        If Not IsLockControl Then Exit Sub
        Call Subs.JS_sEditLock(GrpBox, LockEdit)
    End Sub

    ''' <summary>
    ''' Attaches the bar to a form: permissions are shared from then on, and the form's
    ''' StatusChanged is mirrored by Form_StatusChanged. Nothing happens for Nothing; each other
    ''' call adds one more handler, and Load already calls this with the parent form.
    ''' </summary>
    Public Sub SetAllow(ByRef frm As JS_Form)
        If frm Is Nothing Then Exit Sub
        If TypeOf frm Is JS_Form OrElse TypeOf frm Is Form Then
            _frm = frm
            Me.MenuAllow = _frm.MenuAllow
        End If
        AddHandler _frm.StatusChanged, AddressOf Form_StatusChanged
    End Sub
#End Region
#Region "Shortcut"
    ''' <summary>
    ''' The Image and Text properties pass straight through to the buttons so they can be set in the
    ''' designer.
    ''' </summary>
    <System.ComponentModel.Category("Welvotro")> _
    Public Property AddImage() As System.Drawing.Image
        Get
            Return btnAdd.Image
        End Get
        Set(ByVal value As System.Drawing.Image)
            btnAdd.Image = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property AddText() As String
        Get
            Return btnAdd.Text
        End Get
        Set(ByVal value As String)
            btnAdd.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property EditText() As String
        Get
            Return btnEdit.Text
        End Get
        Set(ByVal value As String)
            btnEdit.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property DelText() As String
        Get
            Return btnDel.Text
        End Get
        Set(ByVal value As String)
            btnDel.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property UndoText() As String
        Get
            Return btnUndo.Text
        End Get
        Set(ByVal value As String)
            btnUndo.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property SaveText() As String
        Get
            Return btnSave.Text
        End Get
        Set(ByVal value As String)
            btnSave.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property PrintText() As String
        Get
            Return btnPrint.Text
        End Get
        Set(ByVal value As String)
            btnPrint.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CloseText() As String
        Get
            Return btnClose.Text
        End Get
        Set(ByVal value As String)
            btnClose.Text = value
        End Set
    End Property
#End Region

#Region "Visible"
    ''' <summary>
    ''' Changing a button's Visible fires its VisibleChanged, which btn_VisibleChanged answers with
    ''' a repaint of the bar.
    ''' </summary>
    <System.ComponentModel.Category("Welvotro")> _
    Public Property AddVisible() As Boolean
        Get
            Return btnAdd.Visible
        End Get
        Set(ByVal value As Boolean)
            btnAdd.Visible = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property EditVisible() As Boolean
        Get
            Return btnEdit.Visible
        End Get
        Set(ByVal value As Boolean)
            btnEdit.Visible = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property DelVisible() As Boolean
        Get
            Return btnDel.Visible
        End Get
        Set(ByVal value As Boolean)
            btnDel.Visible = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property UndoVisible() As Boolean
        Get
            Return btnUndo.Visible
        End Get
        Set(ByVal value As Boolean)
            btnUndo.Visible = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property SaveVisible() As Boolean
        Get
            Return btnSave.Visible
        End Get
        Set(ByVal value As Boolean)
            btnSave.Visible = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property PrintVisible() As Boolean
        Get
            Return btnPrint.Visible
        End Get
        Set(ByVal value As Boolean)
            btnPrint.Visible = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CloseVisible() As Boolean
        Get
            Return btnClose.Visible
        End Get
        Set(ByVal value As Boolean)
            btnClose.Visible = value
        End Set
    End Property
#End Region

#Region "Enabled"
    ''' <summary>
    ''' Each Enable setter invalidates the bar after changing the button so the new state is drawn.
    ''' </summary>
    <System.ComponentModel.Category("Welvotro")> _
    Public Property DelEnable() As Boolean
        Get
            Return btnDel.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnDel.Enabled = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property EditEnable() As Boolean
        Get
            Return btnEdit.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnEdit.Enabled = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property AddEnable() As Boolean
        Get
            Return btnAdd.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnAdd.Enabled = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property SaveEnable() As Boolean
        Get
            Return btnSave.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnSave.Enabled = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property PrintEnable() As Boolean
        Get
            Return btnPrint.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnPrint.Enabled = value
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property UndoEnable() As Boolean
        Get
            Return btnUndo.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnUndo.Enabled = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property CloseEnable() As Boolean
        Get
            Return btnClose.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnClose.Enabled = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property PrintAutoExpandOnClick() As Boolean
        Get
            Return btnPrint.AutoExpandOnClick
        End Get
        Set(ByVal value As Boolean)
            btnPrint.AutoExpandOnClick = value
            Me.Invalidate()
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Adds a caller-built item under the button named by btnID, setting its text and both tags. No
    ''' click handler is attached here, so clicks reach only handlers the caller wired. Any ID other
    ''' than Add, Edit, Del, Undo or Save puts the item under Print.
    ''' </summary>
    Public Sub SubMenuAdd(ByVal btnID As String, ByVal btnSub As JS_ButtonItem, ByVal btnText As String, Optional ByVal Tag As String = "", Optional ByVal Tag2 As String = "")
        With btnSub
            .Text = btnText
            .Tag = Tag
            .Tag2 = Tag2
        End With

        Select Case btnID
            Case "Add"
                btnAdd.SubItems.Add(btnSub)
            Case "Edit"
                btnEdit.SubItems.Add(btnSub)
            Case "Del"
                btnDel.SubItems.Add(btnSub)
            Case "Undo"
                btnUndo.SubItems.Add(btnSub)
            Case "Save"
                btnSave.SubItems.Add(btnSub)
            Case Else
                btnPrint.SubItems.Add(btnSub)
        End Select
    End Sub

#Region "SubItems"
    ''' <summary>
    ''' Builds the sub-item itself, adds the shortcut (None by default) and wires Click to
    ''' SubItemClicked, so SubItemClick is raised with the item as sender. Routing by ID matches the
    ''' other overload, with Print taking unknown IDs.
    ''' </summary>
    Public Sub SubMenuAdd(ByVal _ID As String, ByVal _Text As String, Optional ByVal Tag As String = "", Optional ByVal _ShortCut As DevComponents.DotNetBar.eShortcut = DevComponents.DotNetBar.eShortcut.None)
        Dim btnSub As New JS_ButtonItem
        With btnSub
            .Text = _Text
            .Tag = Tag
            .Shortcuts.Add(_ShortCut)
        End With
        AddHandler btnSub.Click, AddressOf SubItemClicked

        Select Case _ID
            Case "Add"
                btnAdd.SubItems.Add(btnSub)
            Case "Edit"
                btnEdit.SubItems.Add(btnSub)
            Case "Del"
                btnDel.SubItems.Add(btnSub)
            Case "Undo"
                btnUndo.SubItems.Add(btnSub)
            Case "Save"
                btnSave.SubItems.Add(btnSub)
            Case Else
                btnPrint.SubItems.Add(btnSub)
        End Select
    End Sub

    Public Sub ButtonAdd(ByVal btnSub As JS_ButtonItem, ByVal _Index As Integer)
        ' An index past the end is cut to Count, so the button is appended; for example, index 20
        ' on a bar of 12 items inserts at 12.
        If _Index > Bar1.Items.Count Then _Index = Bar1.Items.Count
        Bar1.Items.Add(btnSub, _Index)

    End Sub
    Private Sub SubItemClicked(ByVal Sender As Object, ByVal e As System.EventArgs)
        Me.WaitShow()
        ' The clicked sub-item, not the bar, is passed as sender so handlers can tell items apart
        ' by their Tag.
        RaiseEvent SubItemClick(Sender, e)
        Me.WaitHide()
    End Sub
#End Region
#End Region

#End Region

#Region "Events"
    ''' <summary>
    ''' Click events are raised with the pressed button as sender; StatusChanged uses the bar and
    ''' PositionChanged the BindingSource.
    ''' </summary>
    Public Delegate Sub OnAddClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnBefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnCloseClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnDeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnEditClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnPositionChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnPrintClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnSaveClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnStatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnSubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub OnUndoClick(ByVal Sender As Object, ByVal e As System.EventArgs)

    Public Event SubItemClick As OnSubItemClick
    Public Event StatusChanged As OnStatusChanged
    Public Event AddClick As OnAddClick
    Public Event EditClick As OnEditClick
    Public Event BefDelClick As OnBefDelClick
    Public Event DeleteClick As OnDeleteClick
    Public Event UndoClick As OnUndoClick
    Public Event SaveClick As OnSaveClick
    Public Event PrintClick As OnPrintClick
    Public Event CloseClick As OnCloseClick

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.WaitShow()
        RaiseEvent AddClick(btnAdd, e)
        Me.WaitHide()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.WaitShow()
        ' The sender passed to handlers is btnEdit.
        RaiseEvent EditClick(Me.btnEdit, e)
        Me.WaitHide()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
        RaiseEvent BefDelClick(btnDel, e)
        ' Rechecked after BefDelClick so that a handler can veto the delete by disabling btnDel;
        ' the prompt is then never shown.
        If Not Me.btnDel.Enabled Then Exit Sub

        Dim Result As DialogResult
        Result = Cyvotor.Libs.Funs.JS_fMsgBox("Anh/Chị thực sự có muốn XÓA dữ liệu đang chọn không? (Chứng từ/Mã danh mục/...)", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.YesNo, JS_MsgImage.Warning, JS_MsgButton.Both)
        Select Case Result
            ' Cancel, Retry and No abort; any other answer from JS_fMsgBox goes ahead and raises
            ' DeleteClick.
            Case Windows.Forms.DialogResult.Cancel, Windows.Forms.DialogResult.Retry, Windows.Forms.DialogResult.No
                Exit Sub
            Case Else
                Me.WaitShow()
                RaiseEvent DeleteClick(btnDel, e)
                Me.WaitHide()
        End Select
    End Sub

    ''' <summary>
    ''' Asks for confirmation with the same answers as delete before UndoClick is raised.
    ''' </summary>
    Private Sub btnUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUndo.Click
        Dim Result As DialogResult
        Result = Cyvotor.Libs.Funs.JS_fMsgBox("Anh/Chị thực sự có muốn HỦY BỎ công việc đang làm không?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.YesNo, JS_MsgImage.Question, JS_MsgButton.Both)
        Select Case Result
            Case Windows.Forms.DialogResult.Cancel, Windows.Forms.DialogResult.Retry, Windows.Forms.DialogResult.No
                Exit Sub
            Case Else
                Me.WaitShow()
                ' The screens reload their list here, which replaces the list under the bound grid. Mono's grid then
                ' still seeks the old position (often the row added for the entry given up) and fails, where the
                ' framework moves to the first row; so the bar goes to the first row before the reload.
                If _bds.Count > 0 Then _bds.Position = 0
                RaiseEvent UndoClick(btnUndo, e)
                Me.WaitHide()
        End Select
    End Sub

    ''' <summary>
    ''' Pushes control values into the current row of _bds for every binding on _Parent's children
    ''' and their descendants. Each level recurses before writing its own children's bindings, so
    ''' the deepest controls are written first; bindings to any other data source are left alone.
    ''' </summary>
    Private Sub BindingWrite(ByVal _Parent As Control)
        If _Parent Is Nothing Then Exit Sub
        ' Holds only this level's direct children and their tabs; deeper controls are collected by
        ' the recursive call.
        Dim _Bound As New List(Of IBindableComponent)
        For Each _Control As Control In _Parent.Controls
            _Bound.Add(_Control)
            ' Labels kept among a tab strip's items carry their own bindings.
            If TypeOf _Control Is DevComponents.DotNetBar.SuperTabControl Then _Bound.AddRange(CType(_Control, DevComponents.DotNetBar.SuperTabControl).Tabs.OfType(Of IBindableComponent))
            BindingWrite(_Control)
            ' A cell still being typed in is ended as Return ends it: the screens' saves AcceptChanges their lines, which
            ' under Mono leaves a grid still in edit out of step with its table.
            If TypeOf _Control Is DataGridView Then CType(_Control, DataGridView).EndEdit()
        Next
        For Each _Component As IBindableComponent In _Bound
            For Each _Binding As Binding In _Component.DataBindings
                ' A value its column cannot take (an empty number) leaves the row's own.
                Try
                    If _Binding.DataSource Is _bds Then _Binding.WriteValue()
                Catch ex As Exception
                End Try
            Next
        Next
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any exception from a SaveClick handler jumps to L0. The wait message is cleared and the
        ' main form re-enabled either way, then the error is shown to the user.
        On Error GoTo L0
        Me.WaitShow()
        If Not Common.AP_MainForm Is Nothing Then Common.AP_MainForm.Enabled = False
        ' Mono's BindingSource.EndEdit leaves the controls' values out of the current row, where .NET
        ' writes them; they are written into the row before the save (whose AcceptChanges reads the row back into
        ' the controls) and a saved document's values into its row of the list after it, which then keeps them as
        ' its own, so that the RejectChanges of a later Khôi phục takes it back to them, not to those it was read with.
        If Status > 1 Then BindingWrite(FindForm())
        RaiseEvent SaveClick(btnSave, e)
        ' Status is read again after the handlers, which may have changed it. For example, a save
        ' started in status 2 that the handler finishes by setting Status to 1 writes the row
        ' before and after and then accepts it; if the handler leaves status 2, this step is
        ' skipped.
        If Status = 1 Then
            BindingWrite(FindForm())
            ' Only a DataRowView current item has a row to accept; other kinds of list item are
            ' left as they are.
            If TypeOf _bds.Current Is DataRowView Then CType(_bds.Current, DataRowView).Row.AcceptChanges()
        End If
L0:
        Me.WaitHide()
        If Not Common.AP_MainForm Is Nothing Then Common.AP_MainForm.Enabled = True
        ' Err.Number stays 0 when no handler raised an error, so the message appears only after a
        ' failure.
        If Err.Number <> 0 Then Subs.JS_sErrShow(Err.Description, "Thông báo lỗi ...")
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Me.WaitShow()
        RaiseEvent PrintClick(btnPrint, e)
        Me.WaitHide()
        ' The audit entry is written after the PrintClick handlers return, using the menu ID from
        ' the shared MenuAllow.
        Call Subs.JS_sAuditLog(Me.MenuAllow.MenuID, "Print", "", 0D)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The form is taken before WaitShow, whose DoEvents can run a second click that closes it and takes the bar off it.
        Dim Frm As Object = Me.ParentForm
        Me.WaitShow()
        RaiseEvent CloseClick(btnClose, e)

        ' A modal form closes once DialogResult is set, so only a modeless form needs Close; for a
        ' modal one the form's close button is switched back on instead. Frm is typed Object, so
        ' Modal and CloseButton are resolved at run time.
        Frm.DialogResult = DialogResult.No
        If Not Frm.Modal Then
            Frm.Close()
        Else
            Frm.CloseButton = True
        End If
        Me.WaitHide()

    End Sub

    Private Sub Form_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
        ' Setting Status writes _frm.Status, which can raise the form's StatusChanged and come
        ' back here. This equality check is what stops that from looping. The setter raises
        ' StatusChanged, so listeners get the event once for a change that starts on the form.
        If Not Status = _frm.Status Then
            Status = _frm.Status
        End If
    End Sub

    Private Sub JS_ActionBar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Common.JS_IsDesignMode Then Exit Sub
        ' At run time the navigation buttons get the default button style before the bar attaches
        ' itself to its form.
        btnFisrt.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.Default
        btnNext.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.Default
        btnLast.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.Default
        btnBack.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.Default
        ' ParentForm is Nothing when the bar is not yet on a form, and SetAllow then does nothing.
        SetAllow(Me.ParentForm)
    End Sub

    Private Sub JS_ActionBar_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' The height is pinned at 26 whatever the layout asks; the nested SizeChanged this raises
        ' sets the same value and ends.
        Me.Height = 26
        Me.Invalidate()
    End Sub

    Private Sub btn_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.VisibleChanged, btnClose.VisibleChanged, btnDel.VisibleChanged, btnAdd.VisibleChanged, btnPrint.VisibleChanged, btnSave.VisibleChanged, btnUndo.VisibleChanged
        Me.Invalidate()
    End Sub

#End Region

#Region "BindingSource"
#Region "Properties"
    ''' <summary>
    ''' Declared WithEvents, so assigning a new source through BindingBar moves the PositionChanged
    ''' handler onto that source.
    ''' </summary>
    Private WithEvents _bds As New BindingSource
    Public Event PositionChanged As OnPositionChanged

#Region "Declare"
    <System.ComponentModel.Category("Welvotro")> _
    Public Property BindingBar() As BindingSource
        Get
            Return _bds
        End Get
        Set(ByVal value As BindingSource)
            ' Replaces the default empty source; counts and arrows are refreshed at once instead
            ' of waiting for the next position change.
            _bds = value
            lblCount.Text = _bds.Count.ToString
            Call bdsChanged()
        End Set
    End Property

#End Region

#End Region

#Region "Methods"
    Private Sub btnFisrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFisrt.Click
        ' Each move also calls bdsChanged directly, because a move that leaves Position unchanged,
        ' such as MoveNext on the last row, raises no PositionChanged.
        _bds.MoveFirst()
        Call bdsChanged()
    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        _bds.MoveLast()
        Call bdsChanged()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        _bds.MovePrevious()
        Call bdsChanged()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        _bds.MoveNext()
        Call bdsChanged()
    End Sub

    ''' <summary>
    ''' Refreshes the position box and count label and enables the arrows for where the current row
    ''' lies; all arrows and the box stay off while Status is 2 or more. For example, 5 rows at
    ''' position 0 show 1 of 5 with First/Back off and Next/Last on, at position 4 Next/Last are
    ''' off, and with 0 or 1 rows everything is off.
    ''' </summary>
    Private Sub bdsChanged()
        Dim bEnable As Boolean
        bEnable = IIf(Status >= 2, False, True)

        ' Position is zero-based and the box one-based; an empty list has Position -1 and shows 0.
        Me.txtCount.Text = (_bds.Position + 1).ToString
        Me.lblCount.Text = _bds.Count.ToString
        If _bds.Count <= 1 Then
            btnFisrt.Enabled = False
            btnBack.Enabled = False
            btnNext.Enabled = False
            btnLast.Enabled = False
            txtCount.Enabled = False
        Else
            Select Case _bds.Position
                Case 0
                    btnFisrt.Enabled = False
                    btnBack.Enabled = False
                    btnNext.Enabled = bEnable
                    btnLast.Enabled = bEnable
                    txtCount.Enabled = bEnable
                ' Reached only when Count is 2 or more, so the last position here is never 0.
                Case _bds.Count - 1
                    btnFisrt.Enabled = bEnable
                    btnBack.Enabled = bEnable
                    btnNext.Enabled = False
                    btnLast.Enabled = False
                    txtCount.Enabled = bEnable
                Case Else
                    btnFisrt.Enabled = bEnable
                    btnBack.Enabled = bEnable
                    btnNext.Enabled = bEnable
                    btnLast.Enabled = bEnable
                    txtCount.Enabled = bEnable
            End Select
        End If
        ' Raised on every call, even when the position did not move, with the BindingSource as
        ' sender.
        RaiseEvent PositionChanged(_bds, New System.EventArgs())
    End Sub

    Private Sub _bds_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _bds.PositionChanged
        bdsChanged()
    End Sub

    ''' <summary>
    ''' Moves to the row typed in the box as a one-based number; for example, 3 sets Position 2.
    ''' Text that is not a number, or is 0 or below, is replaced by the current position.
    ''' </summary>
    Private Sub txtCount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCount.LostFocus
        If txtCount.Text = (_bds.Position + 1).ToString Then Exit Sub
        If IsNumeric(txtCount.Text) Then
            If CDec(txtCount.Text) > 0 Then
                _bds.Position = CDbl(txtCount.Text) - 1
            Else
                txtCount.Text = (_bds.Position + 1).ToString
            End If
        Else
            txtCount.Text = (_bds.Position + 1).ToString
        End If
        bdsChanged()
    End Sub

#Region "Visible"
    ''' <summary>
    ''' Hides or shows the navigation arrows, box and count; the action buttons are not affected.
    ''' </summary>
    Private _BarVisible As Boolean = True
    <System.ComponentModel.Category("Welvotro")> _
    Public Property BarVisible() As Boolean
        Get
            Return _BarVisible
        End Get
        Set(ByVal value As Boolean)
            _BarVisible = value
            btnFisrt.Visible = value
            btnBack.Visible = value
            btnNext.Visible = value
            btnLast.Visible = value
            txtCount.Visible = value
            lblCount.Visible = value
        End Set
    End Property
#End Region
#End Region

#End Region
#Region "Wait"
    ''' <summary>
    ''' Wait queues WaitShow or WaitHide through BeginInvoke, so it can be called from a thread
    ''' other than the control's, and then calls DoEvents.
    ''' </summary>
    Delegate Sub OnWait()
    Public Sub Wait(ByVal _IsShow As Boolean)
        If _IsShow Then
            Me.BeginInvoke(New OnWait(AddressOf WaitShow))
        Else
            Me.BeginInvoke(New OnWait(AddressOf WaitHide))
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows the wait text in English when JS_Lang is EG and in Vietnamese otherwise, along with a
    ''' wait cursor; off the UI thread it re-posts itself instead. The DoEvents calls let the label
    ''' repaint before the handler's work, and they also let other queued clicks run in the
    ''' meantime.
    ''' </summary>
    Private Sub WaitShow()
        Application.DoEvents()
        If lblMsg.InvokeRequired Then
            Dim _event As New Action(AddressOf WaitShow)
            Me.BeginInvoke(_event)
        Else
            Msg(IIf(Common.JS_Lang.Equals("EG"), "Please wait. . .", "Đang thực hiện. . ."))
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Clears the message and cursor, re-posting itself to the UI thread when called from another
    ''' thread.
    ''' </summary>
    Private Sub WaitHide()
        Application.DoEvents()
        If lblMsg.InvokeRequired Then
            Dim _event As New Action(AddressOf WaitHide)
            Me.BeginInvoke(_event)
        Else
            Msg("")
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' An empty message clears the label and restores the default cursor; any other text sets the
    ''' wait cursor.
    ''' </summary>
    Sub Msg(ByVal _Msg As String)
        lblMsg.Text = _Msg

        If _Msg.Equals("") Then
            Me.Cursor = Cursors.Default
        Else
            Me.Cursor = Cursors.WaitCursor
        End If

    End Sub
#End Region
End Class
