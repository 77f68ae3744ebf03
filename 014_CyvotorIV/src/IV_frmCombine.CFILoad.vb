' On OK in the item-selection dialog, the chosen row ID is sent as a session ID to a stored
' procedure, and the returned rows are appended to the shared detail table behind the grid.
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Partial Public Class IV_frmCombine
    Inherits Cyvotor.Libs.JS_Form
#Region " 载入 拆分 调拨单 明细 "
    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        Using f As New AL_frmItemSelected
            If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                CFILoad(f.RowID)
            End If
        End Using
    End Sub
    Private Sub CFILoad(ByVal _SessionID As String)
        Dim dt As New DataTable
        dt = Cyvotor.Libs.Data.JS_fReturnDataTable("IV_spCombineDetail_CFI", New String() {"@SessionID"}, New Object() {_SessionID}, True)

        ' A null or empty result leaves the grid unchanged.
        If dt Is Nothing OrElse dt.Rows.Count <= 0 Then Exit Sub
        ' Columns the detail table lacks are dropped rather than added.
        _dtE.Merge(dt, False, MissingSchemaAction.Ignore)
        dgvE.DataSource = _dtE
        With dgvE
            For m As Integer = 0 To .RowCount - 1
                ' Renumbers every grid row from 1, including rows that were already loaded.
                .Item("OffsetID", m).Value = m + 1
                LockCellE(m)
            Next
            .EnterMode = 2
        End With
        Subs.JS_sDelNone(_dtE, "ItemID")
    End Sub
#End Region
End Class
