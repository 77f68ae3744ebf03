' Implements a user control for choosing accounts in one of three ways: all of them (option 1), an
' ID pattern typed into txtID (option 2), or a list picked in a JS_frmListSelect dialog (option
' 3). The inherited Value holds the chosen option. Option clicks set it, and the ValueChanged
' handler syncs the radio buttons and enables the matching text box. One _JS_Session object is
' shared by all the methods. It builds txtList's text after a dialog pick, receives the settings
' in each Save method, and is cleared by Del or on dispose.
Imports System.ComponentModel
Public Class CF_AccountSelect : Inherits Libs.JS_UserControl
    ''' <summary>
    ''' Kept between dialog openings so earlier picks reappear; changes are accepted on OK and
    ''' rejected on cancel.
    ''' </summary>
    Private _DataList As New DataTable
    Private _JS_Session As New Libs.JS_Session
    ''' <summary>
    ''' Set on Load from the parent form's RowID, then overwritten by the argument of every Save
    ''' method.
    ''' </summary>
    Private _SessionID As String = ""
    <Browsable(False), Category("Welvotro")> Public Property SessionID() As String
        Get
            Return _SessionID
        End Get
        Set(ByVal Value As String)
            _SessionID = Value
        End Set
    End Property
    Private _CFID As String = "AccountID"
    <Browsable(False), Category("Welvotro")> Public Property CFID() As String
        Get
            Return _CFID
        End Get
        Set(ByVal Value As String)
            _CFID = Value
        End Set
    End Property
    Private _SQLFillter As String = ""
    Public Property SQLFillter() As String
        Get
            Return _SQLFillter
        End Get
        Set(ByVal Value As String)
            _SQLFillter = Value
        End Set
    End Property
    Private _AccountID As String = ""
    Public Property AccountID() As String
        Get
            Return _AccountID
        End Get
        Set(ByVal Value As String)
            _AccountID = Value
        End Set
    End Property
    ''' <summary>
    ''' Passed to _JS_Session only when building txtList's text; Save, Save4 and Save2 pass 1
    ''' instead.
    ''' </summary>
    Private _iAllow As Byte = 1
    <Category("Welvotro")> Public Property iAllow() As Byte
        Get
            Return _iAllow
        End Get
        Set(ByVal Value As Byte)
            _iAllow = Value
        End Set
    End Property

    <Category("Welvotro")> Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal Value As String)
            grb.Text = Value
        End Set
    End Property
    <Category("Welvotro")> Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal Value As String)
            opt1.Text = Value
        End Set
    End Property
    <Category("Welvotro")> Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal Value As String)
            opt2.Text = Value
        End Set
    End Property
    <Category("Welvotro")> Public Property Text3() As String
        Get
            Return opt3.Text
        End Get
        Set(ByVal Value As String)
            opt3.Text = Value
        End Set
    End Property
    <Category("Welvotro")> Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal Value As String)
            opt1.Enabled = Value
        End Set
    End Property
    <Category("Welvotro")> Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal Value As String)
            opt2.Enabled = Value
        End Set
    End Property
    <Category("Welvotro")> Public Property Enable3() As String
        Get
            Return opt3.Enabled
        End Get
        Set(ByVal Value As String)
            opt3.Enabled = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter maps the option to a code: option 3 gives the list text, option 2 turns "*" into
    ''' "%" (for example "112*" becomes "112%"), and any other option gives "%".
    ''' </summary>
    <Category("Welvotro")> Public Property Text() As String
        Get
            Select Case Value
                Case 3
                    Return txtList.Text
                Case 2
                    Return Replace(txtID.Text, "*", "%")
                Case Else
                    Return "%"
            End Select
        End Get
        Set(ByVal Value As String)
            ' Inside the setter, Value names the parameter, so Me.Value is needed to read the
            ' option; the setter writes txtID only under option 2.
            Select Case Me.Value
                Case 3
                Case 2
                    txtID.Text = Value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Builds a summary such as "Title: 112%; ", with a fixed label instead of a code when option 1
    ''' is selected.
    ''' </summary>
    <Category("Welvotro")> Public ReadOnly Property TextSelected() As String
        Get
            If Value = 1 Then
                Return grb.Text & ": Tất cả; "
            End If
            Return grb.Text & ": " & Text & "; "
        End Get
    End Property

    Private Sub Me_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        _JS_Session.Del()
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Held as Object so RowID is resolved late-bound; without a parent form, SessionID keeps
        ' its current value.
        Dim _Session As Object = Me.ParentForm
        If _Session Is Nothing Then Exit Sub
        SessionID = _Session.RowID
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Fixes the height at 75 on every resize, whatever size the container asks for.
        Me.Height = 75
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' Each option button carries its own number, read late-bound; Checked and txtID's state
        ' are also set directly here.
        Value = sender.Value
        sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub

    Private Sub AP_BranchList_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        ' Any value other than 2 or 3, such as 0, falls back to option 1.
        Select Case Value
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

    Private Sub txtList_ButtonCustomClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtList.ButtonCustomClick
        Dim frmSL As New JS_frmListSelect
        With frmSL
            .DataList = _DataList
            .CFID = _CFID
            .SQLFillter = SQLFillter
            ' On OK, the dialog's table replaces _DataList and its rows are committed before
            ' txtList is rebuilt from them.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                _DataList = .DataList
                _DataList.AcceptChanges()
                With _JS_Session
                    .CFID = _CFID
                    .ColumnID = "AccountID"
                    .SessionID = SessionID
                    ' Text here is the code for the selected option, so under option 3 it is
                    ' txtList's current text.
                    .CodeID = Text
                    .DataList = _DataList
                    .iAllow = iAllow
                    txtList.Text = .ListSelected()
                End With
            Else
                _DataList.RejectChanges()
            End If
            ' The dialog is disposed on both OK and cancel.
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Returns False as soon as JS_fErrorPro flags the text box of the selected option; option 1
    ''' has nothing to check.
    ''' </summary>
    Public Function BefSave() As Boolean
        If opt2.Checked Then If Libs.Funs.JS_fErrorPro(txtID, 2, "") Then Return False
        If opt3.Checked Then If Libs.Funs.JS_fErrorPro(txtList, 2, "") Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Option 3 saves the picked list through Save3; otherwise Save12 gets the code from Text,
    ''' which is "%" for option 1 or the typed pattern for option 2.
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
            .iAllow = 1
            If opt3.Checked Then
                Return .Save3
            Else
                Return .Save12
            End If
        End With
    End Function
    ''' <summary>
    ''' Passes AccountID as EntryID regardless of which option is selected, but still runs BefSave
    ''' on the current option.
    ''' </summary>
    Public Function Save4(ByVal _Session As String) As Boolean
        SessionID = _Session
        If Not BefSave() Then Return False
        With _JS_Session
            .CFID = _CFID
            .SessionID = SessionID
            .EntryID = AccountID
            .iAllow = 1
            Return .Save4()
        End With
    End Function
    Public Function Save2(ByVal _Session As String) As Boolean
        SessionID = _Session
        If Not BefSave() Then Return False
        With _JS_Session
            .CFID = _CFID
            .SessionID = SessionID
            ' Makes a prefix pattern, for example AccountID "131" gives "131%".
            .CodeID = AccountID & "%"
            .iAllow = 1
            Return .Save12()
        End With
    End Function

    ''' <summary>
    ''' Same call that runs when the control is disposed.
    ''' </summary>
    Public Sub Del()
        _JS_Session.Del()
    End Sub

End Class
