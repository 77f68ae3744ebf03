Imports System.ComponentModel
Imports Cyvotor.Libs

' Asset selector of the FM report screens, on the pattern of 018's FA_AssetList: all, a code pattern
' with * or one code. FM_AssetGrpList, FM_ModelList and FM_StatusList below are the same selector
' over the lists of FM_List.
Public Class FM_AssetList
    Inherits JS_UserControl

    ''' <summary>
    ''' This caption also begins the summary that TextSelected builds.
    ''' </summary>
    <Category("Welvotro")> Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal value As String)
            grb.Text = value
        End Set
    End Property
    <Category("Welvotro")> Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal value As String)
            opt1.Text = value
        End Set
    End Property
    <Category("Welvotro")> Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal value As String)
            opt2.Text = value
        End Set
    End Property
    <Category("Welvotro")> Public Property Text3() As String
        Get
            Return opt3.Text
        End Get
        Set(ByVal value As String)
            opt3.Text = value
        End Set
    End Property
    ''' <summary>
    ''' The String type converts to and from the option's Boolean Enabled, so the property takes
    ''' "True" or "False". Enable2 and Enable3 work the same way.
    ''' </summary>
    <Category("Welvotro")> Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal value As String)
            opt1.Enabled = value
        End Set
    End Property
    <Category("Welvotro")> Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal value As String)
            opt2.Enabled = value
        End Set
    End Property
    <Category("Welvotro")> Public Property Enable3() As String
        Get
            Return opt3.Enabled
        End Get
        Set(ByVal value As String)
            opt3.Enabled = value
        End Set
    End Property

    ' 1: every code ("%"), 2: the typed pattern with * as the LIKE wildcard, 3: the code picked in the list.
    <Category("Welvotro")> Public ReadOnly Property Text() As String
        Get
            ' For example, Value 2 with "A*01" typed gives "A%01". Value 3 gives the picked code,
            ' and any other Value gives "%".
            Select Case Value
                Case 3
                    Return cmbID.Text
                Case 2
                    Return Replace(txtID.Text, "*", "%")
                Case Else
                    Return "%"
            End Select
        End Get
    End Property
    ''' <summary>
    ''' For example, with grb.Text "Asset", Value 1 gives "Asset: Tất cả; " and Value 2 with "A*01"
    ''' gives "Asset: A%01; ". The trailing "; " lets several selectors be joined into one line.
    ''' </summary>
    <Category("Welvotro")> Public ReadOnly Property TextSelected() As String
        Get
            If Value = 1 Then Return grb.Text & ": Tất cả; "
            Return grb.Text & ": " & Text & "; "
        End Get
    End Property

    ''' <summary>
    ''' Fills cmbID and passes _Where through. Each subclass below overrides this only to fill the
    ''' list from a different source.
    ''' </summary>
    Public Overridable Sub Data(Optional ByVal _Where As String = "")
        FM_List.FM_sAssetList(cmbID, _Where, False)
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' Keeps the control 75 high whatever height the designer or layout gives it.
        MyBase.Height = 75
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' Late-bound: the clicked option's Value is copied to the control's Value, and the
        ' resulting ValueChanged then brings the options and inputs into line.
        Value = sender.Value
    End Sub

    ''' <summary>
    ''' Also runs when Value is set from code. The text box is enabled only for option 2 and the
    ''' list only for option 3, so the inputs always match what Text reads.
    ''' </summary>
    Private Sub Me_ValueChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles Me.ValueChanged
        Select Case Value
            Case 3
                opt3.Checked = True
            Case 2
                opt2.Checked = True
            Case Else
                opt1.Checked = True
        End Select
        txtID.Enabled = opt2.Checked
        cmbID.Enabled = opt3.Checked
    End Sub

    Private Sub cmbID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbID.SelectedIndexChanged
        ' Shows column 1 of the picked row beside the code.
        txtName.Text = cmbID.ColValue(1)
    End Sub
End Class

Public Class FM_AssetGrpList
    Inherits FM_AssetList
    Public Overrides Sub Data(Optional ByVal _Where As String = "")
        FM_List.FM_sAssetGrpList(cmbID, _Where, False)
    End Sub
End Class

Public Class FM_ModelList
    Inherits FM_AssetList
    Public Overrides Sub Data(Optional ByVal _Where As String = "")
        FM_List.FM_sModelList(cmbID, _Where, False)
    End Sub
End Class

Public Class FM_StatusList
    Inherits FM_AssetList
    Public Overrides Sub Data(Optional ByVal _Where As String = "")
        FM_List.FM_sStatusList(cmbID, _Where, False)
    End Sub
End Class
