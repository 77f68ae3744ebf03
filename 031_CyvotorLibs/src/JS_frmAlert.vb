' An alert window whose title and message are kept only in two labels, read and written through
' properties, and which always reports its close button as available.
Imports DevComponents.DotNetBar
Public Class JS_frmAlert
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Fixed at True and read-only.
    ''' </summary>
    Public ReadOnly Property CloseButton As Boolean
        Get
            Return True
        End Get
    End Property
    Public Property Title As String
        Get
            Return Me.lblTitle.Text
        End Get
        Set(value As String)
            Me.lblTitle.Text = value
        End Set
    End Property
    Public Property Msg As String
        Get
            Return Me.lblMsg.Text
        End Get
        Set(value As String)
            Me.lblMsg.Text = value
        End Set
    End Property
End Class
