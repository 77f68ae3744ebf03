' Lets a form choose which shifts to include: every shift, an ID pattern typed into txtID, or a
' set picked in a list dialog and shown in txtList. The three option buttons and the inherited
' Value are kept in step by the click and ValueChanged handlers. Text turns the current choice
' into a filter string. Picking from the list fills a JS_Session record. Save and Save4 check the
' active input with BefSave and then store the choice under the session ID they are given; Del and
' disposal delete the session record.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Public Class HC_ShiftSelect
    ''' <summary>
    ''' Rows returned by the list dialog; kept between openings so earlier picks show again when the
    ''' dialog is reopened.
    ''' </summary>
    Private _DataList As New DataTable
    Private _JS_Session As New JS_Session
    Private _SessionID As String = ""
    ''' <summary>
    ''' Defaults to "ShiftID" and is passed to both the dialog and the session.
    ''' </summary>
    Private _CFID As String = "ShiftID"
    Private _SQLFillter As String = ""
    Private _ShiftID As String = ""
    ''' <summary>
    ''' Only the list-selection path uses this value; Save and Save4 always send 1.
    ''' </summary>
    Private _iAllow As Byte = 1
#Region "Properties Users"

    <CategoryAttribute("Welvotro")> _
    <Browsable(False)> _
    Public Property SessionID() As String
        Get
            Return _SessionID
        End Get
        Set(ByVal vNewValue As String)
            _SessionID = vNewValue
        End Set
    End Property
    <CategoryAttribute("Welvotro")> _
    <Browsable(False)> _
    Public Property CFID() As String
        Get
            Return _CFID
        End Get
        Set(ByVal vNewValue As String)
            _CFID = vNewValue
        End Set
    End Property
    Public Property SQLFillter() As String
        Get
            Return _SQLFillter
        End Get
        Set(ByVal vNewValue As String)
            _SQLFillter = vNewValue
        End Set
    End Property
    Public Property ShiftID() As String
        Get
            Return _ShiftID
        End Get
        Set(ByVal vNewValue As String)
            _ShiftID = vNewValue
        End Set
    End Property
    <CategoryAttribute("Welvotro")> _
    Public Property iAllow() As Byte
        Get
            Return _iAllow
        End Get
        Set(ByVal vNewValue As Byte)
            _iAllow = vNewValue
        End Set
    End Property
    <CategoryAttribute("Welvotro")> _
    Public Property TextTitle() As String
        Get
            Return grb.Text
        End Get
        Set(ByVal vNewValue As String)
            grb.Text = vNewValue
        End Set
    End Property
    <CategoryAttribute("Welvotro")> _
    Public Property Text1() As String
        Get
            Return opt1.Text
        End Get
        Set(ByVal vNewValue As String)
            opt1.Text = vNewValue
        End Set
    End Property
    <CategoryAttribute("Welvotro")> _
    Public Property Text2() As String
        Get
            Return opt2.Text
        End Get
        Set(ByVal vNewValue As String)
            opt2.Text = vNewValue
        End Set
    End Property
    <CategoryAttribute("Welvotro")> _
    Public Property Text3() As String
        Get
            Return opt3.Text
        End Get
        Set(ByVal vNewValue As String)
            opt3.Text = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' Typed String but wrapping a Boolean, so VB converts on each get and set; "True" and "False"
    ''' work, and other text fails at conversion.
    ''' </summary>
    <CategoryAttribute("Welvotro")> _
    Public Property Enable1() As String
        Get
            Return opt1.Enabled
        End Get
        Set(ByVal vNewValue As String)
            opt1.Enabled = vNewValue
        End Set
    End Property
    <CategoryAttribute("Welvotro")> _
    Public Property Enable2() As String
        Get
            Return opt2.Enabled
        End Get
        Set(ByVal vNewValue As String)
            opt2.Enabled = vNewValue
        End Set
    End Property
    <CategoryAttribute("Welvotro")> _
    Public Property Enable3() As String
        Get
            Return opt3.Enabled
        End Get
        Set(ByVal vNewValue As String)
            opt3.Enabled = vNewValue
        End Set
    End Property
    <CategoryAttribute("Welvotro")> _
    Public Shadows ReadOnly Property Text() As String
        Get
            ' The filter for the current option: 3 gives the list text, 2 gives the typed ID with
            ' * turned into the SQL LIKE wildcard (e.g. "CA*" becomes "CA%"), and any other value
            ' gives "%", matching every row.
            Select Case Value
                Case 3 : Return txtList.Text
                Case 2 : Return Replace(txtID.Text, "*", "%")
                Case Else : Return "%"
            End Select
        End Get
    End Property
    <CategoryAttribute("Welvotro")> _
    Public ReadOnly Property TextSelected() As String
        Get
            ' Builds a summary line; e.g. title "Ca" with Value 2 and txtID "CA*" gives "Ca: CA%;
            ' ", while Value 1 shows the fixed all-label.
            If Value = 1 Then
                Return grb.Text & ": Tất cả; "
            Else
                Return grb.Text & ": " & Text & "; "
            End If
        End Get
    End Property
