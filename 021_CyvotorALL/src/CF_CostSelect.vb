' Provides a three-way cost filter: all costs, a pattern typed in txtID, or a list picked in a
' selection dialog and shown in txtList. The inherited Value (1, 2 or 3) decides which option is
' checked and which input is enabled, and Text turns that choice into a filter string. Listing and
' saving go through one shared JS_Session keyed by SessionID, which Load takes from the parent
' form and Save or Save4 overwrite. The session is deleted on Dispose or Del.
Imports System.ComponentModel
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs

Public Class CF_CostSelect
    Inherits JS_UserControl
    ''' <summary>
    ''' Rows picked in the list dialog. The table is kept between dialog openings so earlier picks
    ''' reappear, and it is handed to the session on save.
    ''' </summary>
    Dim _DataList As New DataTable
    ''' <summary>
    ''' One session object per control, reused for building the list text, saving and deleting.
    ''' </summary>
    Dim _JS_Session As New JS_Session

#Region "Property"
    Dim _SessionID As String = ""
    <Category("Welvotro"), Browsable(False)> _
    Public Property SessionID() As String
        Get
            Return _SessionID
        End Get
        Set(ByVal value As String)
            _SessionID = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "CostID" and is passed as CFID to both the dialog and the session.
    ''' </summary>
    Dim _CFID As String = "CostID"
    <Category("Welvotro"), Browsable(False)> _
    Public Property CFID() As String
        Get
            Return _CFID
        End Get
        Set(ByVal value As String)
            _CFID = value
        End Set
    End Property


    Dim _SQLFillter As String = ""
    Public Property SQLFillter() As String
        Get
            Return _SQLFillter
        End Get
        Set(ByVal value As String)
            _SQLFillter = value
        End Set
    End Property

    Dim _ItemGrpID As String = ""

    Public Property ItemGrpID() As String
        Get
            Return _ItemGrpID
        End Get
        Set(ByVal value As String)
            _ItemGrpID = value
        End Set
    End Property


    ''' <summary>
    ''' Sent to the session only when building the list text; Save and Save4 always send 1.
    ''' </summary>
    Dim _iAllow As Byte = 1
    <Category("Welvotro")> _
    Public Property iAllow() As Byte
        Get
            Return _iAllow
        End Get
        Set(ByVal value As Byte)
            _iAllow = value
        End Set
    End Property

    <Category("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal value As String)
            grb.Text = value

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
    Public Property Text3() As String
        Get
            Return opt3.Text
        End Get
        Set(ByVal value As String)
            opt3.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Typed String but mapped to Boolean Enabled, so values pass through VB implicit conversion,
    ''' such as "True" or "False".
    ''' </summary>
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
    Public Property Enable3() As String
        Get
            Return opt3.Enabled
        End Get
        Set(ByVal value As String)
            opt3.Enabled = value
        End Set
    End Property


    <Category("Welvotro")> _
    Public ReadOnly Property Text() As String
        Get
            ' Option 2 turns * into % wildcards, so "C0*" gives "C0%". Option 3 returns the list
            ' text. Any other value gives "%", which matches every code.
            Select Case Value
                Case 2
                    Return Replace(txtID.Text, "*", "%")
                Case 3
                    Return txtList.Text
                Case Else
                    Return "%"
            End Select
        End Get
    End Property

    <Category("Welvotro")> _
    Public ReadOnly Property TextSelected() As String
        Get
            ' Builds the title plus a fixed label when option 1 is chosen, otherwise the title
            ' plus Text, for example "Cost: C0%; ".
            If Value = 1 Then Return grb.Text + ": Tất cả; "
            Return grb.Text + ": " + Text + "; "
        End Get
    End Property


#End Region

#Region "Source"
    Private Sub Me_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        _JS_Session.Del()


    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' ParentForm is held as Object, so RowID is resolved by late binding and a form without it
        ' fails at run time. A control not yet on a form skips this.
        Dim obj As Object = Me.ParentForm
        If obj Is Nothing Then Return
        SessionID = obj.RowID
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the height at 75 whatever size layout or docking asks for.
        Me.Height = 75
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' Each option button carries its own Value, read late bound. Copying it into the control's
        ' Value lets the ValueChanged handler keep the buttons and inputs in step.
        Value = sender.Value
        sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub

    Private Sub AP_BranchList_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        ' Runs on every Value change, including changes made from code. Values other than 2 or 3
        ' fall back to option 1.
        Select Case Value
            Case 2
                opt2.Checked = True
            Case 3
                opt3.Checked = True
            Case Else
                opt1.Checked = True
        End Select
        txtID.Enabled = opt2.Checked
        txtList.Enabled = opt3.Checked
    End Sub
    Private Sub txtList_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtList.ButtonCustomClick
        Dim _frmListSelect As New JS_frmListSelect
        With _frmListSelect
            ' The dialog works on this same table. On OK the picks are committed with
            ' AcceptChanges; on cancel, RejectChanges rolls back row changes made since the last
            ' accept.
            .DataList = _DataList
            .CFID = _CFID
            .SQLFillter = SQLFillter
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                _DataList = .DataList
                _DataList.AcceptChanges()
                With _JS_Session
                    .CFID = _CFID
                    .ColumnID = "CostID"
                    .SessionID = SessionID
                    .CodeID = Text
                    .DataList = _DataList
                    .iAllow = iAllow
                    ' ListSelected builds the display text from the chosen rows, using the CodeID
                    ' read from Text above.
                    txtList.Text = .ListSelected()
                End With
            Else
                _DataList.RejectChanges()
            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Checks only the input of the checked option: a True from JS_fErrorPro stops the save, and
    ''' option 1 needs no input.
    ''' </summary>
    Public Function BefSave() As Boolean
        If (opt2.Checked = True) Then
            If JS_fErrorPro(txtID, 2) = True Then Return False
        End If
        If (opt3.Checked = True) Then
            If JS_fErrorPro(txtList, 2) = True Then Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Option 3 stores the picked rows through Save3; options 1 and 2 go through Save12 with the
    ''' Text pattern.
    ''' </summary>
    Public Function Save(ByVal _Session As String) As Boolean
        SessionID = _Session
        If BefSave() = False Then Return False
        With _JS_Session
            .CFID = _CFID
            .SessionID = SessionID
            .CodeID = Text
            .SQLFillter = SQLFillter
            .DataList = _DataList
            .iAllow = 1
            If opt3.Checked = True Then
                Return .Save3()
            End If
            Return .Save12()
        End With
    End Function

    ''' <summary>
    ''' Validates like Save but stores ItemGrpID as EntryID through Save4, without the filter text
    ''' or list.
    ''' </summary>
    Public Function Save4(ByVal _Session As String) As Boolean

        SessionID = _Session
        If BefSave() = False Then Return False
        With _JS_Session
            .CFID = _CFID
            .SessionID = SessionID
            .EntryID = ItemGrpID
            .iAllow = 1
            Return .Save4()
        End With

    End Function
    ''' <summary>
    ''' Public counterpart of the Dispose cleanup, for clearing session data explicitly.
    ''' </summary>
    Public Sub Del()
        _JS_Session.Del()

    End Sub

#End Region

End Class
