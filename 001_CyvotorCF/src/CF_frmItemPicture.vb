''' <summary>
''' Shows the pictures of one item in a read-only grid, loaded by a stored procedure keyed on
''' ItemID, so ItemID must be set before the form loads. Each reload builds a new BindingSource that
''' the grid and the action bar share. Adding opens a dialog and reloads on OK, while deleting
''' removes the selected row by its RowID and reloads when the call returns True.
''' </summary>
Public Class CF_frmItemPicture
    Inherits Cyvotor.Libs.JS_Form
#Region "Auto Menu ID"
    Private _ItemID As String
    Public Property ItemID() As String
        Get
            Return _ItemID
        End Get
        Set(value As String)
            _ItemID = value
        End Set
    End Property
    ''' <summary>
    ''' Turns off column generation and locks the grid against adding, deleting and editing rows.
    ''' </summary>
    Private Sub Grid()
        Dim _Grid As Libs.JS_GridCol = New Libs.JS_GridCol(MenuID, Me.dgvList)

        With Me.dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub
#End Region

    Private Sub PicLoad()
        Dim _BS As New BindingSource
        Dim dt As New DataTable
        dt = Libs.Data.JS_fReturnDataTable("CF_spItemPicture_Get", New String() {"@ItemID"}, New Object() {Me.ItemID}, True)
        _BS.DataSource = dt
        Me.JS_ActionBar1.BindingBar = _BS
        Me.dgvList.DataSource = Nothing
        Me.dgvList.DataSource = _BS
        ' Status becomes 1 when at least one picture row is loaded, otherwise 0.
        Me.Status = IIf(Me.dgvList.RowCount > 0, 1, 0)
    End Sub

    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Grid()
        PicLoad()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Dim frm As New CF_frmItemPictureAdd
        With frm
            .ItemID = Me.ItemID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                PicLoad()
            End If
        End With
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        frm.Dispose()

    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        If Me.dgvList.CurrentCell Is Nothing Then
            Exit Sub
        Else
            ' The RowID cell of the current row identifies the picture to delete.
            If Libs.Data.JS_fExecuteNonQuery("CF_spItemPicture_Del", _
            New String() {"@RowID"}, _
            New Object() {Me.dgvList.Item("RowID", Me.dgvList.CurrentCell.RowIndex).Value}, _
            True) = True Then
                PicLoad()
            End If
        End If
    End Sub

End Class
