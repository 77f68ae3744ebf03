Imports System.ComponentModel
Imports Cyvotor.Libs

''' <summary>
''' Machine filter that builds its code list itself over CF_tblMachineList. Option 1 means every
''' code, 2 a typed pattern and 3 a picked code.
''' </summary>
Public Class CF_MachineList
    Inherits JS_UserControl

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
    ''' Enable1 to Enable3 are String over a Boolean. Get returns "True" or "False"; set converts
    ''' the text, so any text that is neither of these nor a number throws InvalidCastException.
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
            Select Case Value
                Case 3
                    Return cmbID.Text
                Case 2
                    ' For example, "M1*" becomes "M1%"; an empty box gives "", which LIKE matches
                    ' only to an empty code.
                    Return Replace(txtID.Text, "*", "%")
                Case Else
                    Return "%"
            End Select
        End Get
    End Property
    <Category("Welvotro")> Public ReadOnly Property TextSelected() As String
        Get
            ' Value 1 prints the fixed caption; any other Value prints the title and Text, such as
            ' "Machine: M1%; " for pattern M1*.
            If Value = 1 Then Return grb.Text & ": Tất cả; "
            Return grb.Text & ": " & Text & "; "
        End Get
    End Property

    Public Sub Data(Optional ByVal _Where As String = "")
        ' The list loader of Libs fills only grid columns for machines, so the box is set up here the
        ' same way: SQLSource over CF_tblMachineList, filtered by the caller's condition.
        With cmbID
            ' The box shows two columns, has no filter row and shows row headers but no column
            ' headers.
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblMachineList"
            .SQLValueMember = "MachineID"
            .SQLSearchID = "CPM"
            ' With _Where "MachineID LIKE 'M%'" the source is "SELECT * FROM CF_tblMachineList
            ' WHERE MachineID LIKE 'M%' ORDER BY MachineID". An empty _Where drops the WHERE
            ' clause and lists every machine.
            .SQLSource = "SELECT * FROM CF_tblMachineList" & IIf(_Where = "", "", " WHERE " & _Where) & " ORDER BY MachineID"
            ' All the settings above are in place before DataLoad runs, and each call to Data
            ' rebuilds SQLSource and loads the list again.
            .DataLoad()
        End With
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The height goes back to 75 on each resize; only the width can change.
        Me.Height = 75
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' The option's Value, read late-bound from sender, becomes the control's Value.
        Value = sender.Value
    End Sub

    Private Sub Me_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        Select Case Value
            Case 3
                opt3.Checked = True
            Case 2
                opt2.Checked = True
            Case Else
                ' Any Value but 2 or 3 checks opt1, in step with the "%" that Text returns.
                opt1.Checked = True
        End Select
        ' txtID is open only for option 2 and cmbID only for option 3.
        txtID.Enabled = opt2.Checked
        cmbID.Enabled = opt3.Checked
    End Sub

    Private Sub cmbID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbID.SelectedIndexChanged
        ' Column 1 of the chosen machine row is shown in txtName next to the code.
        txtName.Text = cmbID.ColValue(1)
    End Sub
End Class
