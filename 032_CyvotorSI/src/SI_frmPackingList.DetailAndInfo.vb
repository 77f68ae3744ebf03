' Drives the packing list's detail grid and fills the form from a chosen entry. Editing quantity,
' price, amount, box or weight cells re-derives the linked columns in the same row. A flag keeps
' those writes from re-running the same handler. Picking an "SO" or "SI" entry through the barcode
' dialog loads the header fields and the detail rows, rebinds the grid, then refreshes every row's
' amount.
Imports Cyvotor.ALL

Partial Public Class SI_frmPackingList
    Inherits Cyvotor.Libs.JS_Form

#Region "Detail"

    Private Sub dgvDetail_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged

        ' Negative column indexes are not data cells, so there is nothing to recalculate.
        If e.ColumnIndex < 0 Then Return

        If dgvDetail.ReadOnly Then Return

        With dgvDetail

            If .CurrentCell Is Nothing Then Return

            Dim columnName As String = .Columns(e.ColumnIndex).Name

            Select Case columnName

                Case "InvQty", "InvUnit", "OrglAmt", "PcsInBox", "NumberBox", "PcsWeight", "NetWeight"

                    ' The calculation methods write into other watched columns, which raises this
                    ' event again; the flag makes those nested events return at once.
                    If _IsCalculating Then Return

                    _IsCalculating = True
                    ' Finally clears the flag even if a calculation throws, so later edits are
                    ' still handled.
                    Try

                    Select Case columnName

                        ' Only an InvQty edit changes all three groups. For "InvUnit" and
                        ' "OrglAmt", BoxCalc and NWCalc match no case and do nothing.
                        Case "InvQty", "InvUnit", "OrglAmt"

                            AmtCalc(columnName, e.RowIndex)

                            BoxCalc(columnName, e.RowIndex)

                            NWCalc(columnName, e.RowIndex)

                        Case "PcsInBox", "NumberBox"

                            BoxCalc(columnName, e.RowIndex)

                        Case "PcsWeight", "NetWeight"

                            NWCalc(columnName, e.RowIndex)

                    End Select

                    Finally
                        _IsCalculating = False
                    End Try

            End Select

        End With


    End Sub

    ''' <summary>
    ''' Amount is quantity times unit price: InvQty 10 and InvUnit 2.5 give OrglAmt 25. Editing
    ''' OrglAmt to 30 instead sets InvUnit to 30 / 10 = 3. A zero quantity sets InvUnit to 0 rather
    ''' than dividing by zero. Cell values are Objects combined late-bound.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)

        With dgvDetail
            Select Case _ColName

                Case "InvUnit", "InvQty"

                    .Item("OrglAmt", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value

                Case "OrglAmt"

                    If .Item("InvQty", _iRow).Value = 0 Then
                        .Item("InvUnit", _iRow).Value = 0
                    Else
                        .Item("InvUnit", _iRow).Value = .Item("OrglAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    End If

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Boxes are quantity divided by pieces per box: 100 and 12 give NumberBox 100 / 12 ≈ 8.33,
    ''' since / is floating division. Editing NumberBox works the other way, setting PcsInBox to
    ''' InvQty / NumberBox. A zero divisor yields 0.
    ''' </summary>
    Private Sub BoxCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName

                Case "InvQty", "PcsInBox"

                    If .Item("PcsInBox", _iRow).Value = 0 Then
                        .Item("NumberBox", _iRow).Value = 0
                    Else
                        .Item("NumberBox", _iRow).Value = .Item("InvQty", _iRow).Value / .Item("PcsInBox", _iRow).Value
                    End If

                Case "NumberBox"

                    If .Item("NumberBox", _iRow).Value = 0 Then
                        .Item("PcsInBox", _iRow).Value = 0
                    Else
                        .Item("PcsInBox", _iRow).Value = .Item("InvQty", _iRow).Value / .Item("NumberBox", _iRow).Value
                    End If

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Net weight is quantity times piece weight: 10 × 0.5 gives 5. Editing NetWeight to 6 sets
    ''' PcsWeight to 6 / 10 = 0.6, or to 0 when InvQty is 0.
    ''' </summary>
    Private Sub NWCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName

                Case "InvQty", "PcsWeight"

                    .Item("NetWeight", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("PcsWeight", _iRow).Value

                Case "NetWeight"

                    If .Item("InvQty", _iRow).Value = 0 Then
                        .Item("PcsWeight", _iRow).Value = 0
                    Else
                        .Item("PcsWeight", _iRow).Value = .Item("NetWeight", _iRow).Value / .Item("InvQty", _iRow).Value
                    End If

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Only OrglAmt = InvQty × InvUnit is refreshed for each row. Box and weight columns keep their
    ''' loaded values.
    ''' </summary>
    Private Sub ReCalc()

        With dgvDetail

            For i As Integer = 0 To .RowCount - 1

                AmtCalc("InvQty", i)

            Next

        End With
    End Sub

    ''' <summary>
    ''' Has no checks yet and returns True whatever the form holds.
    ''' </summary>
    Private Function PlanCheck() As Boolean
        Dim Result As Boolean = True

        Return Result
    End Function

#End Region

#Region "Get Info"

    Private Sub btnSOID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        Dim frm As New JS_frmBarcodeRead
        With frm
            .TransID = "SO"
            ' The grid is rebound before ReCalc, so the loop walks the newly loaded rows.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                SOInfo(.EntryID)
                _Detail.DataSO(.EntryID)
                dgvDetail.DataSource = _Detail.DataList
                ReCalc()
            End If

        End With
    End Sub

    ''' <summary>
    ''' Only the first returned row is used. With no rows the header fields keep their old text.
    ''' Consignee copies txtObjectName as it stands once cmbObjectID has been set. A null
    ''' PaymentName becomes "".
    ''' </summary>
    Private Sub SOInfo(ByVal _SOID As String)

        Dim result As New System.Data.DataTable
        Dim spName As String = "SI_spPackingList_Info"
        Dim prs() As String = {"@TransID", "@EntryID"}
        Dim drs() As Object = {"SO", _SOID}

        result = Libs.Data.JS_fReturnDataTable(spName, prs, drs, True)

        If result.Rows.Count > 0 Then
            With result.Rows(0)
                txtMemoVN.Text = .Item("MemoVN")
                cmbObjectID.Text = .Item("ObjectID")
                txtConsignee.Text = txtObjectName.Text
                txtPayment.Text = Libs.Funs.JS_fIsNull(.Item("PaymentName"), "")
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same flow as btnSOID_Click, with TransID "SI" and the SI loaders.
    ''' </summary>
    Private Sub btnSIID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSIID.Click
        Dim frm As New JS_frmBarcodeRead
        With frm
            .TransID = "SI"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                SIInfo(.EntryID)
                _Detail.DataSI(.EntryID)
                dgvDetail.DataSource = _Detail.DataList
                ReCalc()
            End If

        End With
    End Sub

    ''' <summary>
    ''' Same as SOInfo, but queries the procedure with TransID "SI".
    ''' </summary>
    Private Sub SIInfo(ByVal _SIID As String)

        Dim result As New System.Data.DataTable
        Dim spName As String = "SI_spPackingList_Info"
        Dim prs() As String = {"@TransID", "@EntryID"}
        Dim drs() As Object = {"SI", _SIID}

        result = Libs.Data.JS_fReturnDataTable(spName, prs, drs, True)

        If result.Rows.Count > 0 Then
            With result.Rows(0)
                txtMemoVN.Text = .Item("MemoVN")
                cmbObjectID.Text = .Item("ObjectID")
                txtConsignee.Text = txtObjectName.Text
                txtPayment.Text = Libs.Funs.JS_fIsNull(.Item("PaymentName"), "")
            End With
        End If

    End Sub

#End Region

End Class
