' After the import dialog confirms, reloads the selling-item detail grid from a stored procedure,
' fills each imported row's accounts and store from the selected profile, then recalculates
' quantities row by row.
Imports Cyvotor.Libs
Partial Public Class SI_frmSellingItem
    Inherits JS_Form

#Region " Excel "
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Dim x As Integer
        Using dlg As New JS_frmImport(MenuID)
        With dlg
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' Replaces _dtD entirely, so rows that were in the grid before the import are
                ' dropped.
                _dtD = JS_fReturnDataTable("SI_spSellingItemDetail_Imp", New String() {"@OutputName"}, New Object() {Common.JS_OutputName}, True)
                dgvDetail.DataSource = _dtD
                For x = 0 To dgvDetail.RowCount - 1
                    dgvAcct("CostAcctID", x).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID2"), "")
                    dgvAcct("SaleAcctID", x).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID3"), "")
                    dgvAcct("DiscAcctID", x).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID4"), "")

                    With dgvDetail
                        ' A store set by the import is kept; the profile's StoreID1 only fills
                        ' blank rows.
                        If CStr(JS_fIsNull(.Item("StoreID", x).Value, "")) = "" AndAlso CStr(JS_fIsNull(cmbProfileID.ColValue("StoreID1"), "")) <> "" Then
                            .Item("StoreID", x).Value = cmbProfileID.ColValue("StoreID1")
                        End If
                    End With

                    ' The flag is held only while QtyCalc runs on row x.
                    _IsCalculating = True
                    QtyCalc("InvQty", x)
                    _IsCalculating = False

                Next
                LockCell()
            End If
        End With
        End Using
    End Sub
#End Region
End Class
