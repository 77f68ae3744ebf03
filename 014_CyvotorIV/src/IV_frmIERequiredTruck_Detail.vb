''' <summary>
''' Displays one stored document read-only: on load it sets up the detail grid, fills the header
''' controls from the record identified by RowID, then binds that record's detail rows. The detail
''' object is given the header object as its master, so the header must carry the key before the
''' details are read. A summary button passes the same detail list to an item-summary dialog.
''' </summary>
Public Class IV_frmIERequiredTruck_Detail
    Private _List As New IV_clsIERequired
    Private _Detail As New IV_clsIERequiredDetail
    Private Sub DataLoad()
        _List.DataGet(RowID)
        txtDocumentID.Text = _List.DocumentID
        cldDocumentDate.Value = _List.DocumentDate
        cldExpectDate.Value = _List.ExpectDate
        cmbBranchID.Text = _List.BranchID
        cmbRQTransID.Text = _List.RQTransID
        cmbIVTransID.Text = _List.IVTransID
    End Sub
    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        Dim _Col As New Libs.JS_GridCol("IRD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
        End With
    End Sub
    Private Sub DetailLoad()
        ' This is set before the detail load so the details are read for this record's key.
        _List.MRowID = RowID
        _Detail.Master = _List
        _Detail.DataLoad()
        dgvDetail.DataSource = _Detail.DetailList
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid is configured before DetailLoad sets its DataSource, so AutoGenerateColumns is
        ' already off when the rows arrive.
        GridDetail()
        DataLoad()
        DetailLoad()
    End Sub
    Private Sub btnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHome.Click
        ' Setting DialogResult closes the form if it was shown as a dialog, and the caller
        ' receives Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSum.Click
        Using _Frm As New ALL.AP_frmItemSum
        With _Frm
            .MenuAllow = MenuAllow
            ' These strings name fields in the rows passed as Data; they are not values.
            .ItemID = "ItemID"
            .ItemName = "ItemName"
            .ColorID = "ColorID"
            .ItemSize = "ItemSize"
            .iStatus = 1
            .Data = _Detail.DetailList
            If .ShowDialog(Me) = DialogResult.OK Then
            End If
        End With
        End Using
    End Sub
End Class
