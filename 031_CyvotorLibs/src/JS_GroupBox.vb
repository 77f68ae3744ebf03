Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' Group box that paints itself: rounded border (RoundCorners, BorderThickness, BorderColor), an
''' optional shadow, and a solid or gradient background. Value keeps the choice of an option group
''' placed in it.
''' </summary>
<ToolboxItem(True)> _
Public Class JS_GroupBox
    Inherits GroupBox

    ''' <summary>
    ''' OnPaint maps these values to LinearGradientMode; None means no gradient, and Vertical is
    ''' reached through the Vertical default that the Select leaves unchanged.
    ''' </summary>
    Public Enum GroupBoxGradientMode
        None
        Horizontal
        Vertical
        ForwardDiagonal
        BackwardDiagonal
    End Enum
    Public Enum BorderColorTypes
        Custom
    End Enum
    Public Enum Type
        Standard
    End Enum

    ''' <summary>
    ''' BackgroundColor is the solid fill inside the border, and also the start colour of a
    ''' gradient; when it is Transparent and no gradient is set, the inside is left unfilled.
    ''' </summary>
    Public Property BackgroundColor As Color = Color.Transparent
    Public Property BackgroundGradientColor As Color = SystemColors.Control
    Public Property BackgroundGradientMode As GroupBoxGradientMode = GroupBoxGradientMode.None
    Public Property BorderColor As Color = Color.SteelBlue
    Public Property BorderColorType As BorderColorTypes = BorderColorTypes.Custom
    Public Property BorderThickness As Single = 1
    Public Property BorderTitle As Boolean
    Public Property CustomGroupBoxColor As Color = Color.White
    Public Property GroupType As Type = Type.Standard
    Public Property PaintGroupBox As Boolean
    Public Property RoundCorners As Integer = 3
    Public Property ShadowColor As Color = Color.DarkGray
    Public Property ShadowControl As Boolean
    Public Property ShadowThickness As Integer = 3
    Public Property Value As Byte

    Public Sub New()
        ' Because of UserPaint and AllPaintingInWmPaint, OnPaint draws the whole control;
        ' ResizeRedraw is needed because the border is computed from Width and Height.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    ''' <summary>
    ''' Builds the outline clockwise from the top-right corner, using one arc of diameter d per
    ''' corner; d is at least 1, so RoundCorners 3 gives d = 6 and RoundCorners 0 gives nearly
    ''' square corners.
    ''' </summary>
    Private Function RoundRect(ByVal _Rect As RectangleF, ByVal _Radius As Single) As GraphicsPath
        Dim _Path As New GraphicsPath
        Dim d As Single = Math.Max(1.0F, _Radius * 2)
        _Path.AddArc(_Rect.Right - d, _Rect.Top, d, d, 270, GroupBoxConstants.SweepAngle)
        _Path.AddArc(_Rect.Right - d, _Rect.Bottom - d, d, d, 0, GroupBoxConstants.SweepAngle)
        _Path.AddArc(_Rect.Left, _Rect.Bottom - d, d, d, 90, GroupBoxConstants.SweepAngle)
        _Path.AddArc(_Rect.Left, _Rect.Top, d, d, 180, GroupBoxConstants.SweepAngle)
        _Path.CloseFigure()
        Return _Path
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        If BackColor <> Color.Transparent Then g.Clear(BackColor)
        Dim _TextSize As SizeF = g.MeasureString(Text, Font)
        ' The border's top edge runs through the middle of the caption's height, so the caption
        ' sits across the line.
        Dim _Top As Single = _TextSize.Height / 2
        Dim _Shadow As Integer = If(ShadowControl, ShadowThickness, 0)
        ' Shadow and border thickness are taken from the size; for example, Width 200, Height 100,
        ' BorderThickness 1, no shadow and a text height of 14 give _Top 7 and a rectangle at
        ' (0.5, 7) that is 198 wide and 91 high.
        Dim _Rect As New RectangleF(BorderThickness / 2, _Top, Width - BorderThickness - 1 - _Shadow, Height - _Top - BorderThickness - 1 - _Shadow)
        ' A control too small for the border draws nothing, which also keeps an empty rectangle
        ' from reaching LinearGradientBrush, which does not accept one.
        If _Rect.Width <= 0 OrElse _Rect.Height <= 0 Then Exit Sub
        If ShadowControl Then
            ' The shadow is the same rounded shape shifted down and right by ShadowThickness; it
            ' is filled first, so the box drawn afterwards covers all of it except its offset
            ' edge.
            Using _Path = RoundRect(New RectangleF(_Rect.X + _Shadow, _Rect.Y + _Shadow, _Rect.Width, _Rect.Height), RoundCorners), _Brush As New SolidBrush(ShadowColor)
                g.FillPath(_Brush, _Path)
            End Using
        End If
        Using _Path = RoundRect(_Rect, RoundCorners)
            ' PaintGroupBox takes precedence over a gradient, and a gradient takes precedence over
            ' a solid BackgroundColor.
            If PaintGroupBox Then
                Using _Brush As New SolidBrush(CustomGroupBoxColor)
                    g.FillPath(_Brush, _Path)
                End Using
            ElseIf BackgroundGradientMode <> GroupBoxGradientMode.None Then
                Dim _Mode As LinearGradientMode = LinearGradientMode.Vertical
                Select Case BackgroundGradientMode
                    Case GroupBoxGradientMode.Horizontal : _Mode = LinearGradientMode.Horizontal
                    Case GroupBoxGradientMode.ForwardDiagonal : _Mode = LinearGradientMode.ForwardDiagonal
                    Case GroupBoxGradientMode.BackwardDiagonal : _Mode = LinearGradientMode.BackwardDiagonal
                End Select
                Using _Brush As New LinearGradientBrush(_Rect, BackgroundColor, BackgroundGradientColor, _Mode)
                    g.FillPath(_Brush, _Path)
                End Using
            ElseIf BackgroundColor <> Color.Transparent Then
                Using _Brush As New SolidBrush(BackgroundColor)
                    g.FillPath(_Brush, _Path)
                End Using
            End If
            Using _Pen As New Pen(BorderColor, BorderThickness)
                g.DrawPath(_Pen, _Path)
            End Using
        End Using
        If Text <> "" Then
            ' The caption box starts 8 pixels in at the top, and is filled first to hide the
            ' border line behind the text.
            Dim _TextRect As New RectangleF(8, 0, _TextSize.Width, _TextSize.Height)
            ' When the control is transparent, the parent's BackColor is used, so the gap in the
            ' border matches what is around the box.
            Using _Brush As New SolidBrush(If(Parent IsNot Nothing AndAlso BackColor = Color.Transparent, Parent.BackColor, BackColor))
                g.FillRectangle(_Brush, _TextRect)
            End Using
            If BorderTitle Then
                Using _Pen As New Pen(BorderColor, BorderThickness)
                    g.DrawRectangle(_Pen, _TextRect.X, _TextRect.Y, _TextRect.Width, _TextRect.Height)
                End Using
            End If
            ' A disabled box draws its caption in GrayText.
            Using _Brush As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
                g.DrawString(Text, Font, _Brush, _TextRect.Location)
            End Using
        End If
    End Sub
End Class
