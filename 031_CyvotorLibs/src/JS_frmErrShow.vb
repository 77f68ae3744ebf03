''' <summary>
''' Error-message dialog whose Title and Msg properties read and write the window caption and
''' message box directly, with Close returning Cancel.
''' </summary>
Public Class JS_frmErrShow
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
            Return CStr(Me.txtMsg.Text)
        End Get
        Set(ByVal value As String)
            Me.txtMsg.Text = value
        End Set
    End Property

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Under ShowDialog, assigning DialogResult closes the form and returns Cancel to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Me_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Puts the caret after the last character with nothing selected, on every activation.
        Me.txtMsg.SelectionStart = txtMsg.Text.ToString.Length
        Me.txtMsg.SelectionLength = 0
    End Sub

    Private Sub JS_frmErrShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fills both info labels with fixed contact text on each load.
        lblInfo1.Text = "EXAMPLE CO., LTD"
        lblInfo2.Text = "123 Example Street, Example City"
        lblInfo2.Text &= vbCrLf & "Tel: (00) 0000 0000 - (00) 0000 0001"
        lblInfo2.Text &= vbCrLf & "Web: www.company.example - Email: info@company.example"
    End Sub
End Class
