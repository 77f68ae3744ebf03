' Extends Panel with an integer Value that raises ValueChanged on every assignment, plus a border
' color and style whose setters invalidate the panel. OnPaint then draws that border around the
' client rectangle.
Option Strict On
Public Class JS_Panel
    Inherits Panel
    Public Delegate Sub OnValueChanged(ByVal Sender As Object, ByVal e As EventArgs)
    Public Event ValueChanged As OnValueChanged
    Dim _Value As Integer
    Property Value() As Integer
        Get
            Return _Value
        End Get
        Set(ByVal Val As Integer)
            _Value = Val
            ' Fires even when the assigned value equals the old one, since no comparison is made.
            RaiseEvent ValueChanged(Me, New EventArgs)
        End Set
    End Property

    Dim _BorderColor As Color = Color.SteelBlue
    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            _BorderColor = value
            Invalidate()
        End Set
    End Property

    Dim _BorderStyle As ButtonBorderStyle = ButtonBorderStyle.Solid
    ''' <summary>
    ''' Shadows hides Panel's own BorderStyle, so code holding a Panel-typed reference sets the base
    ''' property instead.
    ''' </summary>
    Public Shadows Property BorderStyle() As ButtonBorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal Value As ButtonBorderStyle)
            _BorderStyle = Value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ControlPaint.DrawBorder(e.Graphics, ClientRectangle, BorderColor, BorderStyle)
        ' Running the base paint after the border lets Paint event handlers draw on top of it.
        MyBase.OnPaint(e)

    End Sub

End Class
