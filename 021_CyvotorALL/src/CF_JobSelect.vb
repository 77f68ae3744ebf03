' A filter control that picks jobs in one of three modes: all jobs, an ID pattern typed in txtID,
' or a list chosen in a dialog and shown in txtList. The base class's Value holds the mode (1, 2
' or 3), and the option buttons and enabled text boxes are kept in step with it. A single
' _JS_Session object carries the selection for the SessionID taken from the parent form. Save or
' Save4 pushes the selection to that session, and it is removed again when the control is
' disposed.
Imports Cyvotor.Libs.Funs
Public Class CF_JobSelect
    Inherits Cyvotor.Libs.JS_UserControl
    ''' <summary>
    ''' Rows chosen in the list dialog; the same table is handed to the dialog and to the session
    ''' object.
    ''' </summary>
    Private _DataList As New DataTable
    Private _JS_Session As New Cyvotor.Libs.JS_Session
    Private _SessionID As String = ""
    Private _CFID As String = "JobID"
    Private _SQLFillter As String = ""
    Private _ItemGrpID As String = ""
    Private _iAllow As Byte = 1
    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Clears this session's stored selection so it does not outlive the control.
    ''' </summary>
    Private Sub Me_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        _JS_Session.Del()
    End Sub

    ''' <summary>
    ''' Reads RowID from the parent form through late binding; with no parent form the SessionID
    ''' stays empty until Save sets it.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _ParentForm As Object = Me.ParentForm
        If _ParentForm Is Nothing Then Exit Sub
        SessionID = _ParentForm.RowID
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Height is pinned at 75 whatever size the container asks for.
        Me.Height = 75
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' Each option button carries its own mode number in Value, so one handler serves all
        ' three.
        Me.Value = sender.Value
        sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub
    Private Sub AP_BranchList_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.ValueChanged
        ' Mode 1 and any value other than 2 or 3 fall back to the all-jobs option.
        Select Case Me.Value
            Case 3
                opt3.Checked = True
            Case 2
                opt2.Checked = True
            Case Else
                opt1.Checked = True
        End Select
        txtID.Enabled = opt2.Checked
        txtList.Enabled = opt3.Checked
    End Sub
   
    Private Sub txtList_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtList.ButtonCustomClick
        Dim frm As New JS_frmListSelect
        With frm
            ' The dialog gets the same DataTable reference, so its edits land in _DataList
            ' directly.
            .DataList = _DataList
            .CFID = _CFID
            .SQLFillter = SQLFillter
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                _DataList = .DataList
                ' Accepting here sets a new baseline, so a later cancel rolls back only the edits
                ' made after this point.
                _DataList.AcceptChanges()
                With _JS_Session
                    .CFID = _CFID
                    .ColumnID = "JobID"
                    .SessionID = SessionID
                    ' In mode 3, Text returns txtList.Text, which is the list shown before this
                    ' pick.
                    .CodeID = Text
                    .DataList = _DataList
                    .iAllow = iAllow
                    txtList.Text = .ListSelected
                End With
            Else
                ' Undoes whatever the cancelled dialog changed in the shared table.
                _DataList.RejectChanges()
            End If
        End With
        frm.Dispose()
    End Sub
    

    ''' <summary>
    ''' Returns False when the text box for the chosen mode fails JS_fErrorPro's check; mode 1 needs
    ''' no input and always passes.
    ''' </summary>
    Public Function BefSave() As Boolean
        If opt2.Checked = True Then
            If Cyvotor.Libs.Funs.JS_fErrorPro(txtID, 2, "") = True Then Return False
        End If
        If opt3.Checked = True Then
            If Cyvotor.Libs.Funs.JS_fErrorPro(txtList, 2, "") = True Then Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The session passed in replaces any SessionID picked up on load. Mode 3 saves through Save3,
    ''' and modes 1 and 2 through Save12, with the "%" or pattern from Text.
    ''' </summary>
    Public Function Save(ByVal _Session As String) As Boolean
        SessionID = _Session
        If Not BefSave() Then Return False
        With _JS_Session
            .CFID = _CFID
            .SessionID = SessionID
            .CodeID = Text
            .SQLFillter = SQLFillter
            .DataList = _DataList
            ' Fixed at 1 here, unlike the list pick, which passes the iAllow property.
            .iAllow = 1
            If opt3.Checked Then
                Return .Save3()
            Else
                Return .Save12()
            End If

        End With
    End Function


    ''' <summary>
    ''' Sets only CFID, SessionID, EntryID and iAllow. Other session fields keep whatever values
    ''' earlier calls gave them.
    ''' </summary>
    Public Function Save4(ByVal _Session As String) As Boolean
        SessionID = _Session
        If Not BefSave() Then Return False
        With _JS_Session
            .CFID = _CFID
            .SessionID = SessionID
            .EntryID = ItemGrpID
            .iAllow = 1
            Return .Save4()
        End With
    End Function

    Public Sub Del()
        _JS_Session.Del()
    End Sub

#Region "PropertyDefault"
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.Category("Welvotro")> _
    Public Property SessionID() As String
        Get
            Return _SessionID
        End Get
        Set(ByVal value As String)
            _SessionID = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.Category("Welvotro")> _
    Public Property CFID() As String
        Get
            Return _CFID
        End Get
        Set(ByVal value As String)
            _CFID = value
        End Set
    End Property


    Public Property SQLFillter() As String
        Get
            Return _SQLFillter
        End Get
        Set(ByVal value As String)
            _SQLFillter = value
        End Set
    End Property


    Public Property ItemGrpID() As String
        Get
            Return _ItemGrpID
        End Get
        Set(ByVal value As String)
            _ItemGrpID = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property iAllow() As Byte
        Get
            Return _iAllow
        End Get
        Set(ByVal value As Byte)
            _iAllow = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal value As String)
            grb.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal value As String)
            opt1.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal value As String)
            opt2.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property Text3() As String
        Get
            Return opt3.Text
        End Get
        Set(ByVal value As String)
            opt3.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal value As String)
            opt1.Enabled = CBool(value)
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal value As String)
            opt2.Enabled = CBool(value)
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable3() As String
        Get
            Return opt3.Enabled
        End Get
        Set(ByVal value As String)
            opt3.Enabled = CBool(value)
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Overloads ReadOnly Property Text() As String
        Get
            Select Case Me.Value
                Case 3
                    Return txtList.Text
                Case 2
                    ' Turns the typed wildcard into the SQL LIKE form, so "AB*" becomes "AB%".
                    Return Replace(txtID.Text, "*", "%")
                Case Else
                    Return "%"
            End Select
        End Get
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public ReadOnly Property TextSelected() As String
        Get
            ' For example, with title "Job" in mode 2 and "AB*" typed, this gives "Job: AB%; ".
            ' Mode 1 shows a fixed label after the title.
            If Me.Value = 1 Then
                Return grb.Text & ": Tất cả; "
            Else
                Return grb.Text & ": " & Text & "; "
            End If
        End Get
    End Property
#End Region
End Class
