''' <summary>
''' Wraps a group box holding two option buttons and a check box, and exposes their captions,
''' enabled flags and check state as designer properties. The selected option and the control's
''' Value are kept in step both ways: clicking an option copies that option's Value up, and a change
''' of Value re-selects the matching option. Changes and clicks on the check box are passed on
''' through one CheckedChanged event.
''' </summary>
Public Class JS_Option2Check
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
        Public Property TextChk() As String
        Get
            Return chk.Text
        End Get
        Set(ByVal value As String)
            chk.Text = value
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
Public Property EnableChk() As Boolean
        Get
            Return chk.Enabled
        End Get
        Set(ByVal value As Boolean)
            chk.Enabled = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property IsChecked() As Boolean
        Get
            Return chk.Checked
        End Get
        Set(ByVal value As Boolean)
            chk.Checked = value
        End Set
    End Property

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Height is pinned on every resize, so only the width can change, and the group box stays
        ' five pixels shorter than the control.
        Me.Height = 50
        grb.Height = 45
    End Sub

    Private Sub opt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt2.Click, opt1.Click
        ' sender is late-bound, so each option control must expose a Value. Checking it afterwards
        ' leaves the clicked option selected whatever the value handler picked.
        Me.Value = sender.Value
        sender.Checked = True
    End Sub

    Private Sub Me_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ValueChanged
        ' Only a Value of 2 selects the second option; any other value, such as 0 or 5, falls back
        ' to the first.
        If Me.Value = 2 Then
            opt2.Checked = True
        Else
            opt1.Checked = True
        End If
    End Sub

    Public Delegate Sub OnCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event CheckedChanged As OnCheckedChanged
    Private Sub chk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk.CheckedChanged
        RaiseEvent CheckedChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Clicks are forwarded too, so a click that toggles the box reaches listeners twice, both
    ''' times with the check box as sender.
    ''' </summary>
    Private Sub chk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk.Click
        RaiseEvent CheckedChanged(sender, e)
    End Sub
   
End Class
