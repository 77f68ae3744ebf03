''' <summary>
''' Shows four options under a caption and keeps the checked one in step with a byte Value. Clicking
''' an option copies that option's own Value into this control's Value. Setting Value raises
''' ValueChanged, whose handler checks the option matching 2, 3 or 4 and otherwise the first.
''' Caption, option texts and enabled flags pass straight through to the child controls.
''' </summary>
Public Class JS_Option4
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Shown under the Welvotro category in the designer's property grid, like each property below;
    ''' the caption lives only in grb's Text.
    ''' </summary>
    <System.ComponentModel.Category("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return Me.grb.Text
        End Get
        Set(ByVal value As String)
            Me.grb.Text = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public ReadOnly Property TextSelected() As String
        Get
            ' Tests options 1 to 3 in order and falls back to option 4 even when none is checked;
            ' title Size with option 2 reading Large gives Size: Large.
            If (opt1.Checked) Then Return TextTitle & ": " & opt1.Text
            If (opt2.Checked) Then Return TextTitle & ": " & opt2.Text
            If (opt3.Checked) Then Return TextTitle & ": " & opt3.Text
            Return TextTitle & ": " & opt4.Text
        End Get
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
    Public Property Text4() As String
        Get
            Return opt4.Text
        End Get
        Set(ByVal value As String)
            opt4.Text = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable1() As Boolean
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal value As Boolean)
            opt1.Enabled = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable2() As Boolean
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal value As Boolean)
            opt2.Enabled = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable3() As Boolean
        Get
            Return opt3.Enabled
        End Get
        Set(ByVal value As Boolean)
            opt3.Enabled = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable4() As Boolean
        Get
            Return opt4.Enabled
        End Get
        Set(ByVal value As Boolean)
            opt4.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Pins the height at 75, and the child at 70, on every resize; width is left free.
    ''' </summary>
    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Height = 75
        grb.Height = 70
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt3.Click, _
        opt4.Click, opt2.Click, opt1.Click
        ' sender is late-bound, so each option must expose a Value; CByte throws outside 0 to 255.
        ' The assignment raises ValueChanged, so Me_ValueChanged runs before the next line.
        Value = CByte(sender.Value)
        ' Re-checks the clicked option after the handler, so it stays checked even if its Value,
        ' say 0, made the handler pick option 1.
        sender.Checked = True
    End Sub

    Private Sub Me_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        ' Any Value other than 2, 3 or 4, including 0 and 5 to 255, selects option 1.
        If (Value = 4) Then
            opt4.Checked = True
        Else
            If (Value = 3) Then
                opt3.Checked = True
            Else
                If (Value = 2) Then
                    opt2.Checked = True
                Else
                    opt1.Checked = True
                End If
            End If
        End If
    End Sub
End Class
