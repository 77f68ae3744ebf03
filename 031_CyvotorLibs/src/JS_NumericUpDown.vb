Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
''' <summary>
''' Các đối tượng element trong Cyvotor Project lấy từ NumericUpDown. Thêm vào:
''' <list type="bullet">
''' <item>ThousandsSeparator = True</item>
''' <item>TextAlign = Right</item>
''' <item>Maximum</item>
''' <item>Minimum</item>
''' </list>
''' </summary>
''' <remarks></remarks>
Public Class JS_NumericUpDown
    Inherits NumericUpDown
    Public Sub New()
        Me.TextAlign = HorizontalAlignment.Right
        Me.ThousandsSeparator = True
        ' Range ±999,999,999,999,999,999 admits values of up to 18 integer digits of either sign.
        Me.Maximum = 999999999999999999D
        Me.Minimum = -999999999999999999D
        AddHandler DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
        ' Mono docks the text box over the whole box, under the arrows, which hid the right-aligned digits; brought to the
        ' front, it docks last, beside them.
        Controls.OfType(Of TextBox)().First().BringToFront()
    End Sub

    ''' <summary>
    ''' A null field (a row just added) leaves the box as it is, as the framework's formatting binding
    ''' does; Mono's binding would throw on converting it.
    ''' </summary>
    Private Sub DataBindings_CollectionChanged(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
        If e.Action = CollectionChangeAction.Add Then AddHandler CType(e.Element, Binding).Format, AddressOf Binding_Format
    End Sub
    Private Sub Binding_Format(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If e.Value Is DBNull.Value Then e.Value = Value
    End Sub

    ''' <summary>
    ''' The framework ends every text set with ChangingText off; Mono leaves it on when the shown text did not change, so the
    ''' next typed number was taken for the program's own and Value kept the old one.
    ''' </summary>
    Protected Overrides Sub UpdateEditText()
        MyBase.UpdateEditText()
        ChangingText = False
    End Sub

    <Category("Welvotro")> _
    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal Value As Color)
            _BorderColor = Value
            Invalidate()
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property BorderStyle() As ButtonBorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal Value As ButtonBorderStyle)
            _BorderStyle = Value
            Invalidate()
        End Set
    End Property
    <Category("Welvotro"), Description("Cho phép Lock/Unlock khi chuyển Status")> _
    Public Property LockedEdit() As Boolean
        Get
            Return _LockedEdit
        End Get
        Set(ByVal Value As Boolean)
            _LockedEdit = Value
        End Set
    End Property
    <Category("Welvotro"), Description("Đổi màu nền khi Focus")> _
    Public Property FocusColor() As Color
        Get
            Return _FocusColor
        End Get
        Set(ByVal Value As Color)
            _FocusColor = Value
        End Set
    End Property

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        ' Store the current background before it is replaced by FocusColor, so OnLostFocus can
        ' restore it; saving after the next color change would store the focus color instead.
        _BackColor = BackColor
        Me.Select(0, ToString.Length)
        Me.BackColor = Me.FocusColor
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        Me.BackColor = _BackColor
        MyBase.OnLostFocus(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' The border is drawn after the base paint so the base cannot paint over it.
        ControlPaint.DrawBorder(e.Graphics, ClientRectangle, BorderColor, BorderStyle)
    End Sub

    Private _BorderColor As Color = Color.SteelBlue
    Private _BorderStyle As ButtonBorderStyle = ButtonBorderStyle.Solid
    Private _LockedEdit As Boolean = False
    Private _BackColor As Color
    Private _FocusColor As Color = Color.Yellow
End Class
