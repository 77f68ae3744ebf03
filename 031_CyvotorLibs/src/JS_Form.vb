Imports System.ComponentModel
Imports DevComponents.DotNetBar
Public Class JS_Form
    Public Delegate Sub OnStatusChanged(ByVal Sender As Object, ByVal e As EventArgs)
    Public Event StatusChanged As OnStatusChanged
    Private _MenuAllow As JS_MenuAllow
    Private _MenuRun As JS_MenuRun
    Private _RowID As String = Funs.JS_NewID()
    Private _MenuID As String
    Private _TransID As String = ""
    Private _Status As Byte '0:mới tạo, 1:lưu, 2:Sửa, 3: xóa
#Region "Properties - Quyền hạn"
    <Category("Welvotro")> _
    Public Property CanAdd() As Boolean
        Get
            ' Every permission property goes through MenuAllow, so reading or setting any of them
            ' creates MenuAllow if it is absent.
            Return MenuAllow.CanAdd
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanAdd = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property CanEdit() As Boolean
        Get
            Return MenuAllow.CanEdit
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanEdit = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property CanDel() As Boolean
        Get
            Return MenuAllow.CanDel
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanDel = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property CanPrt() As Boolean
        Get
            Return MenuAllow.CanPrt
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanPrt = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property CanAP() As Boolean
        Get
            Return MenuAllow.CanAP
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanAP = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property CanRL() As Boolean
        Get
            Return MenuAllow.CanRL
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanRL = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property CanCL() As Boolean
        Get
            Return MenuAllow.CanCL
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanCL = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property CanOP() As Boolean
        Get
            Return MenuAllow.CanOP
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanOP = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property CanLK() As Boolean
        Get
            Return MenuAllow.CanLK
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanLK = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property CanUL() As Boolean
        Get
            Return MenuAllow.CanUL
        End Get
        Set(ByVal value As Boolean)
            MenuAllow.CanUL = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property iPri() As Byte
        Get
            Return MenuAllow.iPri
        End Get
        Set(ByVal value As Byte)
            MenuAllow.iPri = value
        End Set
    End Property
