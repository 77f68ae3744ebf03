' A three-way filter selector: the first option stands for "all", the second takes a typed pattern
' in txtID and the third a pick from cmbID. The selection lives in the inherited Value. Clicking
' an option copies that option's own Value into it, and the ValueChanged handler re-checks the
' matching option. Both paths enable only the input that belongs to the chosen option. Text turns
' the selection into a filter string, TextSelected builds a caption from it, and Data fills cmbID
' for the third option.
Imports System.ComponentModel
Imports Cyvotor.Libs

Public Class FA_AssetList
    Inherits JS_UserControl

#Region " MY ROUTER "
    ''' <summary>
    ''' Tieu de
    ''' </summary>
    <Category("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal value As String)
            grb.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Dien thu 1
    ''' </summary>
    <Category("Welvotro")> _
    Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal value As String)
            opt1.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Dien thu 2
    ''' </summary>
    <Category("Welvotro")> _
    Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal value As String)
            opt2.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Dien thu 3
    ''' </summary>
    <Category("Welvotro")> _
    Public Property Text3() As String
        Get
            Return opt3.Text
        End Get
        Set(ByVal value As String)
            opt3.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Thu nhap 1
    ''' </summary>
    <Category("Welvotro")> _
   Public Property Enable1() As String
        Get
            ' The property is typed String, so the Boolean Enabled is converted to text on get and
            ' back to Boolean on set.
            Return Me.opt1.Enabled
        End Get
        Set(ByVal value As String)
            Me.opt1.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Thu nhap 2
    ''' </summary>
    <Category("Welvotro")> _
   Public Property Enable2() As String
        Get
            Return Me.opt2.Enabled
        End Get
        Set(ByVal value As String)
            Me.opt2.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Thu nhap 3
    ''' </summary>
    <Category("Welvotro")> _
  Public Property Enable3() As String
        Get
            Return Me.opt3.Enabled
        End Get
        Set(ByVal value As String)
            Me.opt3.Enabled = value
        End Set
    End Property

#End Region

#Region " MY EXTENDED PROPERTY "

    ''' <summary>
    ''' Noi dung ma ket qua phan tu duoc chon
    ''' </summary>
    <Category("Welvotro")> _
    Public ReadOnly Property Text() As String
        Get
            ' Value 3 returns the combo text unchanged. Value 2 turns asterisks into the SQL
            ' wildcard, so "A*1" becomes "A%1". Any other value, including 1, gives "%", which
            ' matches everything.
            Select Case Value
                Case 3
                    Return cmbID.Text
                Case 2
                    Return Replace(Me.txtID.Text, "*", "%")
                Case Else
                    Return "%"
            End Select
        End Get
    End Property
    ''' <summary>
    '''  Dien giai tap hop
    ''' </summary>
    <Category("Welvotro")> _
    Public ReadOnly Property TextSelected() As String
        Get
            ' With title "Asset", Value 2 and txtID "A*", the caption is "Asset: A%; ".
            If Me.Value = 1 Then
                Return grb.Text & ": Tất cả; "
            Else
                Return grb.Text & ": " & Text & "; "
            End If
        End Get
    End Property
    ''' <summary>
    ''' Load du lieu
    ''' </summary>
    Public Sub Data(Optional ByVal _Where As String = "")
        ' Reloads the cmbID list, passing the optional condition through unchanged.
        ComboFA.JS_sFAAssetList(cmbID, _Where, False)
    End Sub

#End Region

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' Height is reset to 75 on every resize, so only the width can change.
        MyBase.Height = 75
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' sender is read late-bound, so each option control must expose Value and Checked.
        Me.Value = sender.Value
        sender.Checked = True
        Me.txtID.Enabled = opt2.Checked
        Me.cmbID.Enabled = opt3.Checked
    End Sub

    Private Sub CF_BankList_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        ' Values outside 2 and 3 fall back to the first option.
        Select Case Value
            Case 3
                opt3.Checked = True
            Case 2
                opt2.Checked = True
            Case Else
                opt1.Checked = True
        End Select
        Me.txtID.Enabled = opt2.Checked
        Me.cmbID.Enabled = opt3.Checked
    End Sub

   
    Private Sub cmbID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbID.SelectedIndexChanged
        ' Copies column 1 of the newly selected combo row into txtName.
        txtName.Text = cmbID.ColValue(1)
    End Sub
End Class
