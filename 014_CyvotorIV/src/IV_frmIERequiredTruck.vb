Imports Cyvotor.Libs
''' <summary>
''' The trucks booked for one stock request (IV_frmIERequired, Xe giao nhận): rows are staged
''' under the request's session and saved with it.
''' </summary>
Public Class IV_frmIERequiredTruck
    ''' <summary>
    ''' This is the request whose trucks are edited. It is handed to _Truck.Master in Me_Load, so it
    ''' must be set before the form is shown.
    ''' </summary>
    Public Property List As IV_clsIERequired
    ''' <summary>
    ''' MPID and ExpectDate are only displayed in the header. They are not sent to _Truck.
    ''' </summary>
    Public Property MPID As String = ""
    Public Property ExpectDate As Date = Today
    Private _Truck As New IV_clsIERequiredTruck

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtDocumentID.Text = MPID
        cldExpectDate.Value = ExpectDate
        Dim _Col As New JS_GridCol("IRT", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = True
            .AllowUserToDeleteRows = True
            .ReadOnly = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .CreatePanel()
        End With
        ' Master must be set before DataLoad, because the rows loaded belong to that request.
        _Truck.Master = List
        _Truck.DataLoad()
        dgvDetail.DataSource = _Truck.DetailList
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' EndEdit commits the cell still being typed, so it is part of what gets saved.
        dgvDetail.EndEdit()
        ' AndAlso runs DataSave only after TmpSave succeeds. If either fails, the dialog stays
        ' open with the user's rows.
        If _Truck.TmpSave() AndAlso _Truck.DataSave() Then DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
