' A two-choice filter control: option 1 selects everything, option 2 filters by an ID typed or
' picked into txtID. Clicking an option copies that option's Value into the control's Value, and
' ValueChanged sets the option buttons and txtID's enabled state from Value, so both paths end in
' the same state. Text turns the choice into a LIKE-style pattern, TextSelected gives a readable
' summary of it, and BefSave checks the ID before it is used.
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs

Public Class AP_ListPO

    Property SQLFillter As String = ""

#Region "Thuộc tính của Tiêu đề"
    <ComponentModel.Category("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal Value As String)
            grb.Text = Value
        End Set
    End Property

    <ComponentModel.Category("Welvotro")> _
    Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal Value As String)
            opt1.Text = Value
        End Set
    End Property

    <ComponentModel.Category("Welvotro")> _
    Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal Value As String)
            opt2.Text = Value
        End Set
    End Property

    <ComponentModel.Category("Welvotro")> _
    Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal Value As String)
            opt1.Enabled = Value
        End Set
    End Property

    <ComponentModel.Category("Welvotro")> _
    Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal Value As String)
            opt2.Enabled = Value
        End Set
    End Property
#End Region

    <ComponentModel.Category("Welvotro")> _
    Public Property Text() As String
        Get
            ' With Value 2, a typed "AB*" comes back as "AB%"; any other Value returns "%", a
            ' pattern that matches every ID.
            Select Case Value
                Case 2
                    Return Replace(txtID.Text, "*", "%")
                Case Else ' 1
                    Return "%"
            End Select
        End Get
        Set(ByVal Value As String)
            ' Me.Value is required here because the setter's own Value parameter hides the
            ' control's Value; text is stored only while option 2 is active.
            Select Case Me.Value
                Case 2
                    txtID.Text = Value
            End Select
        End Set
    End Property

    <ComponentModel.Category("Welvotro")> _
    Public ReadOnly Property TextSelected() As String
        Get
            If Me.Value = 1 Then
                ' Option 1 reads as the title plus "Tất cả"; otherwise the pattern from Text is
                ' shown, e.g. title "PO" and "AB*" give "PO: AB%; ".
                Return grb.Text + ": Tất cả; "
            Else
                Return grb.Text + ": " + Me.Text + "; "
            End If
        End Get
    End Property

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The height is reset to 48 on every resize, so only the width can change.
        Me.Height = 48
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt2.Click, opt1.Click
        ' The ID box stays enabled only while option 2 is checked.
        Value = sender.Value
        sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub

    Private Sub Me_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        Select Case Value
            Case 2
                opt2.Checked = True
            Case Else
                opt1.Checked = True
        End Select
        txtID.Enabled = opt2.Checked
    End Sub

    Public Function BefSave() As Boolean
        ' Earlier errors are cleared so that only this check's result remains.
        Call Common.AP_Err.Clear()
        If opt2.Checked Then
            ' A True result from JS_fErrorPro means the ID box failed its check, so saving is
            ' refused.
            If JS_fErrorPro(txtID, 2, "") Then Return False
        End If
        Return True
    End Function

    Private Sub txtID_ButtonCustomClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtID.ButtonCustomClick
        Using f As New ALL.PO_Find
        If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Only an OK result copies the chosen ID into the box; cancelling leaves the box
            ' unchanged.
            txtID.Text = f.POID
        End If
        End Using
    End Sub
End Class
