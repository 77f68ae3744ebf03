' Provides a two-option code filter: option 1 takes every code and option 2 filters on the code in
' txtID. Clicking an option or changing Value keeps the radio buttons and txtID's enabled state in
' step with Value. Text gives the LIKE pattern, TextSelected a caption fragment built from it, and
' BefSave requires a code while option 2 is on. The find button fills txtID from PM_Find.
Imports System.ComponentModel
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Partial Public Class AP_ListPM
#Region "Properties"
    ''' <summary>
    ''' Kept for the screens' designers, which set it to 0.
    ''' </summary>
    Public Property iType() As Byte = 0
    Private _SQLFillter As String = ""
    Public Property SQLFillter() As String
        Get
            Return _SQLFillter
        End Get
        Set(ByVal value As String)
            _SQLFillter = value
        End Set
    End Property
    ''' <summary>
    ''' The group box caption is also the prefix TextSelected puts before the filter.
    ''' </summary>
    <Category("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return Me.grb.Text
        End Get
        Set(ByVal value As String)
            Me.grb.Text = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal value As String)
            opt1.Text = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal value As String)
            opt2.Text = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal value As String)
            opt1.Enabled = value
        End Set
    End Property
    <Category("Welvotro")> _
       Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal value As String)
            opt2.Enabled = value
        End Set
    End Property
    <Category("Welvotro")> _
    Public Overloads Property Text() As String 'Dấu *
        Get
            Select Case Value
                Case 2
                    ' Turns the user's * wildcards into % for a LIKE filter, so "PM*1" becomes
                    ' "PM%1". Any other Value returns "%", which matches every production order.
                    Return Replace(txtID.Text, "*", "%")
                Case Else
                    Return "%"
            End Select
        End Get
        Set(ByVal value As String)
            ' The code is stored only while Value is 2 and dropped otherwise, so Value must be set
            ' before Text.
            Select Case Me.Value
                Case 2
                    txtID.Text() = value
            End Select
        End Set
    End Property
    <Category("Welvotro")> _
    Public ReadOnly Property TextSelected() As String
        Get
            ' Value 1 gives "T: Tất cả; " for a caption T; with Value 2 and code PM*1 it gives "T:
            ' PM%1; ", and Value 3 gives "T: %; ".
            If Value = 1 Then
                Return grb.Text & ": Tất cả; "
            Else
                Return grb.Text & ": " & Text & "; "
            End If
        End Get
    End Property
#End Region
#Region "Events"
    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Pins the height at 48 whatever size the container or designer asks for.
        Me.Height = 48
    End Sub
    Private Sub opt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click
        ' Late-bound: the clicked button's own Value becomes the control's Value, and txtID is
        ' editable only while the second button is checked.
        Value = sender.Value
        sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub
    Private Sub Me_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ValueChanged
        ' Any Value other than 2, including 0, shows as the first option, matching Text, which
        ' returns "%" for those values.
        Select Case Value
            Case 2
                opt2.Checked = True
            Case Else
                opt1.Checked = True
        End Select
        txtID.Enabled = opt2.Checked
    End Sub
    Public Function BefSave() As Boolean
        ' Old error marks are cleared first; the code is checked only when filtering by code, and
        ' a True from JS_fErrorPro on txtID blocks the save.
        AP_Err.Clear()
        If opt2.Checked Then
            If JS_fErrorPro(txtID, 2) Then
                Return False
            End If
        End If
        Return True
    End Function
#End Region

    Private Sub txtID_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.ButtonCustomClick
        Dim fr As New PM_Find
        ' Only an OK from PM_Find replaces the code, and the dialog is disposed either way.
        If fr.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Me.txtID.Text = fr.PMID
        End If
        fr.Dispose()
    End Sub
End Class
