' Saves the rows of the dgvI grid (_dtI) through a stored procedure, assigns document IDs, appends
' new lines to _dtE and _dtI, and recalculates quantities and costs when a grid cell changes. _dtE
' rows are created with IsImport 0 and _dtI rows with IsImport 1, and each row gets the next
' OffsetID in its own table. Editing a quantity cell runs QtyCalcE or QtyCalcI, which then calls
' AmtCalcE or AmtCalcI with "InvCost"; AmtCalcE hands on to UnitCalcE. Status, TransID, RowID and
' _Trans are form state shared with the rest of the partial class.
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Math
'------------------------------------------
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common.AP
Imports Cyvotor.CZ
Imports Cyvotor.ALL

Partial Public Class IV_frmCombine
    Inherits Cyvotor.Libs.JS_Form

#Region "Khai báo biến"
#End Region


#Region "Chức năng lưu"
    ''' <summary>
    ''' Returns True once the adapter update finishes without an exception, including when there was
    ''' nothing to send; any exception is shown to the user and returns False.
    ''' </summary>
    Private Function SaveI() As Boolean
        Dim _rEff As Boolean = False
        Dim _SqlCmd As New SqlClient.SqlCommand
        Dim _Cnn As New SqlClient.SqlConnection(Common.AP_Code.CNN)

        Dim _SqlCmdDel As New SqlClient.SqlCommand
        Dim _dtAdapter As New SqlClient.SqlDataAdapter
        Try
            ' Must run before the loop so the cell still being edited reaches its row before iRow
            ' is numbered and GetChanges collects the rows.
            dgvI.CommitEdit(DataGridViewDataErrorContexts.Commit)                 'Đưa dữ liệu ở lưới vào datatable

            ' Every non-deleted row gets iRow = its index + 1, counting deleted rows, so with
            ' three rows where the second is deleted the remaining rows get iRow 1 and 3.
            For i As Integer = 0 To _dtI.Rows.Count - 1
                ' Deleted rows are skipped because their field values can't be read or set, and
                ' GetChanges below leaves them out, so nothing here removes them from the
                ' database.
                If _dtI.Rows(i).RowState = DataRowState.Deleted Then
                    'Nothing
                ElseIf _dtI.Rows(i).RowState = DataRowState.Unchanged Then
                    ' Unchanged rows, such as rows already committed by AcceptChanges in
                    ' DataAddRowI, are forced back to Added so that they are sent too; SetAdded is
                    ' valid only on Unchanged rows, which is why this branch is separate.
                    _dtI.Rows(i).SetAdded()
                    _dtI.Rows(i).Item("iRow") = i + 1
                    _dtI.Rows(i).EndEdit()
                Else
                    _dtI.Rows(i).Item("iRow") = i + 1
                    _dtI.Rows(i).EndEdit()
                End If
            Next

            'Bắt đầu Lưu dữ liệu vào hệ thống
            If _Cnn.State <> ConnectionState.Open Then _Cnn.Open()

            With _SqlCmd
                'Khai báo chuỗi kết nối
                _dtAdapter.InsertCommand = _SqlCmd
                With _dtAdapter.InsertCommand
                    .Connection = _Cnn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    'Stored Proceduce
                    .CommandText = "IV_spCombineDetailTmp_Save"

                    'Khai báo các tham số cho Insert Command

                    .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                    .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                    .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                    .Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")
                    .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                    .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                    .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                    .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                    .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                    .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")
                    .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 30, "InvAcctID")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.Add("@OffsetID", SqlDbType.Int, 250, "OffsetID")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                    .Parameters.AddWithValue("@IsImport", 1)
                    ' RowID, the form's value, is sent as @SessionID on every row and ties the
                    ' saved lines to this document.
                    .Parameters.AddWithValue("@SessionID", RowID)
                End With

                'Command Update
                _dtAdapter.UpdateCommand = _dtAdapter.InsertCommand


                ' GetChanges returns Nothing when no row is Added or Modified; the Update call is
                ' then skipped and the result is still True.
                Dim _dtChange As DataTable = _dtI.GetChanges(DataRowState.Added Or DataRowState.Modified)

                If Not _dtChange Is Nothing Then
                    ' Update works on the copy from GetChanges, so the rows in _dtI itself keep
                    ' their Added or Modified state afterwards.
                    _dtAdapter.Update(_dtChange)                                  'Thực hiện lưu ở đây
                End If

                _rEff = True
            End With

        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on failure, so the connection is released either way.
            _Cnn.Dispose()
        End Try
        Return _rEff
    End Function
