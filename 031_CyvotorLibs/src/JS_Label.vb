' A label that can paint a two-color linear gradient behind its text instead of a flat fill. Each
' appearance property stores its value and calls Invalidate, so the next paint picks it up.
' OnPaintBackground first paints the normal background, then, only when UseGradient is on, fills
' the whole client area from StartColor to EndColor, swapping the two when GradientRightToLeft is
' set.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Public Class JS_Label
    Inherits Label

    Private _StartColor As Color = Color.SteelBlue
    Private _EndColor As Color = Color.SteelBlue
    Private _GradientMode As LinearGradientMode = LinearGradientMode.Horizontal
    Private _GradientRightToLeft As Boolean = False
    ''' <summary>
    ''' Off by default, so the label paints as a plain SteelBlue label until this is turned on.
    ''' </summary>
    Private _UseGradient As Boolean = False


    Public Property UseGradient() As Boolean
        Get
            Return _UseGradient
        End Get
        Set(ByVal Value As Boolean)
            _UseGradient = Value
            ' Without Invalidate the change would show only when something else forces a repaint.
            Invalidate()
        End Set
    End Property
    Public Property StartColor() As Color
        Get
            Return _StartColor
        End Get
        Set(ByVal Value As Color)
            _StartColor = Value
            Invalidate()
        End Set
    End Property

    Public Property EndColor() As Color
        Get
            Return _EndColor
        End Get
        Set(ByVal Value As Color)
            _EndColor = Value
            Invalidate()
        End Set
    End Property

    Public Property GradientMode() As LinearGradientMode
        Get
            Return _GradientMode
        End Get
        Set(ByVal Value As LinearGradientMode)
            _GradientMode = Value
            Invalidate()
        End Set
    End Property

    Public Property GradientRightToLeft() As Boolean
        Get
            Return _GradientRightToLeft
        End Get
        Set(ByVal Value As Boolean)
            _GradientRightToLeft = Value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal pevent As PaintEventArgs)
        ' The base paint runs first so the plain BackColor still shows when the gradient is off.
        MyBase.OnPaintBackground(pevent)
        If Not (UseGradient) Then Exit Sub
        ' Get the bounding rectangle of the portion that we will paint gradient
        Dim r As New Rectangle(0, 0, Width, Height)
        ' Call the graphics object to paint the control's surface gradient
        Dim g As Graphics = pevent.Graphics
        ' With Horizontal mode, False puts StartColor at the left edge; True puts EndColor there
        ' instead.
        If Me.GradientRightToLeft Then
            Using brush As New LinearGradientBrush(r, Me.EndColor, Me.StartColor, Me.GradientMode)
                g.FillRectangle(brush, r)
            End Using
        Else
            Using brush As New LinearGradientBrush(r, Me.StartColor, Me.EndColor, Me.GradientMode)
                g.FillRectangle(brush, r)
            End Using
        End If

    End Sub

    ' Create a new Label and set some default value
    Public Sub New()
        BackColor = Color.SteelBlue
        ForeColor = Color.White
        TextAlign = ContentAlignment.MiddleLeft
        ' With AutoSize off, the 100 by 20 size set below stays instead of shrinking to fit the
        ' text.
        AutoSize = False
        Height = 20
        Width = 100
    End Sub
End Class
