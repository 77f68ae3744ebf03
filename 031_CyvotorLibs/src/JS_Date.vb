' A date entry box built on a masked text box keeps its text as a short date string, and a small
' button on its right edge opens and closes a drop-down that holds a month calendar. The
' constructor wires the calendar, its ToolStripControlHost adapter, the drop-down and the button
' together. Picking a date in the calendar writes the text, closes the list and raises
' DateChanged. OnGotFocus records the value, and OnValidating normalizes the text and raises
' DateChanged only if the value has changed since then. The shadowed Text and Value properties
' turn unparsable or out-of-range input into today's date.
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Public Class JS_Date
    Inherits MaskedTextBoxAdv
    
    Private WithEvents dropDownlist As New ToolStripDropDown                            'Drop list
    Private WithEvents hostCtrl As ToolStripControlHost                                 'Adapter from Drop list -> Control
    Private WithEvents cld As MonthCalendarAdv                                          'Calendar in Drop list

    Private btn As JS_Button

    ''' <summary>
    ''' The initializer runs before the constructor body, and reading Value here goes through the
    ''' Text getter, which writes today's date over an unparsable base text.
    ''' </summary>
    Private _Oldvalue As Date = Value
    ''' <summary>
    ''' True while the list is taken to be open; ShowDrop toggles on it and Drop_Closed resets it.
    ''' </summary>
    Private _IsShowDrop As Boolean = False

    Public Delegate Sub OnDateChanged(sender As Object, e As EventArgs)
    Public Event DateChanged As OnDateChanged

    Public Sub New()
        Dim mDate As Date
        mDate = Today
        With Me
            .Text = mDate.ToShortDateString
            .TabStop = True
            .Height = 20
            .Width = 80
            .SkipLiterals = True
            .InsertKeyMode = InsertKeyMode.Overwrite
            .FocusHighlightColor = Color.Yellow
            .FocusHighlightEnabled = True
            .BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
            .BackgroundStyle.BorderColor = Color.SteelBlue
            .BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
            .BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
            .BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
            .BackgroundStyle.Class = "TextBoxBorder"
            .BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
            ' A culture pattern such as yyyy-MM-dd matches no listed case in Format and gets the
            ' ten-character mask.
            .Format = System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern
        End With
        'Tạo cld chứa lịch
        cld = New MonthCalendarAdv
        With cld
            .Width = 170
            .Height = 131
            .TodayButtonVisible = True
        End With
        'Tạo hostCtrl 
        hostCtrl = New ToolStripControlHost(cld)
        hostCtrl.AutoSize = False
        hostCtrl.Control.Location = New Point(0, 0)
        hostCtrl.Control.Dock = DockStyle.Fill
        hostCtrl.Width = cld.Width
        hostCtrl.Height = cld.Height
        hostCtrl.BackColor = Color.White
        dropDownlist.Items.Add(hostCtrl)
        ' With AutoSize off, the list gets its size only when ShowDropBox copies the host's size
        ' after showing it.
        dropDownlist.AutoSize = False
        dropDownlist.AutoClose = True
        dropDownlist.BackColor = Color.White
        'Button show calendar
        btn = New JS_Button
        Me.Controls.Add(btn)
        With btn
            .Text = ""
            ' With the default 20 by 80 box, the button is 16 by 16 at left 62 (80 - 16 - 2) and
            ' top 2; the anchors keep it at the right edge and let its height follow the box.
            .Height = Me.Height - 4
            .Width = Me.Height - 4
            .Top = 2
            .Left = Me.Width - btn.Width - 2
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
            .BackColor = Color.Transparent
            .ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
            .Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
            .Cursor = Cursors.Arrow
            .TabStop = False
            .Image = My.Resources.Drop
            .BringToFront()
        End With
        Me.ResumeLayout()
        AddHandler cld.DateChanged, AddressOf cld_DateChanged
        AddHandler dropDownlist.Closed, AddressOf Drop_Closed
        AddHandler dropDownlist.Opened, AddressOf Drop_Opened
        AddHandler btn.Click, AddressOf btn_Click
        AddHandler DataBindings.CollectionChanged, AddressOf BindingAdded
    End Sub
    ''' <summary>
    ''' A bound field that holds no date yet (a new row) keeps the date shown; Mono's binding cannot turn DBNull into a Date.
    ''' </summary>
    Private Sub BindingAdded(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
        If e.Action = CollectionChangeAction.Add Then AddHandler CType(e.Element, Binding).Format, Sub(s, a) If a.Value Is DBNull.Value Then a.Value = Value
    End Sub

    Private Sub Drop_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs)
        ' A click on the button closes the list before the button's Click, which must then find it shown.
        _IsShowDrop = e.CloseReason = ToolStripDropDownCloseReason.AppClicked AndAlso btn.ClientRectangle.Contains(btn.PointToClient(Control.MousePosition))
    End Sub

    Private Sub Drop_Opened(sender As Object, e As EventArgs)
    End Sub

    Private Sub cld_DateChanged(sender As Object, e As EventArgs)
        ' The picked date goes through the Text setter, so it is still held to the 1900 to 2100
        ' range.
        Me.Text = CType(cld.SelectedDate, Date).ToShortDateString
        dropDownlist.Close()
        RaiseEvent DateChanged(Me, e)
    End Sub


    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        _Oldvalue = Me.Value
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)

        Dim tmpDate As Date
        If IsDate(Me.Text) Then
            tmpDate = CDate(Me.Text)
            ' The test against the calendar limits is strict, so a date equal to MinDate or
            ' MaxDate falls back to today.
            If (tmpDate > cld.MinDate AndAlso tmpDate < cld.MaxDate) Then
                ' The Date is converted to a string and goes through the Text setter, which
                ' reformats it as a short date.
                Me.Text = tmpDate
            Else
                Me.Text = CType(Today, Date).ToShortDateString
            End If
        Else
            Me.Text = CType(Today, Date).ToShortDateString
            Me.Focus()
        End If

        ' Value has no time part, so only a change of calendar day since focus was gained raises
        ' DateChanged; this comes on top of any raise from a calendar pick.
        If _Oldvalue <> Me.Value Then
            RaiseEvent DateChanged(Me, New EventArgs())
        End If

        MyBase.OnValidating(e)
    End Sub

    Protected Overrides Sub OnEnter(e As EventArgs)
        MyBase.OnEnter(e)

        Me.SelectAll()

    End Sub

    Private Sub btn_Click(sender As Object, e As EventArgs)
        Me.ShowDrop()
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        ' The base control's built-in buttons are hidden again on every resize, so the child
        ' JS_Button is the drop trigger that shows.
        Me.ButtonClear.Visible = False
        Me.ButtonCustom.Visible = False
        Me.ButtonCustom2.Visible = False
        Me.ButtonDropDown.Visible = False
    End Sub

    Public Sub SelectAll()
        Me.Focus()
        Me.SelectionStart = 0
        Me.SelectionLength = Me.Text.Length

        Me.SelectedText = Me.Text
    End Sub

    ''' <summary>
    ''' Clicking the button while the list is open lets AutoClose shut it first, and Drop_Closed
    ''' sets the flag, so this call takes the closing branch and the list stays shut. A read-only
    ''' box always closes it.
    ''' </summary>
    Public Sub ShowDrop()
        If Me.ReadOnly = True Then
            _IsShowDrop = False
            dropDownlist.Close()

            Exit Sub
        End If
        If _IsShowDrop = True Then
            _IsShowDrop = False
            dropDownlist.Close()
        Else
            _IsShowDrop = True
            ShowDropBox()
        End If
    End Sub

    Private Sub ShowDropBox()

        hostCtrl.Control.Location = New Point(0, 0)
        hostCtrl.Control.Dock = DockStyle.Fill

        ' The list opens directly below the box, using its height as the y offset, and then takes
        ' the host's 170 by 131 size.
        dropDownlist.Show(Me, 0, Me.Height)
        dropDownlist.Size = hostCtrl.Size

        hostCtrl.Focus()
        ' Keyboard focus ends on the text box, not on the calendar.
        Me.Focus()
    End Sub

    <Category("Welvotro")>
    <Description("Cho phép Lock/Unlock khi chuyển Status")>
    Property LockedEdit As Boolean


    <Category("Welvotro")>
    <Description("Lấy ngày của Picker")>
    Public Shadows Property Value() As Date
        Get
            ' The getter returns a short date string converted back to Date, so the time of day is
            ' always midnight.
            If Not IsDate(Me.Text) Then Me.Text = CType(Today, Date).ToShortDateString
            Dim tmp As String = CType(Me.Text, Date).ToShortDateString
            Return tmp
        End Get
        Set(ByVal val As Date)
            ' Both bounds are inclusive but are compared with the time included: 31/12/2100 at
            ' 10:00 is later than #12/31/2100# and becomes today.
            If (val >= #01/01/1900# AndAlso val <= #12/31/2100#) Then
                Me.Text = val.ToShortDateString
            Else
                Me.Text = CType(Today, Date).ToShortDateString
            End If
        End Set
    End Property


    <Category("Welvotro")>
    <Description("Lấy ngày của Picker")>
    Public Shadows Property Text() As String
        Get
            If Not IsDate(MyBase.Text) Then MyBase.Text = CType(Today, Date).ToShortDateString
            Dim tmp As String = CType(MyBase.Text, Date).ToShortDateString
            Return tmp
        End Get
        Set(ByVal val As String)
            ' Invalid and out-of-range strings both become today; for example, "1/1/1899" parses
            ' but is before 1900, so today's short date is stored.
            If Not IsDate(val) Then
                MyBase.Text = CType(Today, Date).ToShortDateString
            Else
                If (CDate(val) < #01/01/1900# OrElse CDate(val) > #12/31/2100#) Then val = CType(Today, Date).ToShortDateString
                MyBase.Text = CType(val, Date).ToShortDateString
            End If
        End Set
    End Property

    <Category("Welvotro")> _
    <Description("Mask Format")> _
    Shadows Property Format() As String
        Get
            Return _Format
        End Get
        Set(ByVal value As String)
            _Format = value
            ' The pattern decides the mask: day/month/four-digit-year patterns and unknown
            ' patterns get 00/00/0000, and two-digit-year patterns get 00/00/00.
            Select Case value
                Case "dd/MM/yyyy", "d/M/yyyy", "M/d/yyyy"
                    Me.Mask = "00/00/0000"
                Case "dd/MM/yy", "d/M/yy", "M/d/yy"
                    Me.Mask = "00/00/00"
                Case Else
                    Me.Mask = "00/00/0000"
            End Select
        End Set
    End Property
    Private _Format As String

End Class