#End Region

    Private Sub Me_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        _JS_Session.Del()
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ParentForm is read late-bound, so the parent form must expose RowID at run time; without
        ' a parent form SessionID stays as it was.
        Dim frm As Object = ParentForm
        If frm Is Nothing Then Exit Sub
        SessionID = frm.RowID
    End Sub
    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Pins the control's height at 75 whatever size the designer or parent requests.
        Me.Height = 75
    End Sub
    Private Sub opt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt2.Click, opt3.Click, opt1.Click
        ' Each option button carries its own number in Value; Checked is set again so clicking an
        ' already-chosen option leaves it selected.
        Value = sender.Value : sender.Checked = True
        txtID.Enabled = opt2.Checked
    End Sub
    Private Sub AP_BranchList_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ValueChanged
        ' Mirrors Value back onto the buttons so a Value set in code updates the screen; any value
        ' other than 2 or 3 selects option 1.
        Select Case Value
            Case 3 : opt3.Checked = True
            Case 2 : opt2.Checked = True
            Case Else : opt1.Checked = True
        End Select
        txtID.Enabled = opt2.Checked
        txtList.Enabled = opt3.Checked
    End Sub
    Private Sub txtList_ButtonCustomClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtList.ButtonCustomClick
        Using dlg As New JS_frmListSelect
        With dlg
            ' The dialog works on the same table, so its edits land in _DataList directly.
            .DataList = _DataList
            .CFID = _CFID
            .SQLFillter = SQLFillter
            If .ShowDialog = DialogResult.OK Then
                ' On OK the returned table is adopted and AcceptChanges makes the picks the new
                ' baseline; on cancel RejectChanges rolls back edits made since that baseline.
                _DataList = .DataList
                _DataList.AcceptChanges()
                With _JS_Session
                    .CFID = _CFID
                    .ColumnID = "ShiftID"
                    .SessionID = SessionID
                    .CodeID = Text
                    .DataList = _DataList
                    .iAllow = iAllow
                    ' The text box shows the session's summary of the picked rows.
                    txtList.Text = .ListSelected
                End With
            Else
                _DataList.RejectChanges()
            End If
        End With
        End Using
    End Sub
    Public Function BefSave() As Boolean
        ' Only the input behind the checked option is checked; a true result from JS_fErrorPro
        ' means an error, so saving stops.
        If opt2.Checked AndAlso JS_fErrorPro(txtID, 2, "") Then Return False
        If opt3.Checked AndAlso JS_fErrorPro(txtList, 2, "") Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Overwrites SessionID with the caller's value; the list option saves through Save3, and the
    ''' other options save the Text pattern through Save12.
    ''' </summary>
    Public Function Save(ByVal _Session As String) As Boolean
        SessionID = _Session
        If BefSave = False Then Return False
        With _JS_Session
            .CFID = _CFID : .SessionID = SessionID : .CodeID = Text : .SQLFillter = SQLFillter : .DataList = _DataList : .iAllow = 1
            If opt3.Checked Then
                Return .Save3
            Else
                Return .Save12
            End If
        End With
    End Function
    ''' <summary>
    ''' Stores the single ShiftID as the entry instead of a pattern or list.
    ''' </summary>
    Public Function Save4(ByVal _Session As String) As Boolean
        SessionID = _Session
        If BefSave() = False Then Return False
        With _JS_Session
            .CFID = _CFID : .SessionID = SessionID : .EntryID = ShiftID : .iAllow = 1
            Return .Save4()
        End With
    End Function
    ''' <summary>
    ''' Lets the caller clear the session record before the control is disposed.
    ''' </summary>
    Public Sub Del()
        _JS_Session.Del()
    End Sub
End Class
