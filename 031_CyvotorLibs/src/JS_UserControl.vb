''' <summary>
''' Holds a byte Value that raises ValueChanged on every assignment, and paints a border whose
''' colour and line style come from properties. Both border setters call Invalidate, so the next
''' paint draws the new border; the defaults are steel blue and solid.
''' </summary>
Public Class JS_UserControl
    Private _Value As Byte = 0
    Public Delegate Sub OnValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Event ValueChanged As OnValueChanged
    Private _BorderColor As Color = Color.SteelBlue
    Private _BorderStyle As ButtonBorderStyle = ButtonBorderStyle.Solid

    <System.ComponentModel.Category("Welvotro")> _
    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            _BorderColor = value
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.Category("Welvotro")> _
    Public Property BorderLine() As ButtonBorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal value As ButtonBorderStyle)
            _BorderStyle = value
            Invalidate()
        End Set
    End Property
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The built-in border is switched off on each paint, overriding any designer setting, so
        ' only the border drawn below appears.
        Me.BorderStyle = Windows.Forms.BorderStyle.None
        ' With BorderLine None, no border is drawn.
        If BorderLine = Windows.Forms.ButtonBorderStyle.None Then
            MyBase.OnPaint(e)
            Return
        End If
        ' Draws the same colour and style on all four edges of the client area, before the base
        ' paint runs.
        ControlPaint.DrawBorder(e.Graphics, Me.ClientRectangle, _
                                _BorderColor, BorderLine)
        MyBase.OnPaint(e)
    End Sub

    <System.ComponentModel.Category("Welvotro")> _
    Public Property Value() As Byte
        Get
            Return _Value
        End Get
        Set(ByVal value As Byte)
            _Value = value
            ' Raised on every set, even when the value is unchanged, and handlers finish before
            ' the setter returns.
            RaiseEvent ValueChanged(Me, New System.EventArgs)
        End Set
    End Property


End Class