#End Region

#Region "Chức năng quản lý ID"

#Region "Chưc năng nhập Auto ID"
    ''' <summary>
    ''' In View status the ID-change dialog gets the current document ID as both old and new value
    ''' and writes EntryID2 back only on OK; in other statuses it asks AutoID for a new ID and
    ''' ignores its result.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = JS_eStatus.View Then
            Dim FrmIDChange As New JS_frmEntryIDChange
            With FrmIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = Me.lblMRowID.Text
                .EntryID1 = CStr(txtDocumentID.Text)
                .EntryID2 = CStr(txtDocumentID.Text)
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    txtDocumentID.Text = .EntryID2
                End If
            End With
        Else
            AutoID()
        End If
    End Sub

    ''' <summary>
    ''' When _Trans.IsAuto is False, only checks the typed ID and returns False when JS_fErrorPro
    ''' returns True; when it is True, Edit status keeps the current ID and other statuses build one
    ''' from branch, iData, transaction, object and date.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim _rEff As Boolean = True
        If _Trans.IsAuto = False Then
            If JS_fErrorPro(txtDocumentID, Status, "") = True Then
                Return False
            Else
                Return True
            End If
        Else
            If Status = JS_eStatus.Edit Then Return True
            Dim Automatic As New JS_Automatic
            With Automatic
                .BranchID = cmbBranchID.Text
                ' CByte rounds the spinner value to the nearest whole number (halves to even) and
                ' throws if the result is outside 0 to 255.
                .iData = CByte(nudiData.Value)
                .TransID = TransID
                .ObjectID = cmbObjectID.Text
                .TransDate = cldDocumentDate.Value
                If .CreateID = True Then
                    txtDocumentID.Text = .DocumentID
                    txtDocumentID.Tag = .AutomaticText
                Else
                    txtDocumentID.Text = ""
                    txtDocumentID.Tag = ""
                    _rEff = False
                End If
            End With
            Return _rEff
        End If
    End Function
#End Region

#End Region


