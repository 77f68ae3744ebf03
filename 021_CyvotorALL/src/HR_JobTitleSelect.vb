' A selector control for job titles with three modes: all titles, an ID pattern typed in txtID, or
' a list picked in a dialog and kept in _DataList. The base Value holds the mode, and the option
' buttons and ValueChanged keep Value, the checked button and the enabled boxes in step. Text
' turns the mode into a filter string. Save validates the active box, loads the filter, list and
' iAllow into _JS_Session and calls Save3 in list mode or Save12 otherwise. Disposing the control
' calls Del on that session.
Imports Cyvotor.Libs

Public Class HR_JobTitleSelect
    ''' <summary>
    ''' Holds the picked job titles across dialog openings; accepted or rejected after each dialog
    ''' so only confirmed picks stay.
    ''' </summary>
    Dim _DataList As New DataTable
    Private _JS_Session As New JS_Session
    Private _SessionID As String
    ''' <summary>
    ''' Defaults to 0 and is passed to the session only when Save runs.
    ''' </summary>
    Private _iAllow As Byte = 0
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.Category("Welvotro")> _
    Public Property SessionID() As String
        Get
            Return _SessionID
        End Get
        Set(ByVal vNewValue As String)
            _SessionID = vNewValue
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public Property iAllow() As Byte
        Get
            Return _iAllow
        End Get
        Set(ByVal vNewValue As Byte)
            _iAllow = vNewValue
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
   Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal vNewValue As String)
            grb.Text = vNewValue
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal vNewValue As String)
            opt1.Text = vNewValue
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal vNewValue As String)
            opt2.Text = vNewValue
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Text3() As String
        Get
            Return opt3.Text
        End Get
        Set(ByVal vNewValue As String)
            opt3.Text = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' The String value is converted to and from the button's Boolean Enabled state, so "True" or
    ''' "False" are the expected values.
    ''' </summary>
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal vNewValue As String)
            opt1.Enabled = vNewValue
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal vNewValue As String)
            opt2.Enabled = vNewValue
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable3() As String
        Get
            Return opt3.Enabled
        End Get
        Set(ByVal vNewValue As String)
            opt3.Enabled = vNewValue
        End Set
    End Property

    <System.ComponentModel.Category("Welvotro")> _
    Public ReadOnly Property Text() As String
        Get
            ' Any Value other than 2 or 3 falls to "%", which matches every title.
            Select Case Value
                Case 3
                    Return txtList.Text
                Case 2
                    ' Typed asterisks become "%", so "AB*" is returned as "AB%".
                    Return Replace(txtID.Text, "*", "%")
                Case Else
                    Return "%"
            End Select
        End Get
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public ReadOnly Property TextSelected() As String
        Get
            If Value = 1 Then
                ' Mode 1 shows a fixed label in place of the "%" that Text would return.
                Return grb.Text & ": " & "Tất cả; "
            Else
                Return grb.Text & ": " & Text & "; "
            End If
        End Get
       
    End Property
    Private Sub HR_JobTitleSelect_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Runs Del on the session object when the control is disposed.
        _JS_Session.Del()
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' RowID is read late-bound, so the parent form must expose it; with no parent form
        ' SessionID is left unchanged.
        Dim o As Object = Me.ParentForm
        If o Is Nothing Then Exit Sub
        SessionID = o.RowID
    End Sub

    Private Sub HR_JobTitleSelect_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Every resize snaps back to height 75, so only the width can change.
        Me.Height = 75
    End Sub
    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt3.Click, opt2.Click, opt1.Click
        ' Each option button carries its own mode number, which becomes the control's Value.
        Value = sender.Value
        sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub
    Private Sub HR_JobTitleSelect_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.ValueChanged
        Select Case Value
            Case 3
                opt3.Checked = True
            Case 2
                opt2.Checked = True
            Case Else
                opt1.Checked = True
        End Select
        txtID.Enabled = opt2.Checked
        ' Only the box for the active mode can be edited; mode 1 disables both.
        txtList.Enabled = opt3.Checked
    End Sub

    Private Sub txtList_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtList.ButtonCustomClick
        Dim f As New JS_frmListSelect
        With f
            ' The dialog starts from the current picks and works with the "JobTitleID" field.
            .DataList = _DataList
            .CFID = "JobTitleID"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                _DataList = .DataList
                ' On OK the edits are committed, the session is loaded and txtList shows the
                ' session's ListSelected text.
                _DataList.AcceptChanges()
                With _JS_Session
                    .CFID = "JobTitleID"
                    .SessionID = SessionID
                    .CodeID = Text
                    .DataList = _DataList
                    txtList.Text = .ListSelected
                End With
            Else
                ' On cancel, uncommitted edits to the held table are undone, leaving the last
                ' accepted picks.
                _DataList.RejectChanges()
            End If
            .Dispose()
        End With
    End Sub
    Public Function BefSave() As Boolean
        ' Only the active mode's box is checked; a True result from JS_fErrorPro stops the save.
        If opt2.Checked Then If Funs.JS_fErrorPro(txtID, 2, "") Then Return False
        If opt3.Checked Then If Funs.JS_fErrorPro(txtList, 2, "") Then Return False
        Return True
    End Function
    Public Function Save(ByVal _Session As String) As Boolean
        ' The passed session ID replaces the one taken from the parent form on load.
        SessionID = _Session
        If BefSave() = False Then Return False
        With _JS_Session
            .CFID = "JobTitleID"
            .SessionID = SessionID
            .CodeID = Text
            .DataList = _DataList
            .iAllow = iAllow
            ' The session fields are set before either save call, so both calls use the current
            ' filter, list and iAllow.
            If opt3.Checked Then
                Return .Save3 'Lưu kiểu nhiều phẩn tử
            Else
                Return .Save12   'Lưu kieeur 1 phần tử
            End If
        End With
    End Function
End Class
