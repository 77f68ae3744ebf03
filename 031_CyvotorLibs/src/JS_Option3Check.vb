''' <summary>
''' A composite control built around a group box that holds three mutually exclusive options and one
''' check box, exposing their captions, enabled states and the check box state as designer
''' properties. A click on an option copies that option's own Value into the control's Value. A
''' change to Value then checks the matching option. The height of the control and of its group box
''' is held fixed. Check box changes are forwarded to the host through the CheckedChanged event.
''' </summary>
Public Class JS_Option3Check
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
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
    Public Property Text1() As String
        Get
            Return Me.opt1.Text
        End Get
        Set(ByVal value As String)
            Me.opt1.Text = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Text2() As String
        Get
            Return Me.opt2.Text
        End Get
        Set(ByVal value As String)
            Me.opt2.Text = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Text3() As String
        Get
            Return Me.opt3.Text
        End Get
        Set(ByVal value As String)
            Me.opt3.Text = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property TextChk() As String
        Get
            Return Me.chk.Text
        End Get
        Set(ByVal value As String)
            Me.chk.Text = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable1() As Boolean
        Get
            Return Me.opt1.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.opt1.Enabled = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable2() As Boolean
        Get
            Return Me.opt2.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.opt2.Enabled = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable3() As Boolean
        Get
            Return Me.opt3.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.opt3.Enabled = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property EnableChk() As Boolean
        Get
            Return Me.chk.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.chk.Enabled = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property IsChecked() As Boolean
        Get
            Return Me.chk.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.chk.Checked = value
        End Set
    End Property
    ''' <summary>
    ''' Whatever size the designer or a layout asks for, this pins the control's height to 50 and
    ''' the group box's to 45, so only the width can vary.
    ''' </summary>
    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Height = 50
        Me.grb.Height = 45
    End Sub
    ''' <summary>
    ''' All three options share this handler. The clicked option's Value is read late-bound, so
    ''' CByte throws unless it converts to a number from 0 to 255.
    ''' </summary>
    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        Me.Value = CByte(sender.Value)
        ' This marks the clicked option checked even when Me_ValueChanged picked another one. For
        ' example, an option whose Value is 1 or 0 falls into Case Else, which selects opt1.
        sender.Checked = True
    End Sub
    ''' <summary>
    ''' Only 3 and 2 have their own options. Every other Value, including 0 and anything above 3,
    ''' checks opt1, so one option is always shown as selected.
    ''' </summary>
    Private Sub Me_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        Select Case Me.Value
            Case 3
                Me.opt3.Checked = True
            Case 2
                Me.opt2.Checked = True
            Case Else
                Me.opt1.Checked = True
        End Select
    End Sub
    Public Delegate Sub OnCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event CheckedChanged As OnCheckedChanged
    ''' <summary>
    ''' The sender passed on here is chk itself, not this control, so handlers that need the
    ''' composite control must reach it another way.
    ''' </summary>
    Private Sub chk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk.CheckedChanged
        RaiseEvent CheckedChanged(sender, e)
    End Sub
    ''' <summary>
    ''' A user click on chk raises CheckedChanged here only when chk does not toggle itself;
    ''' otherwise chk_CheckedChanged raises it.
    ''' </summary>
    Private Sub chk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk.Click
        If Not Me.chk.AutoCheck Then
            RaiseEvent CheckedChanged(sender, e)
        End If
    End Sub
End Class