#End Region
    <Browsable(False)> _
    Public Property MenuAllow() As JS_MenuAllow
        Get
            If _MenuAllow Is Nothing Then
                ' Created lazily with the MenuID current at first access; changing MenuID
                ' afterwards does not rebuild it.
                _MenuAllow = New JS_MenuAllow(Me.MenuID)
            End If
            Return _MenuAllow
        End Get
        Set(ByVal value As JS_MenuAllow)
            _MenuAllow = value
            ' Assigning MenuAllow also sets MenuID, and through it TransID if that is still empty.
            Me.MenuID = value.MenuID
        End Set
    End Property
    <Browsable(False)> _
    Public Property MenuRun() As JS_MenuRun
        Get
            Return _MenuRun
        End Get
        Set(ByVal value As JS_MenuRun)
            _MenuRun = value
            ' MenuID is taken from the new MenuRun, so the value assigned must not be Nothing.
            Me.MenuID = _MenuRun.MenuID
        End Set
    End Property
    <Browsable(False)> _
    Public Property RowID() As String
        Get
            Return _RowID
        End Get
        Set(ByVal value As String)
            _RowID = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property MenuID() As String
        Get
            Return _MenuID
        End Get
        Set(ByVal value As String)
            _MenuID = value
            ' TransID follows MenuID only while it is still empty, so it keeps the first MenuID
            ' assigned and later MenuID changes leave it alone.
            If TransID.Equals("") Then TransID = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property TransID() As String
        Get
            Return _TransID
        End Get
        Set(ByVal value As String)
            _TransID = value
        End Set
    End Property
    <Browsable(False)> _
    Public Property Status() As Byte
        Get
            Return _Status
        End Get
        Set(ByVal value As Byte)
            _Status = value
            ' Raised on every assignment, even when the value is unchanged.
            RaiseEvent StatusChanged(Me, New EventArgs())
        End Set
    End Property
    Public Function ControlRequire() As Boolean
        Dim objfrm As New JS_ControlRequire
        With objfrm
            .FormID = Me
            ' The result is the inverse of Check.
            Return Not .Check
        End With
    End Function
    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is blocked when CloseButton is off; closing from code still goes
        ' through, a dialog's DialogResult too (Mono raises that close as UserClosing).
        If e.CloseReason = CloseReason.UserClosing And Me.CloseButton = False And Me.DialogResult = DialogResult.None Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' After the screen's own Load has bound its controls: Mono's Binding hands the DBNull of a new list row to a
    ''' value-type property as it is and fails where .NET gives the property its default, so each binding formats DBNull
    ''' to that default (a JS_Date then shows today); and it cannot parse an empty box into a number field, where .NET
    ''' stores DBNull, so a screen could not be closed with such a box blank (a receipt's number of attached documents).
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        BindDBNull(Me)
    End Sub
    Private _IsActivatedOnce As Boolean
    ''' <summary>
    ''' Mono raises Activated for a window of its own (a dialog) only when a window manager activates it; with none
    ''' the first Activated, where screens such as the order pickers fill their list and bind, comes with Shown.
    ''' </summary>
    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
        _IsActivatedOnce = True
        MyBase.OnActivated(e)
    End Sub
    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        If Not _IsActivatedOnce Then OnActivated(e)
        MyBase.OnShown(e)
    End Sub
    Private Shared Sub BindDBNull(ByVal _Parent As Control)
        For Each _Control As Control In _Parent.Controls
            For Each _Binding As Binding In _Control.DataBindings
                AddHandler _Binding.Format, AddressOf DBNullFormat
                AddHandler _Binding.Parse, AddressOf DBNullParse
            Next
            BindDBNull(_Control)
        Next
    End Sub
    Private Shared Sub DBNullFormat(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If e.Value Is DBNull.Value AndAlso e.DesiredType IsNot Nothing AndAlso e.DesiredType.IsValueType Then e.Value = Activator.CreateInstance(e.DesiredType)
    End Sub
    Private Shared Sub DBNullParse(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If "".Equals(e.Value) AndAlso e.DesiredType IsNot Nothing AndAlso e.DesiredType.IsValueType Then e.Value = DBNull.Value
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TabText = Me.Text
        ' KeyPreview lets the form handle Enter, F12 and Escape before the focused control sees
        ' them.
        Me.KeyPreview = True
    End Sub
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter And e.Shift = False And e.Control = False Then
            ' Grids, rich text and multiline text boxes keep Enter for themselves instead of
            ' moving focus.
            If TypeOf Me.ActiveControl Is JS_Grid OrElse TypeOf Me.ActiveControl Is RichTextBox Then Exit Sub
            If TypeOf Me.ActiveControl Is TextBox Then
                Dim txt As TextBox = CType(Me.ActiveControl, TextBox)
                If txt.Multiline Then Exit Sub
            End If
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Enter And (e.Shift = True Or e.Control = True)) Or (e.KeyCode = Keys.Tab And e.Shift = True) Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F12 And e.Control = False Then
            ' F12 opens the required-fields setup only for JS_IsAdmin or JS_IsWelvoTro users.
            If Common.JS_IsAdmin = False AndAlso Common.JS_IsWelvoTro = False Then Exit Sub
            Dim objfrm As New JS_frmControlRequire
            With objfrm
                .FormID = Me
                .ShowDialog()
            End With
        ElseIf e.KeyCode = Keys.F12 And e.Control = True Then
            'do nothing
        ElseIf e.KeyCode = Keys.Escape And Me.CloseButton Then
            ' Escape is ignored unless this form is the activated one.
            If Not Me.IsActivated Then Exit Sub
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ' A modal form already closes when DialogResult is set, so Close is called only for
            ' non-modal forms.
            If Not Me.Modal Then Me.Close()
        End If
    End Sub
    Public Sub New()

        'Xem cot noay de xay spDateTime
        Dim dtf As New System.Globalization.CultureInfo("en-US")
        ' Dates use day/month/year order on top of en-US number formatting.
        dtf.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        ' This replaces the culture for the whole UI thread, every time any form of this type is
        ' constructed.
        System.Windows.Forms.Application.CurrentCulture = dtf

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
End Class
