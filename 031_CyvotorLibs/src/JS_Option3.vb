' Wraps a captioned group box holding three option buttons as one control, exposing its title,
' option captions and enabled states as designer properties. A click copies the clicked button's
' Value into the control's Value, and the ValueChanged handler then checks the button matching
' that number, so Value and the checked button stay in step. TextSelected reads the title back
' joined with the checked option's caption.
Imports System.ComponentModel

Public Class JS_Option3
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    <Category("Welvotro")> _
    Property TextTitle As String
        Get
            Return grb.Text
        End Get
        Set(value As String)
            grb.Text = value
        End Set
    End Property

    <Category("Welvotro")> _
    Public ReadOnly Property TextSelected As String
        Get
            ' Unless opt1 or opt2 is checked, this falls through to opt3, even when nothing is
            ' checked; for example, title "Size" with opt2 "Large" checked gives "Size: Large".
            Dim s As String
            If opt1.Checked Then
                s = TextTitle & ": " & opt1.Text
            ElseIf opt2.Checked Then
                s = TextTitle & ": " & opt2.Text
            Else
                s = TextTitle & ": " & opt3.Text
            End If
            Return s
        End Get
    End Property

    <Category("Welvotro")> _
    Property Text1 As String
        Get
            Return opt1.Text
        End Get
        Set(value As String)
            opt1.Text = value
        End Set
    End Property

    <Category("Welvotro")> _
    Property Text2 As String
        Get
            Return opt2.Text
        End Get
        Set(value As String)
            opt2.Text = value
        End Set
    End Property

    <Category("Welvotro")> _
    Property Text3 As String
        Get
            Return opt3.Text
        End Get
        Set(value As String)
            opt3.Text = value
        End Set
    End Property

    <Category("Welvotro")> _
    Property Enable1 As Boolean
        Get
            Return opt1.Enabled
        End Get
        Set(value As Boolean)
            opt1.Enabled = value
        End Set
    End Property

    <Category("Welvotro")> _
    Property Enable2 As Boolean
        Get
            Return opt2.Enabled
        End Get
        Set(value As Boolean)
            opt2.Enabled = value
        End Set
    End Property

    <Category("Welvotro")> _
    Property Enable3 As Boolean
        Get
            Return opt3.Enabled
        End Get
        Set(value As Boolean)
            opt3.Enabled = value
        End Set
    End Property

    Private Sub Me_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' The height is reset to 50 on every resize, with the group box 5 shorter, so a resize can
        ' only change the width.
        Me.Height = 50
        grb.Height = 45
    End Sub

    Private Sub opt_Click(sender As Object, e As System.EventArgs) Handles opt3.Click, opt2.Click, opt1.Click
        ' sender is late-bound, so the clicked button must expose a Value property at run time.
        Value = sender.Value
        sender.Checked = True
    End Sub

    Private Sub Me_ValueChanged(Sender As Object, e As EventArgs) Handles Me.ValueChanged
        ' Any Value other than 2 or 3, including 0, selects opt1.
        If Value = 3 Then
            opt3.Checked = True
        ElseIf Value = 2 Then
            opt2.Checked = True
        Else
            opt1.Checked = True
        End If
    End Sub
End Class
