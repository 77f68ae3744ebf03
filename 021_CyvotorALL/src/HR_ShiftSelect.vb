' A user control for choosing a shift filter from three options: all shifts, one ID pattern, or a
' list picked in a dialog. The control's Value decides which option is checked and which input box
' is enabled, and Text turns that choice into a filter string. Both the list dialog and Save write
' the selection into the shared _JS_Session object under the current SessionID. Save runs the
' BefSave checks first, and the session is deleted when the control is disposed.
Imports Cyvotor.Libs

Public Class HR_ShiftSelect
    ''' <summary>
    ''' Rows picked in the list dialog. They are kept between openings, so earlier picks show up
    ''' again next time.
    ''' </summary>
    Dim _DataList As New DataTable
    Dim _JS_Session As New JS_Session

    <ComponentModel.Browsable(False), ComponentModel.Category("Welvotro")> _
    Public Property SessionID As String

    <ComponentModel.Category("Welvotro")> _
    Public Property iAllow As Byte = 0

#Region "Properties"
    <ComponentModel.Category("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(value As String)
            grb.Text = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> _
    Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(value As String)
            opt1.Text = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> _
    Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(value As String)
            opt2.Text = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> _
    Public Property Text3() As String
        Get
            Return opt3.Text
        End Get
        Set(value As String)
            opt3.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Each Enable property is typed String but wraps the Boolean Enabled, so values pass through
    ''' VB's String/Boolean conversion.
    ''' </summary>
    <ComponentModel.Category("Welvotro")> _
    Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(value As String)
            opt1.Enabled = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> _
    Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(value As String)
            opt2.Enabled = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> _
    Public Property Enable3() As String
        Get
            Return opt3.Enabled
        End Get
        Set(value As String)
            opt3.Enabled = value
        End Set
    End Property

    <ComponentModel.Category("Welvotro")> _
    Public ReadOnly Property Text As String
        Get
            ' Value 3 returns the picked list and Value 2 turns * into %, so "A*" becomes "A%".
            ' Any other Value returns "%", which matches everything.
            Select Case Value
                Case 3 : Return txtList.Text
                Case 2 : Return Replace(txtID.Text, "*", "%")
                Case Else : Return "%"
            End Select
        End Get
    End Property

    <ComponentModel.Category("Welvotro")> _
    Public ReadOnly Property TextSelected As String
        Get
            If Value = 1 Then
                ' Option 1 shows a fixed label in the summary in place of the "%" that Text would
                ' give.
                Return grb.Text & ": " & "Tất cả" & "; "
            Else
                Return grb.Text & ": " & Text & "; "
            End If
        End Get
    End Property
#End Region

    Private Sub Me_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        ' Removes the session data that this control wrote.
        _JS_Session.Del()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim MyForm As Object = Me.ParentForm
        If MyForm Is Nothing Then Exit Sub
        ' Reads RowID from the parent form by late binding. A control with no parent form keeps
        ' its SessionID unset until Save supplies one.
        SessionID = MyForm.RowID
    End Sub

    Private Sub Me_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Keeps the height fixed at 75 whatever size the layout asks for.
        Me.Height = 75
    End Sub

    Private Sub opt_Click(sender As Object, e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' Copies the clicked option's own Value into the control's Value.
        Value = sender.Value
        sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub

    Private Sub Me_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        ' Keeps the option checks in step when Value is set in code. Any value other than 2 or 3
        ' falls back to option 1.
        Select Case Value
            Case 3 : opt3.Checked = True
            Case 2 : opt2.Checked = True
            Case Else : opt1.Checked = True
        End Select
        txtID.Enabled = opt2.Checked
        txtList.Enabled = opt3.Checked
    End Sub

    Private Sub txtList_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtList.ButtonCustomClick
        Dim _Dial As New JS_frmListSelect
        With _Dial
            .DataList = _DataList
            .CFID = "ShiftID"
            ' OK commits the dialog's edits, rebuilds the session and shows its ListSelected text.
            ' Cancel rolls the rows back.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                _DataList = .DataList
                _DataList.AcceptChanges()
                With _JS_Session
                    .CFID = "ShiftID"
                    .SessionID = SessionID
                    .CodeID = Text
                    .DataList = _DataList
                    txtList.Text = .ListSelected
                End With
            Else
                _DataList.RejectChanges()
            End If
            ' The dialog is disposed on both paths.
            .Dispose()
        End With
    End Sub

    Public Function BefSave() As Boolean
        If opt2.Checked Then
            ' A True result from JS_fErrorPro blocks the save.
            If JS_fErrorPro(txtID, 2, "") Then Return False
        End If
        If opt3.Checked Then
            If JS_fErrorPro(txtList, 2, "") Then Return False
        End If
        Return True
    End Function

    Public Function Save(ByVal _Session As String) As Boolean
        ' The session passed in replaces the one taken from the parent form before validation
        ' runs.
        SessionID = _Session
        If BefSave() = False Then Return False
        With _JS_Session
            .CFID = "ShiftID"
            .SessionID = SessionID
            .CodeID = Text
            .DataList = _DataList
            .iAllow = iAllow
            ' The list option saves through Save3. The all and single-ID options share Save12.
            If opt3.Checked Then
                Return .Save3
            Else
                Return .Save12
            End If
        End With
    End Function

End Class
