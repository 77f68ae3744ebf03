' Store filter control that lets the user choose all stores, a code pattern typed in txtID, or a
' list picked in a dialog. The choice is the inherited Value of 1, 2 or 3. The option buttons and
' the base ValueChanged handler keep Value, the checked option and the enabled text boxes in step.
' Rows picked in the dialog stay in _DataList, and Save or Save4 pass them to the shared
' _JS_Session under a session ID. That ID comes from the parent form's RowID on load or from the
' caller's argument. Disposing the control calls Del on that session.
Imports System.ComponentModel
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs

Public Class CF_StoreSelect
    Inherits JS_UserControl
    ''' <summary>
    ''' Rows chosen in the list dialog; they are carried between openings of the dialog and passed
    ''' to the session on save.
    ''' </summary>
    Dim _DataList As DataTable = New DataTable
    ''' <summary>
    ''' One session object per control; it is set up again before each ListSelected, Save or Save4
    ''' call and cleared on dispose or Del.
    ''' </summary>
    Dim _JS_Session As New JS_Session
    Dim _SessionID As String = ""
    ''' <summary>
    ''' Default identifier that is passed as CFID to both the list dialog and the session.
    ''' </summary>
    Dim _CFID As String = "StoreID"
    Dim _SQLFillter As String = ""
    Dim _StoreID As String = ""
    Dim _iAllow As Byte = 1

    <Category("Welvotro")> _
    <Browsable(False)> _
    Public Property SessionID() As String
        Get
            Return _SessionID
        End Get
        Set(ByVal Value As String)
            _SessionID = Value
        End Set
    End Property


    <Browsable(False)> _
    <Category("Welvotro")> _
    Public Property CFID() As String
        Get
            Return _CFID
        End Get
        Set(ByVal Value As String)
            _CFID = Value
        End Set
    End Property
    Public Property SQLFillter() As String
        Get
            Return _SQLFillter
        End Get
        Set(ByVal Value As String)
            _SQLFillter = Value
        End Set
    End Property
    Public Property StoreID() As String
        Get
            Return _StoreID
        End Get
        Set(ByVal Value As String)
            _StoreID = Value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property iAllow() As Byte
        Get
            Return _iAllow
        End Get
        Set(ByVal Value As Byte)
            _iAllow = Value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal Value As String)
            grb.Text = Value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal Value As String)
            opt1.Text = Value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal Value As String)
            opt2.Text = Value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property Text3() As String
        Get
            Return opt3.Text
        End Get
        Set(ByVal Value As String)
            opt3.Text = Value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal Value As String)
            opt1.Enabled = Value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal Value As String)
            opt2.Enabled = Value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property Enable3() As String
        Get
            Return opt3.Enabled
        End Get
        Set(ByVal Value As String)
            opt3.Enabled = Value
        End Set
    End Property

    <Category("Welvotro")> _
    Public ReadOnly Property Text() As String
        Get
            ' Value 2 returns the typed code with * turned into %, so "HN*" becomes "HN%"; value 3
            ' returns the list text; value 1 or any other value falls through to "%".
            Select Case Value

                Case 2
                    Return Replace(txtID.Text, "*", "%")

                Case 3
                    Return txtList.Text

            End Select

            Return "%"
        End Get
    End Property

    <Category("Welvotro")> _
    Public ReadOnly Property TextSelected() As String
        Get
            ' Builds a summary such as "Store: HN%; " from the group title and Text; value 1 puts
            ' the fixed all-items label in place of Text.
            If Value = 1 Then
                Return grb.Text & ": Tất cả; "
            Else
                Return grb.Text & ": " & Text & "; "
            End If

        End Get
    End Property

    Private Sub Me_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        _JS_Session.Del()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Late-bound access, so the parent form must expose RowID; without a parent form,
        ' SessionID keeps its current value.
        Dim objForm As Object = Me.ParentForm
        If objForm Is Nothing Then

        Else
            SessionID = objForm.RowID
        End If
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The height stays at 75 whatever size the layout asks for.
        Me.Height = 75
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' Each option button carries its own Value, so clicking one switches the control's mode;
        ' only the pattern box is toggled here.
        Value = sender.Value
        sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub

    Private Sub AP_BranchList_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ValueChanged
        ' Keeps the checked option matched to Value; anything other than 2 or 3 falls back to the
        ' first option.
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

    Private Sub txtList_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtList.ButtonCustomClick
        Dim frmNew As New JS_frmListSelect
        With frmNew
            .DataList = _DataList
            .CFID = _CFID
            .SQLFillter = SQLFillter
            ' OK commits the dialog's row changes with AcceptChanges and then rebuilds the list
            ' text through the session; Cancel discards uncommitted changes on _DataList.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                _DataList = .DataList
                _DataList.AcceptChanges()
                With _JS_Session
                    .CFID = _CFID
                    .ColumnID = "StoreID"
                    .SessionID = SessionID
                    .CodeID = Text
                    .DataList = _DataList
                    ' Uses the control's iAllow property here, while Save and Save4 always send 1.
                    .iAllow = iAllow
                    txtList.Text = .ListSelected()
                End With
            Else
                _DataList.RejectChanges()
            End If
            .Dispose()
        End With
    End Sub

    Public Function BefSave() As Boolean
        If opt2.Checked = True Then
            ' A True result from JS_fErrorPro means the field failed its check, so saving stops;
            ' only the box for the checked option is tested.
            If JS_fErrorPro(txtID, 2, "") Then Return False
        End If

        If opt3.Checked = True Then
            If JS_fErrorPro(txtList, 2, "") Then Return False
        End If

        Return True
    End Function

    Public Function Save(ByVal _Session As String) As Boolean
        SessionID = _Session
        If BefSave() = False Then Return False

        With _JS_Session
            .CFID = _CFID
            .SessionID = SessionID
            .CodeID = Text
            .SQLFillter = SQLFillter
            .DataList = _DataList
            .iAllow = 1

            ' List mode saves through Save3; modes 1 and 2 share Save12, which gets the pattern or
            ' "%" as CodeID.
            If opt3.Checked = True Then
                Return .Save3
            Else
                Return .Save12

            End If

        End With
    End Function

    Public Function Save4(ByVal _Session As String) As Boolean
        SessionID = _Session
        If BefSave() = False Then Return False
        With _JS_Session
            .CFID = _CFID
            .SessionID = SessionID
            ' Save4 sends StoreID as EntryID and sets no CodeID, filter or DataList before calling
            ' the session.
            .EntryID = StoreID
            .iAllow = 1
            Return .Save4()
        End With
    End Function

    Public Sub Del()
        _JS_Session.Del()
    End Sub

End Class
