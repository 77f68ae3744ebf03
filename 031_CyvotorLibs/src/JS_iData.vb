''' <summary>
''' Offers a titled choice between two options, passing title, captions and enabled states through
''' to grb, opt1 and opt2. Its own Value shadows the base one. Writing it stores the number in the
''' base and checks the matching option, and clicking an option writes that option's Value back
''' through the same setter. On load, a JS_APSetup decides whether the second choice applies at all.
''' </summary>
Public Class JS_iData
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
    Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal value As String)
            opt1.Enabled = value
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal value As String)
            opt2.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Until the panel has loaded for a dual book it reports 1 whatever was stored, so callers keeping a single book
    ''' always get 1.
    ''' </summary>
    Private mDualBook As Boolean
    Public Shadows Property Value() As Integer
        Get
            If mDualBook Then
                ' Code that reaches this control through a base-class reference bypasses this
                ' property and sees the stored number even for a single book.
                Return MyBase.Value
            Else
                Return 1
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.Value = value
            ' A value of 2 checks opt2, and any other number, such as 0 or 3, checks opt1.
            If value = 2 Then
                opt2.Checked = True
            Else
                opt1.Checked = True
            End If
        End Set
    End Property
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        If JS_IsDesignMode Then Return
        Dim apSetup As New JS_APSetup
        If apSetup.IsDualBook Then
            mDualBook = True
        Else
            ' Without a dual book the control is hidden and pinned to 1.
            Me.Visible = False
            Me.Value = 1
        End If
    End Sub
    Private Sub Me_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        Me.Height = 50
        grb.Height = 45
    End Sub
    Private Sub opt_Click(sender As System.Object, e As System.EventArgs) Handles opt1.Click, opt2.Click
        Me.Value = sender.Value
        sender.Checked = True
    End Sub
End Class
