' Provides an item-group filter with three modes held in the inherited Value: 1 for all groups, 2
' for a typed code pattern, 3 for a list picked in a selection dialog. The option buttons and the
' ValueChanged handler keep Value, the checked option and the enabled text box in step. The picked
' list lives in _DataList and goes to _JS_Session under a session ID, which comes from the parent
' form's RowID on load or from the save call; the session is deleted on Del or on dispose.
Imports Cyvotor.Libs

Public Class CF_ItemGrpSelect
    Inherits Libs.JS_UserControl

    ''' <summary>
    ''' Holds the confirmed list selection: dialog changes are accepted on OK and rejected on
    ''' cancel.
    ''' </summary>
    Dim _DataList As New DataTable
    Dim _JS_Session As New Libs.JS_Session
    <ComponentModel.Category("Welvotro"), ComponentModel.Browsable(False)> Public Property SessionID() As String = ""
    <ComponentModel.Category("Welvotro"), ComponentModel.Browsable(False)> Public Property CFID() As String = "ItemGrpID"
    Public Property SQLFillter As String = ""
    Public Property ItemGrpID As String = ""

    <ComponentModel.Category("Welvotro")> Public Property iAllow() As Byte = 1
    '============================================================================================ Thêm 
    <ComponentModel.Category("Welvotro")> Public Property TextTitle As String
        Get
            Return grb.Text
        End Get
        Set(ByVal value As String)
            grb.Text = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> Public Property Text1 As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal value As String)
            opt1.Text = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> Public Property Text2 As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal value As String)
            opt2.Text = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> Public Property Text3 As String
        Get
            Return opt3.Text
        End Get
        Set(ByVal value As String)
            opt3.Text = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> Public Property Enable1 As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal value As String)
            opt1.Enabled = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> Public Property Enable2 As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal value As String)
            opt2.Enabled = value
        End Set
    End Property
    <ComponentModel.Category("Welvotro")> Public Property Enable3 As String
        Get
            Return opt3.Enabled
        End Get
        Set(ByVal value As String)
            opt3.Enabled = value
        End Set
    End Property

    <ComponentModel.Category("Welvotro")> Public ReadOnly Property Text As String
        Get
            ' Mode 2 turns * wildcards into SQL %, so "AB*" becomes "AB%"; mode 1 and any
            ' unexpected value give "%", which matches everything.
            Select Case Value
                Case 2 : Return Replace(txtID.Text, "*", "%")
                Case 3 : Return txtList.Text
                Case Else : Return "%"
            End Select
        End Get
    End Property
    <ComponentModel.Category("Welvotro")> Public ReadOnly Property TextSelected As String
        Get
            If Value = 1 Then
                Return grb.Text & ": Tất cả; "
            Else
                ' For example, title "Group" with pattern AB* in mode 2 gives "Group: AB%; ".
                Return grb.Text & ": " & Text & "; "
            End If
        End Get
    End Property
    '======================================================================================================================================
    Private Sub Me_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        _JS_Session.Del()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Frm As Object = Me.ParentForm
        If Frm Is Nothing Then Exit Sub
        ' Frm is late-bound, so RowID is looked up at run time and a parent form without it raises
        ' an error here.
        SessionID = Frm.RowID
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the height fixed at 75 whatever size the layout asks for.
        Me.Height = 75
    End Sub
    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' Each option button carries its own mode number in its Value, which becomes the control's
        ' mode.
        Value = sender.Value : sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub
    Private Sub AP_BranchList_ValueChanged(Sender As Object, e As System.EventArgs) Handles Me.ValueChanged
        ' Any Value other than 2 or 3 falls back to the all option; only the text box of the
        ' chosen mode stays enabled.
        Select Case Value
            Case 2 : opt2.Checked = True
            Case 3 : opt3.Checked = True
            Case Else : opt1.Checked = True
        End Select
        txtID.Enabled = opt2.Checked
        txtList.Enabled = opt3.Checked
    End Sub

    Private Sub txtList_ButtonCustomClick(sender As Object, e As System.EventArgs) Handles txtList.ButtonCustomClick
        With New JS_frmListSelect
            .DataList = _DataList
            .CFID = _CFID
            .SQLFillter = SQLFillter
            ' On OK the dialog's table replaces _DataList and is passed to the session, whose
            ' ListSelected fills the text box; on cancel, uncommitted changes to _DataList are
            ' rolled back.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                _DataList = .DataList : _DataList.AcceptChanges()
                With _JS_Session
                    .CFID = _CFID : .ColumnID = "ItemGrpID" : .SessionID = SessionID : .CodeID = Text : .DataList = _DataList : .iAllow = iAllow
                    txtList.Text = .ListSelected
                End With
            Else
                _DataList.RejectChanges()
            End If
            .Dispose()
        End With
    End Sub
    Public Function BefSave() As Boolean
        ' Only the text box of the active mode is checked; a True result from JS_fErrorPro stops
        ' the save.
        If opt2.Checked Then If JS_fErrorPro(txtID, 2, "") Then Return False
        If opt3.Checked Then If JS_fErrorPro(txtList, 2, "") Then Return False
        Return True
    End Function
    Public Function SaveN(ByVal _Session As String) As Boolean
        SessionID = _Session
        If BefSave() = False Then Return False
        With _JS_Session
            ' iAllow is forced to 1 here rather than taken from the property; mode 3 saves through
            ' Save3, modes 1 and 2 through Save12.
            .CFID = _CFID : .SessionID = SessionID : .CodeID = Text : .SQLFillter = SQLFillter
            .DataList = _DataList : .iAllow = 1
            If opt3.Checked Then Return .Save3 Else Return .Save12
        End With
    End Function
    Public Function Save1(ByVal _Session As String) As Boolean
        SessionID = _Session
        If BefSave() = False Then Return False
        With _JS_Session
            ' Saves the single ItemGrpID as the entry through Save4, whatever the mode, once
            ' validation passes.
            .CFID = _CFID : .SessionID = SessionID : .EntryID = ItemGrpID : .iAllow = 1 : Return .Save4()
        End With
    End Function
    Public Sub Del()
        _JS_Session.Del()
    End Sub

End Class
