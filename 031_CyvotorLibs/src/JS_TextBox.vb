' Extends a DotNetBar TextBoxX with a solid steel-blue border, focus highlighting, select-all on
' focus and a Text property that trims its value. When IsASCII is set, some symbol keys are
' blanked as they are typed, and on validation the text loses spaces and some punctuation while
' Vietnamese accented letters are folded to plain ones.
Imports System.ComponentModel

Public Class JS_TextBox : Inherits DevComponents.DotNetBar.Controls.TextBoxX

    Public Sub New()
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Border.Border = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Border.BorderColor = Color.SteelBlue
        PreventEnterBeep = True
        FocusHighlightEnabled = True
        Me.Text = ""
    End Sub
    Public Property IsASCII As Boolean
    Public Property LockedEdit As Boolean
    ''' <summary>
    ''' The base call raises Validating first, so its handlers see the text before folding.
    ''' </summary>
    Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
        MyBase.OnValidating(e)
        ACSII()
    End Sub


    Private Sub ACSII()
        If IsASCII Then
            ' Example: "Nguyễn Văn!" becomes "NguyễnVăn" here, then "NguyenVan" in the loop below.
            Me.Text = Replace(Me.Text, " ", "", 1, -1, CompareMethod.Text)
            Text = Replace(Text, "!", "", 1, -1, CompareMethod.Text)
            Text = Replace(Text, "%", "", 1, -1, CompareMethod.Text)
            Text = Replace(Text, "&", "", 1, -1, CompareMethod.Text)
            Text = Replace(Text, "'", "", 1, -1, CompareMethod.Text)
            Text = Replace(Text, """", "", 1, -1, CompareMethod.Text)
            Text = Replace(Text, "?", "", 1, -1, CompareMethod.Text)
            ' Each accented character found replaces every occurrence of itself; ToLower lets
            ' uppercase forms hit a case and CompareMethod.Text replaces both cases, so "Đ"
            ' becomes lowercase "d".
            For i = 0 To Text.Length - 1
                Dim str As String = Text.Substring(i, 1)
                Select Case str.ToLower
                    Case "đ", "ð" : Text = Replace(Text, str, "d", 1, -1, CompareMethod.Text)
                    'chữ a
                    Case "á", "à", "ả", "ã", "ạ", "â", "ă", "ấ", "ầ", "ẩ", "ẫ", "ậ", "ắ", "ằ", "ẳ", "ẵ", "ặ" : Text = Replace(Text, str, "a", 1, -1, CompareMethod.Text)
                        'chữu e
                    Case "é", "è", "ẻ", "ẽ", "ẹ", "ê", "ế", "ề", "ể", "ễ", "ệ" : Text = Replace(Text, str, "e", 1, -1, CompareMethod.Text)
                        'chữ o
                    Case "ó", "ò", "ỏ", "õ", "ọ", "ô", "ố", "ồ", "ổ", "ỗ", "ộ", "ớ", "ơ", "ờ", "ở", "ỡ", "ợ" : Text = Replace(Text, str, "o", 1, -1, CompareMethod.Text)
                        'chữ u
                    Case "ú", "ù", "ủ", "ũ", "ụ", "ư", "ứ", "ừ", "ử", "ữ", "ự" : Text = Replace(Text, str, "u", 1, -1, CompareMethod.Text)
                        'chữ i
                    Case "í", "ì", "ỉ", "ĩ", "ị" : Text = Replace(Text, str, "i", 1, -1, CompareMethod.Text)
                        'chữ y
                    Case "ý", "ỳ", "ỷ", "ỹ", "ỵ" : Text = Replace(Text, str, "y", 1, -1, CompareMethod.Text)
                End Select
            Next
        End If

    End Sub
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' The apostrophe is swapped for the null character before the base call, so KeyPress
        ' handlers never see it.
        If e.KeyChar = "'" Then
            e.KeyChar = Nothing
        End If
        MyBase.OnKeyPress(e)
        ' These symbols are cleared only after the base call, so KeyPress subscribers still
        ' receive the original key.
        If IsASCII Then
            Select Case e.KeyChar.ToString
                Case "!", "$", "^", "&", "{", "}", "[", "]", "`", "~", "+", "?"
                    e.KeyChar = Nothing
            End Select

        Else
            Select Case e.KeyChar.ToString
                Case "'"
                    e.KeyChar = Nothing

            End Select
        End If
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        ' Selecting everything on focus lets new typing replace the old value.
        Me.SelectAll()
    End Sub
    ''' <summary>
    ''' Untyped, so it takes Object; Nothing or DBNull become an empty string and strings are
    ''' trimmed both when set and when read.
    ''' </summary>
    Public Shadows Property Text()
        Get
            Return MyBase.Text.ToString.Trim
        End Get
        Set(ByVal value)
            If value Is Nothing OrElse value Is DBNull.Value Then value = ""
            If value.GetType.Name = "String" Then value = value.Trim
            MyBase.Text = value
        End Set
    End Property

End Class
