''' <summary>
''' A custom message dialog: callers set Title, Msg, ImageShow, Button and ButtonStyle before
''' showing it, then read back the DialogResult it closes with. ImageShow takes effect as soon as it
''' is set, but Button is only stored and is applied in Load, so it must be set before the form
''' loads. ButtonStyle does not change the layout; it only remaps what the two buttons return,
''' turning OK and Cancel into Yes and No when it is Retry. Activated then places the caret at the
''' end of the message.
''' </summary>
Public Class JS_frmMsgShow

#Region "--- Khai báo ---"

    ''' <summary>
    ''' Defaults to None, so the buttons return OK and Cancel; only Retry changes that mapping in
    ''' the click handlers.
    ''' </summary>
    Private _ButtonStyle As System.Windows.Forms.DialogResult = Windows.Forms.DialogResult.None
    ''' <summary>
    ''' Read only in Load; any value other than OK or Cancel leaves both buttons visible.
    ''' </summary>
    Private _Button As JS_Enum.JS_MsgButton

#End Region

#Region "--- Properties ---"

    Public Property Title() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            Me.Text = value
        End Set
    End Property

    Public Property Msg() As String
        Get
            Return Me.txtMsg.Text
        End Get
        Set(ByVal value As String)
            Me.txtMsg.Text = value
        End Set
    End Property

    Public Property ButtonStyle() As System.Windows.Forms.DialogResult
        Get
            Return Me._ButtonStyle
        End Get
        Set(ByVal value As System.Windows.Forms.DialogResult)
            Me._ButtonStyle = value
        End Set
    End Property

    Public WriteOnly Property ImageShow() As JS_Enum.JS_MsgImage
        Set(ByVal value As JS_Enum.JS_MsgImage)

            ' Any value other than Warning, Question or Critical, including the enum's default,
            ' falls back to the Info image.
            Select Case value

                Case JS_Enum.JS_MsgImage.Warning
                    Me.PictureBox1.Image = My.Resources.Warning

                Case JS_Enum.JS_MsgImage.Question
                    Me.PictureBox1.Image = My.Resources.Question2

                Case JS_Enum.JS_MsgImage.Critical
                    Me.PictureBox1.Image = My.Resources.Stop1

                Case Else
                    Me.PictureBox1.Image = My.Resources.Info

            End Select
        End Set
    End Property

    Public WriteOnly Property Button() As JS_Enum.JS_MsgButton
        Set(ByVal value As JS_Enum.JS_MsgButton)
            Me._Button = value
        End Set
    End Property

#End Region

#Region "--- Events ---"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With ButtonStyle Retry this button yields Yes instead of OK; assigning DialogResult
        ' closes a dialog shown modally.
        Select Case Me.ButtonStyle
            Case System.Windows.Forms.DialogResult.Retry
                Me.DialogResult = System.Windows.Forms.DialogResult.Yes
            Case Else
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Mirrors btnOK_Click: Retry maps this button to No, every other style to Cancel.
        Select Case Me.ButtonStyle
            Case System.Windows.Forms.DialogResult.Retry
                Me.DialogResult = System.Windows.Forms.DialogResult.No
            Case Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End Select
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the caret returns to the end of the text whenever the
        ' dialog regains focus, overriding the start position set in Load.
        Me.txtMsg.SelectionStart = Me.txtMsg.Text.ToString.Length
        Me.txtMsg.SelectionLength = 0
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblInfo1.Text = "CÔNG TY PHẦN MỀM ABC"
        Me.lblInfo2.Text = "P.1, Tòa nhà A, Khu B, Q.1, Tp.HCM"
        Me.lblInfo2.Text += vbNewLine & "Tel: (00) 0000 0000 - (00) 0000 0001"
        Me.lblInfo2.Text += vbNewLine & "Web: www.company.example - Email: contact@company.example"


        ' For OK, Cancel is hidden and OK moves into its place so the single button sits where
        ' Cancel was; for Cancel, only OK is hidden.
        Select Case Me._Button
            Case JS_Enum.JS_MsgButton.OK
                Me.btnCancel.Visible = False
                Me.btnOK.Location = Me.btnCancel.Location
                Me.btnOK.Focus()
            Case JS_Enum.JS_MsgButton.Cancel
                Me.btnOK.Visible = False
                Me.btnCancel.Focus()
        End Select

        ' Clears any selection at load, before Activated moves the caret to the end.
        Me.txtMsg.SelectionStart = 0
        Me.txtMsg.SelectionLength = 0
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        System.Diagnostics.Process.Start("www.company.example")
    End Sub

#End Region

End Class
