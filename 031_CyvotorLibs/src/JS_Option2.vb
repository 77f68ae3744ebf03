''' <summary>
''' Shows a titled pair of options whose title, captions and enabled states are passed straight
''' through to grb, opt1 and opt2. A click on either option copies that option's own Value into the
''' control's Value. The ValueChanged handler then checks opt2 for 2 and opt1 for any other number,
''' so Value and the checked option stay in step whichever side changes first. TextSelected reads
''' the checked state back as the title joined to the chosen caption.
''' </summary>
Public Class JS_Option2
    <ComponentModel.Category("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal value As String)
            grb.Text = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> _
    Public ReadOnly Property TextSelected() As String
        Get
            If opt1.Checked Then
                Return TextTitle & ": " & opt1.Text
            Else
                ' opt2 is reported whenever opt1 is not checked, including the case where neither
                ' is checked.
                Return TextTitle & ": " & opt2.Text
            End If
        End Get
    End Property
    <ComponentModel.Category("Welvotro")> _
    Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal value As String)
            opt1.Text = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> _
    Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal value As String)
            opt2.Text = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> _
    Public Property Enable1() As Boolean
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal value As Boolean)
            opt1.Enabled = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> _
    Public Property Enable2() As Boolean
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal value As Boolean)
            opt2.Enabled = value
        End Set
    End Property
    Private Sub Me_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        ' The height is reset on every resize, so the control cannot be stretched vertically, and
        ' the group box stays 5 pixels shorter than the control.
        Me.Height = 50
        grb.Height = 45
    End Sub
    Private Sub opt_Click(sender As System.Object, e As System.EventArgs) Handles opt1.Click, opt2.Click
        Me.Value = sender.Value
        sender.Checked = True
    End Sub
    Private Sub Me_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        If Me.Value = 2 Then
            opt2.Checked = True
        Else
            opt1.Checked = True
        End If
    End Sub
End Class
