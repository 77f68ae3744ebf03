' Presents a three-way transaction filter: option 1 means all, option 2 takes a typed pattern, and
' option 3 takes a list picked in a dialog. The chosen option lives in the inherited Value, and
' the ValueChanged handler keeps the radio buttons and both text boxes in step with it. Text turns
' the current option into a filter code, which the dialog handler and Save pass to the session
' object as CodeID. Save runs BefSave first, then stores the choice under "TransID" through
' _JS_Session.
Imports System.ComponentModel
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs

Public Class AP_TransSelect
    Inherits JS_UserControl
    ''' <summary>
    ''' Rows shown in the list dialog, kept between openings so earlier picks carry over.
    ''' </summary>
    Private _DataList As New DataTable
    ''' <summary>
    ''' One instance serves the dialog handler, Save and the Disposed handler for the control's
    ''' whole life.
    ''' </summary>
    Private _JS_Session As New JS_Session
    Private _SessionID As String = ""
    ''' <summary>
    ''' Passed to the session when the list dialog closes with OK; Save sends 1 instead.
    ''' </summary>
    Private _iAllow As Byte = 1

    <Browsable(False)> _
    <Category("Welvotro")> _
    Public Property SessionID() As String
        Get
            Return _SessionID
        End Get
        Set(ByVal value As String)
            _SessionID = value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property iAllow() As Byte
        Get
            Return _iAllow
        End Get
        Set(ByVal value As Byte)
            _iAllow = value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal value As String)
            grb.Text = value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal value As String)
            opt1.Text = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal value As String)
            opt2.Text = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property Text3() As String
        Get
            Return opt3.Text
        End Get
        Set(ByVal value As String)
            opt3.Text = value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal value As String)
            opt1.Enabled = CType(value, Boolean)
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal value As String)
            opt2.Enabled = CType(value, Boolean)
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property Enable3() As String
        Get
            Return opt3.Enabled
        End Get
        Set(ByVal value As String)
            opt3.Enabled = CType(value, Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Option 3 gives the list box text. Option 2 gives the typed pattern with each * turned into
    ''' the % wildcard, so "AB*" becomes "AB%". Any other value gives "%" alone, which matches
    ''' everything.
    ''' </summary>
    <Category("Welvotro")> _
    Public Overloads ReadOnly Property Text() As String
        Get
            Select Case Value
                Case 3
                    Return txtList.Text
                Case 2
                    Return txtID.Text.Replace("*", "%")
                Case Else
                    Return "%"
            End Select
        End Get
    End Property

    <Category("Welvotro")> _
    Public Overloads ReadOnly Property TextSelected() As String
        Get
            ' Option 1 gets a fixed label instead of "%": title "Trans" gives "Trans: Tất cả; ",
            ' while pattern AB* under option 2 gives "Trans: AB%; ".
            If Value = 1 Then
                Return grb.Text & ": Tất cả; "
            Else
                Return grb.Text & ": " & Text & "; "
            End If
        End Get
    End Property

    Private Sub Me_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        With _JS_Session
            .Del()
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim frm As Object = Me.ParentForm
        ' Without a parent form, SessionID stays empty. RowID is read late-bound, so the form must
        ' expose that member or this line fails at run time.
        If frm Is Nothing Then Exit Sub
        SessionID = frm.RowID
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The height is pinned at 75, whatever size the layout asks for.
        Me.Height = 75
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' Each option button carries its own Value, read late-bound, so one handler serves all
        ' three.
        Value = sender.Value
        sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub

    Private Sub AP_BranchList_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        ' Any value other than 2 or 3 falls back to option 1, which leaves both text boxes
        ' disabled.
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
        Using dlg As New JS_frmListSelect
        With dlg
            .DataList = _DataList
            .CFID = "TransID"
            ' OK commits the edited rows, so a later Cancel rolls back only to this point. Cancel
            ' undoes the edits made in the dialog since the last commit.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                _DataList = .DataList
                _DataList.AcceptChanges()
                With _JS_Session
                    .CFID = "TransID"
                    .SessionID = SessionID
                    ' Text gives txtList.Text only when option 3 is active; otherwise it gives the
                    ' pattern or "%".
                    .CodeID = Text
                    .DataList = _DataList
                    .iAllow = iAllow
                    txtList.Text = .ListSelected
                End With
            Else
                _DataList.RejectChanges()
            End If
        End With
        End Using
    End Sub

    Public Function BefSave() As Boolean
        If opt2.Checked Then
            ' A failed check here stops Save before anything is written. Option 1 has no text box
            ' to check.
            If JS_fErrorPro(txtID, 2, "") Then Return False
        End If
        If opt3.Checked Then
            If JS_fErrorPro(txtList, 2, "") Then Return False
        End If
        Return True
    End Function

    Public Function Save(ByVal _Session As String) As Boolean
        ' The given session replaces SessionID before validation, so it is kept even when BefSave
        ' fails.
        SessionID = _Session
        If Not BefSave() Then Return False
        With _JS_Session
            .CFID = "TransID"
            .SessionID = SessionID
            .CodeID = Text
            .DataList = _DataList
            .iAllow = 1
            ' List mode saves through Save3; options 1 and 2 share Save12, with CodeID taken from
            ' Text.
            If opt3.Checked Then
                Return .Save3
            Else
                Return .Save12
            End If
        End With
    End Function
End Class
