' Lists employee salary rows for approval and marks the checked ones as approved. Load only builds
' a grid with a "Selected" checkbox column; rows arrive when Edit is clicked, and Save sets iApp
' to 2 on each checked row.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data

Partial Public Class HR_frmEmployeeSalaryApp
    Dim _dt As New DataTable
    Private Sub GridList()
        Dim _Grid As New JS_GridCol("RZU5", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .ReadOnly = False
            .AllowUserToDeleteRows = True
            .AllowUserToAddRows = False
            .CreateCheck("Selected")
        End With
    End Sub
    Private Sub DataLoad()
        ' Each load replaces _dt and rebinds the grid, so unsaved checkbox changes are lost.
        _dt = JS_fReturnDataTable("HR_spEmployeeSalary_App", True)
        dgvList.DataSource = _dt
        JS_ActionBar1.SaveEnable = IIf(dgvList.RowCount > 0, True, False)
    End Sub
    Private Function DataSave() As Boolean
        Dim _kq As Boolean = True
        Dim _sSql As String = "UPDATE HR_tblEmployeeSalary SET iApp = 2 WHERE (RowID=@RowID)"
        Dim _sParameterName() As String = {"@RowID"}
        Dim _oParameterValue() As Object = {}
        With dgvList
            For i As Integer = 0 To .RowCount - 1
                ' Unchecked rows are skipped; only checked ones get an UPDATE.
                If Not (.Item("Selected", i).Value) Then Continue For
                _oParameterValue = {.Item("RowID", i).Value}
                ' A failed update does not stop the loop, so later rows are still saved, but the
                ' whole result becomes False.
                If Not JS_fExecuteNonQuery(_sSql, _sParameterName, _oParameterValue, False) Then _kq = False

            Next
        End With
        Return _kq
    End Function
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CanEdit = True
        JS_ActionBar1.CanEdit = True
        JS_ActionBar1.Status = 1
        JS_ActionBar1.EditEnable = True
        GridList()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' The grid is reloaded only when every update succeeded.
        If DataSave() Then
            DataLoad()
        End If
    End Sub
End Class
