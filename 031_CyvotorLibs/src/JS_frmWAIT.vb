''' <summary>
''' Shows a wait dialog whose circular progress ring and trailing dots animate until IsWaiting is
''' set to False, then closes itself. Load saves the label's starting text as the base message.
''' Activated starts the timer. Each tick either closes the form or advances the animation, and
''' FormClosing stops the timer.
''' </summary>
Public NotInheritable Class JS_frmWait
    Private _Msg As String
    Private _IsWaiting As Boolean = True
    Private _Index As Byte = 0
    Private _Dot As Byte = 3

    Public Property IsWaiting() As Boolean
        Get
            Return _IsWaiting
        End Get
        Set(ByVal value As Boolean)
            _IsWaiting = value
        End Set
    End Property
    Public Property MsgColor() As System.Drawing.Color
        Get
            Return Me.lblMsg.ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.lblMsg.ForeColor = value
        End Set
    End Property

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.Timer1.Start()
    End Sub

    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Timer1.Stop()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Msg = Me.lblMsg.Text
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not Me.IsWaiting Then
            Me.Timer1.Stop()
            Me.Close()
            Exit Sub
        End If
        If Me._Index > 100 Then Me._Index = 0
        ' Each tick moves the ring one step. When it reaches Maximum it wraps to zero, picks a new
        ' colour and steps the dot count, so the label changes only once per full sweep.
        If Me.CircularProgress1.Value < Me.CircularProgress1.Maximum Then
            Me.CircularProgress1.Value += 1
        Else
            Me.CircularProgress1.Value = 0
            Me._Index += 1
            ' Next(0, 10) yields 0 to 9. Values 0 and 6 have no case in Color and fall back to
            ' red.
            Me.CircularProgress1.ProgressColor = Me.Color(New System.Random().Next(0, 10))
            If Me._Dot < 3 Then
                Me._Dot += 1
            Else
                Me._Dot = 0
            End If
            ' Space(n) gives n blanks, and each one becomes " .", so _Dot = 2 appends " . ." to
            ' the message. _Dot starts at 3, so the first wrap shows the bare message.
            Me.lblMsg.Text = _Msg & Replace(Space(Me._Dot), " ", " .")
        End If
    End Sub
    Private Function Color(ByVal _Index As Byte) As System.Drawing.Color
        Select Case _Index
            Case 1
                Return System.Drawing.Color.Blue
            Case 2
                Return System.Drawing.Color.Orange
            Case 3
                Return System.Drawing.Color.Yellow
            Case 4
                Return System.Drawing.Color.Green
            Case 5
                Return System.Drawing.Color.Violet
            Case 7
                Return System.Drawing.Color.Navy
            Case 8
                Return System.Drawing.Color.SeaGreen
            Case 9
                Return System.Drawing.Color.SkyBlue
            Case Else
                Return System.Drawing.Color.Red
        End Select
    End Function
End Class
