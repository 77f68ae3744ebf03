Imports System.ComponentModel
Imports Cyvotor.Libs

''' <summary>
''' Department filter for report screens, with three options held in Value: 1 is all departments, 2
''' is a typed code pattern, and 3 is a list of departments ticked in a dialog. Save writes the
''' choice through _JS_Session under the report's session. The rows stored there are deleted again
''' when the control is disposed.
''' </summary>
Public Class AP_DepartmentSelect
    Inherits JS_UserControl
    ''' <summary>
    ''' Rows handed to the list dialog and taken back on OK. They are kept across openings, so the
    ''' next opening starts from the last accepted choice.
    ''' </summary>
    Private _DataList As New DataTable
    ''' <summary>
    ''' One session object serves the dialog, Save and Disposed, so Del on dispose acts on whichever
    ''' SessionID and CFID was set last in either of them.
    ''' </summary>
    Private _JS_Session As New JS_Session
    <Browsable(False), Category("Welvotro")> Public Property SessionID() As String = ""
    <Category("Welvotro")> Public Property iAllow() As Byte = 1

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

    ''' <summary>
    ''' Value picks the filter: 3 gives the text listing the ticked departments, and 2 gives the
    ''' typed pattern with * as the LIKE wildcard ("KD*" becomes "KD%"). Any other value gives "%",
    ''' which matches every code.
    ''' </summary>
    <Category("Welvotro")> Public ReadOnly Property Text() As String
        Get
            Select Case Value
                Case 3
                    Return txtList.Text
                Case 2
                    Return Replace(txtID.Text, "*", "%")
                Case Else
                    Return "%"
            End Select
        End Get
    End Property
    <Category("Welvotro")> Public ReadOnly Property TextSelected() As String
        Get
            If Value = 1 Then Return grb.Text & ": Tất cả; "
            Return grb.Text & ": " & Text & "; "
        End Get
    End Property

    Private Sub Me_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        _JS_Session.Del()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' RowID is read late-bound from the parent form, so that form must expose it. With no
        ' parent form, SessionID keeps its value.
        Dim _Form As Object = Me.ParentForm
        If _Form IsNot Nothing Then SessionID = _Form.RowID
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Height = 75
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' Each option button carries its own number in Value. Me_ValueChanged then checks the
        ' matching button and enables only its input box.
        Value = sender.Value
    End Sub

    Private Sub Me_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        ' Case Else maps 1 and any other number, such as 0, to option 1.
        Select Case Value
            Case 3
                opt3.Checked = True
            Case 2
                opt2.Checked = True
            Case Else
                opt1.Checked = True
        End Select
        txtID.Enabled = opt2.Checked
        txtList.Enabled = opt3.Checked
    End Sub

    Private Sub txtList_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtList.ButtonCustomClick
        Dim f As New JS_frmListSelect
        With f
            .DataList = _DataList
            .CFID = "DepartmentID"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' AcceptChanges makes the returned ticks the baseline, so a later cancel's
                ' RejectChanges falls back to this choice rather than an older one.
                _DataList = .DataList
                _DataList.AcceptChanges()
                With _JS_Session
                    .CFID = "DepartmentID"
                    .SessionID = SessionID
                    .DataList = _DataList
                    txtList.Text = .ListSelected()
                End With
            Else
                ' Cancel undoes the ticks changed since the last AcceptChanges.
                _DataList.RejectChanges()
            End If
            .Dispose()
        End With
    End Sub

    Public Function BefSave() As Boolean
        ' Only the box of the chosen option is checked. Option 1 needs no input, so it passes.
        If opt2.Checked Then If Funs.JS_fErrorPro(txtID, 2, "") Then Return False
        If opt3.Checked Then If Funs.JS_fErrorPro(txtList, 2, "") Then Return False
        Return True
    End Function

    ' Writes the choice under the report's session: the picked rows (option 3) or the Text pattern.
    Public Function Save(ByVal _Session As String) As Boolean
        ' The given session replaces the form's RowID before the check, so the rows are written,
        ' and later deleted, under it.
        SessionID = _Session
        If Not BefSave() Then Return False
        With _JS_Session
            .CFID = "DepartmentID"
            .SessionID = SessionID
            .CodeID = Text
            .DataList = _DataList
            .iAllow = iAllow
            ' Option 3 stores the ticked rows. Options 1 and 2 go through Save12 with the pattern
            ' in CodeID.
            If opt3.Checked Then Return .Save3
            Return .Save12
        End With
    End Function
End Class