#Region "Chức năng thêm mới 1 dòng"
    ''' <summary>
    ''' AcceptChanges runs first, which drops deleted rows, so Rows.Count - 2 below points at the
    ''' last live row before the new one.
    ''' </summary>
    Private Sub DataAddRowE()
        _dtE.AcceptChanges()
        JS_sDataAddRow(_dtE)
        ' The last row after JS_sDataAddRow is taken to be the new one; its store comes from the
        ' StoreID1 column of the selected profile.
        With _dtE.Rows(_dtE.Rows.Count - 1)
            .Item("IsImport") = 0
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
            If _dtE.Rows.Count > 1 Then
                ' OffsetID is the previous row's value plus one, not the table maximum; if the
                ' last row has OffsetID 4 the new row gets 5, and the first row gets 1.
                .Item("OffsetID") = _dtE.Rows(_dtE.Rows.Count - 2).Item("OffsetID") + 1
            Else
                .Item("OffsetID") = 1
            End If

        End With
    End Sub

    ''' <summary>
    ''' Same as DataAddRowE for _dtI, but with IsImport 1 and the StoreID2 column of the profile.
    ''' </summary>
    Private Sub DataAddRowI()
        _dtI.AcceptChanges()
        JS_sDataAddRow(_dtI)
        With _dtI.Rows(_dtI.Rows.Count - 1)
            .Item("IsImport") = 1
            .Item("StoreID") = cmbProfileID.ColValue("StoreID2")
            If _dtI.Rows.Count > 1 Then
                .Item("OffsetID") = _dtI.Rows(_dtI.Rows.Count - 2).Item("OffsetID") + 1
            Else
                .Item("OffsetID") = 1
            End If

        End With
    End Sub
#End Region

#Region "Tính toán số lượng"
    ''' <summary>
    ''' Keeps VolQty = InvQty * Factor on row _iRow of dgvE after the edited column _ColName
    ''' changes, then recalculates the cost columns.
    ''' </summary>
    Private Sub QtyCalcE(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvE
            ' Rows with IsDimension set never look up the factor; a Factor edit is recalculated as
            ' if VolQty had been edited.
            If CBool(.Item("IsDimension", _iRow).Value) Then
                Select Case _ColName
                    Case "Factor"
                        QtyCalcE("VolQty", _iRow)
                    Case "InvQty"
                        ' Example: InvQty 3 and Factor 12 give VolQty = JS_fQtyRound(VolUMID, 36).
                        .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                    Case "VolQty"
                        If IsSameUME(_iRow) = True Then
                            'Nếu quy cách giống nhau tính theo quy cách chứng
                            .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                            .Item("Factor", _iRow).Value = 1
                        Else
                            ' A zero Factor sets InvQty to 0 instead of dividing.
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        End If
                End Select
            Else
                ' Unless IsFixedFactor is 1, Factor is reloaded from JS_fUMFactor when InvQty was
                ' edited or is still 0, before VolQty or InvQty is derived from it.
                If (_ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0) AndAlso JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 0 Then
                    .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1D)
                End If

                Select Case _ColName
                    Case "InvQty", "Factor"
                        .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                    Case "VolQty"
                        If IsSameUME(_iRow) = True Then
                            'Nếu quy cách giống nhau tính theo quy cách chứng
                            .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                            .Item("Factor", _iRow).Value = 1
                        Else
                            ' With a fixed factor, Factor always wins and InvQty = VolQty /
                            ' Factor, or 0 when Factor is 0.
                            If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                                If .Item("Factor", _iRow).Value = 0 Then
                                    .Item("InvQty", _iRow).Value = 0
                                Else
                                    .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                                End If
                            Else
                                ' Without a fixed factor, InvQty is derived only while it is 0;
                                ' otherwise InvQty stays and Factor is recalculated, so VolQty 30
                                ' with InvQty 2 gives Factor 15.
                                If .Item("InvQty", _iRow).Value = 0 Then
                                    .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                                Else
                                    .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                                End If
                            End If
                        End If
                End Select
            End If
        End With
        ' Runs for every column and both branches: CostAmt becomes InvQty * InvCost, so the
        ' inventory unit cost is kept and VolCost follows the new quantities.
        AmtCalcE("InvCost", _iRow)
    End Sub
    ''' <summary>
    ''' _ColName names the unit cost that was set; the other unit cost is derived from CostAmt, and
    ''' a zero divisor makes it 0.
    ''' </summary>
    Private Sub UnitCalcE(ByVal _ColName As String, ByVal _iRow As Integer)
        Dim _GrdStock As JS_GridX = dgvE
        Select Case _ColName
            Case "InvCost"
                If _GrdStock.Item("VolQty", _iRow).Value <> 0 Then
                    ' Example: CostAmt 360 and VolQty 36 give VolCost 10.
                    _GrdStock.Item("VolCost", _iRow).Value = _GrdStock.Item("CostAmt", _iRow).Value / _GrdStock.Item("VolQty", _iRow).Value
                Else
                    _GrdStock.Item("VolCost", _iRow).Value = 0
                End If
            Case "VolCost"
                If _GrdStock.Item("InvQty", _iRow).Value <> 0 Then
                    _GrdStock.Item("InvCost", _iRow).Value = _GrdStock.Item("CostAmt", _iRow).Value / _GrdStock.Item("InvQty", _iRow).Value
                Else
                    _GrdStock.Item("InvCost", _iRow).Value = 0
                End If
            ' After a total change both unit costs are derived from CostAmt.
            Case "CostAmt"
                UnitCalcE("InvCost", _iRow)
                UnitCalcE("VolCost", _iRow)
        End Select
    End Sub

    ''' <summary>
    ''' Sets CostAmt from the quantity and the unit cost named by _ColName, then lets UnitCalcE
    ''' derive the other unit cost; InvQty 3 at InvCost 120 gives CostAmt 360 and, with VolQty 36,
    ''' VolCost 10.
    ''' </summary>
    Private Sub AmtCalcE(ByVal _ColName As String, ByVal _iRow As Integer)
        Dim _GrdOrders As JS_GridX = dgvE
        Select Case _ColName
            Case "InvCost"
                _GrdOrders.Item("CostAmt", _iRow).Value = _GrdOrders.Item("InvQty", _iRow).Value * _GrdOrders.Item("InvCost", _iRow).Value
                UnitCalcE("InvCost", _iRow)
            Case "VolCost"
                _GrdOrders.Item("CostAmt", _iRow).Value = _GrdOrders.Item("VolQty", _iRow).Value * _GrdOrders.Item("VolCost", _iRow).Value
                UnitCalcE("VolCost", _iRow)
            Case "CostAmt"
                UnitCalcE("CostAmt", _iRow)
        End Select
    End Sub

    ''' <summary>
    ''' Same rules as QtyCalcE on dgvI, using IsSameUMI for the same-unit test and ending with
    ''' AmtCalcI("InvCost").
    ''' </summary>
    Private Sub QtyCalcI(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvI
            If CBool(.Item("IsDimension", _iRow).Value) Then
                Select Case _ColName
                    Case "Factor"
                        QtyCalcI("VolQty", _iRow)
                    Case "InvQty"
                        .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                    Case "VolQty"
                        If IsSameUMI(_iRow) = True Then
                            'Nếu quy cách giống nhau tính theo quy cách chứng
                            .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                            .Item("Factor", _iRow).Value = 1
                        Else
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        End If
                End Select
            Else
                ' As in QtyCalcE, the factor lookup is skipped whenever IsFixedFactor is 1.
                If (_ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0) AndAlso JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 0 Then
                    .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1D)
                End If

                Select Case _ColName
                    Case "InvQty", "Factor"
                        .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                    Case "VolQty"
                        If IsSameUMI(_iRow) = True Then
                            'Nếu quy cách giống nhau tính theo quy cách chứng
                            .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                            .Item("Factor", _iRow).Value = 1
                        Else
                            If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                                If .Item("Factor", _iRow).Value = 0 Then
                                    .Item("InvQty", _iRow).Value = 0
                                Else
                                    .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                                End If
                            Else
                                ' Recalculates Factor from VolQty / InvQty only when InvQty is
                                ' already non-zero, as in QtyCalcE.
                                If .Item("InvQty", _iRow).Value = 0 Then
                                    .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                                Else
                                    .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                                End If
                            End If
                        End If
                End Select
            End If
        End With
        AmtCalcI("InvCost", _iRow)
    End Sub
    ''' <summary>
    ''' Mirrors UnitCalcE on dgvI: the unit cost named by _ColName is kept and the other is CostAmt
    ''' divided by its quantity, or 0 when that quantity is 0.
    ''' </summary>
    Private Sub UnitCalcI(ByVal _ColName As String, ByVal _iRow As Integer)
        Dim _GrdStock As JS_GridX = dgvI
        Select Case _ColName
            Case "InvCost"
                If _GrdStock.Item("VolQty", _iRow).Value <> 0 Then
                    _GrdStock.Item("VolCost", _iRow).Value = _GrdStock.Item("CostAmt", _iRow).Value / _GrdStock.Item("VolQty", _iRow).Value
                Else
                    _GrdStock.Item("VolCost", _iRow).Value = 0
                End If
            Case "VolCost"
                If _GrdStock.Item("InvQty", _iRow).Value <> 0 Then
                    _GrdStock.Item("InvCost", _iRow).Value = _GrdStock.Item("CostAmt", _iRow).Value / _GrdStock.Item("InvQty", _iRow).Value
                Else
                    _GrdStock.Item("InvCost", _iRow).Value = 0
                End If
            ' A CostAmt change derives both unit costs, VolCost first and then InvCost.
            Case "CostAmt"
                UnitCalcI("InvCost", _iRow)
                UnitCalcI("VolCost", _iRow)
        End Select
    End Sub
#End Region

End Class
