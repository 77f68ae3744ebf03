' Shows a small dialog that collects a barcode or entry ID and labels it with a transaction name.
' The caller may set TextName and EntryID before showing the dialog. Once OK or Cancel is chosen,
' the caller reads EntryID back. Load fills the label. Activated readies the text box for input.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common

Public Class JS_frmBarcodeRead
    Inherits Libs.JS_Form

    Property TextName As String = ""
    ''' <summary>
    ''' Reads and writes the text box directly, so a preset value appears in the box and any typed
    ''' value is what the caller gets back.
    ''' </summary>
    Property EntryID() As String
        Get
            Return txtBarcodeID.Text
        End Get
        Set(value As String)
            txtBarcodeID.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Selecting all the text means new input replaces the previous value instead of being appended
    ''' to it.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtBarcodeID.Focus()
        txtBarcodeID.SelectAll()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call TransName()
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtBarcodeID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcodeID.KeyDown
        ' Enter confirms like the OK button, so an ID can be entered without a mouse click.
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub TransName()
        ' A non-empty TextName skips the database lookup. Otherwise the column whose name ends in
        ' the JS_Lang suffix is read for the row matching TransID.
        If Me.TextName.Equals("") = False Then
            lblTransName.Text = Me.TextName
        Else
            Dim sSQL As String
            sSQL = "SELECT [TransName" & JS_Lang & "] FROM AP_tblTransList WHERE (TransID=@TransID)"
            Dim oTable As DataTable = New DataTable
            oTable = JS_fReturnDataTable(sSQL, New String() {"@TransID"}, New Object() {TransID}, False)
            ' If no row matches, the label keeps its designer text.
            If oTable.Rows.Count > 0 Then lblTransName.Text = CStr(oTable.Rows(0).Item(0))
        End If
    End Sub
End Class
