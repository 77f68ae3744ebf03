' Saves a fixed-asset purchase voucher, handles its Undo, Print and status-change actions, assigns
' document numbers and recalculates the amounts on each detail grid line. Save sends every header
' control value to FA_spNewAsset_Save in one call inside a transaction. SaveDetail separately
' pushes the detail rows in _dtD to FA_spNewAssetDetailTmp_Save under a caller-supplied session
' ID, without a transaction. The StatusChanged handler rebuilds the _AP and _Trans objects that
' AutoID and DiscCalc read. The amount methods form a chain: AmtCalc may call UnitCalc, always
' hands on to DiscCalc, and DiscCalc hands on to ExciseCalc.
#Region " Imports "

Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports System.Data.SqlClient
Imports System.Windows.Forms

Imports Cyvotor.Libs.Constants
Imports Cyvotor.CZ.MenuCZ

Imports Cyvotor.ALL

Imports System.Collections.Generic


#End Region

Partial Public Class FA_frmNewAsset
    Inherits Cyvotor.Libs.JS_Form

#Region " Frm Code "


    ''' <summary>
    ''' Returns True only after the stored procedure ran and the transaction committed. On any
    ''' exception it rolls back, shows the message and returns False. The connection and command are
    ''' disposed in Finally on both paths.
    ''' </summary>
    Private Function Save() As Boolean
        Dim _Result As Boolean = False
        Dim _CMD As New SqlCommand ' Master Table
        ' Kiet noi du lieu
        Dim _CNN As New SqlConnection(AP_Code.CNN)
        ' Starts as Nothing so that, if Open fails, the Rollback in the Catch throws a
        ' NullReferenceException, which its own inner Try swallows.
        Dim _Tran As SqlTransaction = Nothing
#Region " Try "
        Try
            _CNN.Open()
            ' Kiet noi
            _Tran = _CNN.BeginTransaction("A")
#Region " Command + Parameter "
            With _CMD
                ' A CommandTimeout of 0 makes ADO.NET wait without limit, so a slow procedure
                ' never times out from the client side.
                .Connection = _CNN : .CommandTimeout = 0
                .Transaction = _Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_spNewAsset_Save"
                ' MRowID, DocumentID, DocumentDate, DebtDate, MemoVN, MemoEG
                ' OrglID, OrglRate, ObjectID, InvObjectID, BuymanID, PaymentID, ContractID, DebtAcctID
                ' VATAcctID, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@DebtDate", cldDebtDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbVenObjectID.Text)
                .Parameters.AddWithValue("@InvObjectID", cmbInvObjectID.Text)
                .Parameters.AddWithValue("@BuymanID", cmbBuymanID.Text)
                .Parameters.AddWithValue("@PaymentID", cmbPaymentID.Text)
                .Parameters.AddWithValue("@ContractID", cmbContractID.Text)
                .Parameters.AddWithValue("@DebtAcctID", cmbDebtAcctID.Text)
                .Parameters.AddWithValue("@VATAcctID", cmbVATAcctID.Text)
                .Parameters.AddWithValue("@TAXImpAcctID", cmbTAXImpAcctID.Text)
                .Parameters.AddWithValue("@VATImpAcctID", cmbVATImpAcctID.Text)
                .Parameters.AddWithValue("@ExciseAcctID", cmbExciseAcctID.Text)
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@CostID", cmbCostID.Text)
                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)

                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)

                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@InvForm", txtInvForm.Text)
                .Parameters.AddWithValue("@InvCode", txtInvCode.Text)
                .Parameters.AddWithValue("@InvSeri", txtInvSeri.Text)
                ' The invoice number is not read from a text box; JS_fInvNo computes it from the
                ' invoice value control.
                .Parameters.AddWithValue("@InvNo", JS_fInvNo(nudInvValue.Value))
                .Parameters.AddWithValue("@InvValue", nudInvValue.Value)
                .Parameters.AddWithValue("@InvDate", cldInvDate.Value)
                .Parameters.AddWithValue("@InvName", txtInvName.Text)
                .Parameters.AddWithValue("@InvAddress", txtInvAddress.Text)
                .Parameters.AddWithValue("@TaxCode", txtTaxCode.Text)
                .Parameters.AddWithValue("@InvBuyer", txtInvBuyer.Text)
                .Parameters.AddWithValue("@InvRemarks", txtInvRemarks.Text)
                .Parameters.AddWithValue("@InvMode", txtInvMode.Text)

                .Parameters.AddWithValue("@DevNationID", cmbDevNationID.Text)
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevTruck", txtDevTruck.Text)
                .Parameters.AddWithValue("@DevDriver", txtDevDriver.Text)
                ' For iData -new
                .Parameters.AddWithValue("@iData", cmbiData.ColValue(0))
                .Parameters.AddWithValue("@iApp", cmbiApp.ColValue(0))


                ' Always 0 from this form.
                .Parameters.AddWithValue("@IsPT", 0)
                .Parameters.AddWithValue("@IsNoneVAT", chkIsNoneVAT.Checked)
                .Parameters.AddWithValue("@IsImport", chkIsImport.Checked)

                ' Carries the Tag that AutoID stores on a successful automatic number, with "" as
                ' the fallback passed to JS_fIsNull.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))

                .Parameters.AddWithValue("@CreatorID", JS_UserID)

                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)

                .ExecuteNonQuery()
            End With
#End Region
            ' EndEdit on bds and setting _Result run only once the commit has succeeded.
            _Tran.Commit()
            bds.EndEdit()
            _Result = True
        Catch ex As Exception
            ' Rollback is wrapped because _Tran may be Nothing or already finished, and a second
            ' error here must not hide the first message.
            Try : _Tran.Rollback() : Catch ex1 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close() : _CNN.Dispose()
            _CMD.Dispose()
        End Try
#End Region

        Return _Result
    End Function

    ''' <summary>
    ''' Discards pending edits in the field _dt, then reloads the detail for the current MRowID and
    ''' locks editing, returning the form to its saved state.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()

        LoadDetail(lblMRowID.Text)

        LockEdit()

    End Sub

    ''' <summary>
    ''' Recreates _AP and _Trans on every status change, so setup and transaction settings are
    ''' re-read. btnID is enabled by CanEdit when Status is 1, always when Status is 2, and disabled
    ''' otherwise.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup()
        _Trans = New JS_Trans(TransID)

        ' For Status 2 or above the second tab is shown. If the currency equals the base currency,
        ' the rate is forced to 1 and locked; any other currency leaves the rate editable.
        If Status > 1 Then
            SuperTabControl1.SelectedTabIndex = 1

            ' String.Compare here is case-sensitive, so a currency code that differs from BaseID
            ' only in letter case counts as foreign.
            If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If
        dgvList.Enabled = Me.CloseButton

        ' Hiển thị tính năng thêm, xoá dòng của lưới chi tiết
        dgvDetail.AllowUserToAddRows = False

        ' Jac xac dinh cach dien, cho phep dien khi nao.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))

        ' The document ID box is locked when the transaction numbers automatically or when Status
        ' is 3.
        If _Trans.IsAuto Then
            txtDocumentID.Enabled = False
        End If
        If Status = 3 Then
            txtDocumentID.Enabled = False
        End If
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    ''' <summary>
    ''' Builds a document list under a fresh session ID, saves it, prints it through JS_MenuRun and
    ''' JS_PrintCZ, then deletes the list. The local _dt shadows the field _dt that Undo uses.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        ' Luu vao list cac dong can
        Dim _SessionID As String = JS_NewID()
        Dim _dt As New ALL.AP_DocumentList
        With _dt

            .SessionID = _SessionID
            ' Cac dong can in
            If SuperTabControl1.SelectedTabIndex = 1 Then
                'Nhung sua hien tai
                .RowAdd(lblMRowID.Text)
            Else
                ' Danh sach nhung dong check
                With dgvList
                    ' Walks the selected cells, not rows, and keeps only cells in the DocumentID
                    ' column. A row selected only through other columns is skipped, and each row
                    ' adds at most one MRowID. With nothing selected, an empty list is saved and
                    ' printed.
                    For r As Integer = 0 To dgvList.SelectedCells.Count - 1
                        If .Columns(.SelectedCells(r).ColumnIndex).Name.Equals("DocumentID") Then
                            _dt.RowAdd(CStr(.Item("MRowID", .SelectedCells(r).RowIndex).Value))
                        End If
                    Next
                End With
            End If
            ' luu
            .Save()
        End With

        Dim _MenuR As New JS_MenuRun
        With _MenuR
            .ModuleID = "FA"
            .MenuID = _PrintID
            ' MenuID comes from the parameter, but ReportID is always TransID; the only caller
            ' passes TransID, so both values match.
            .ReportID = TransID
            ' luu vao list cac dong can
            .SessionID = _dt.SessionID
            .EntryID = lblMRowID.Text
            .CanPrt = CanPrt
        End With
        JS_PrintCZ(_MenuR)

        _dt.Del()
    End Sub

#End Region

#Region " Detail "

    ''' <summary>
    ''' Sends every non-deleted detail row to the temp procedure with the given session ID. Deleted
    ''' rows are never sent, because GetChanges keeps only Added and Modified rows. Errors are shown
    ''' and yield False.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim _Result As Boolean = False
        Dim _CMD As New SqlCommand ' Master Table
        Dim _CMD1 As New SqlCommand ' Detail Table
        ' Kiet noi du lieu
        Dim _CNN As New SqlConnection(AP_Code.CNN)
        Dim _SqlAdapter As New SqlDataAdapter
#Region " Try "
        Try
#Region " SQL "

            ' Cap nhat iRow truoc khi ghi
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' iRow is the row's position in _dtD.Rows, counting deleted rows. For example, rows A,
            ' deleted B and C get iRow 0 and 2, leaving a gap where B sits.
            For r As Integer = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(r).RowState = DataRowState.Deleted Then
                Else
                    ' SetAdded is only valid on Unchanged rows, hence the check. It forces
                    ' untouched rows into GetChanges so the whole grid is written, while Modified
                    ' rows keep their state and go through the UpdateCommand.
                    If _dtD.Rows(r).RowState = DataRowState.Unchanged Then
                        _dtD.Rows(r).SetAdded()
                    End If
                    _dtD.Rows(r)("iRow") = r
                    _dtD.Rows(r).EndEdit()
                End If
            Next

            If _CNN.State <> ConnectionState.Open Then
                _CNN.Open()
            End If
            _SqlAdapter.InsertCommand = _CMD1
            With _SqlAdapter.InsertCommand
                .Connection = _CNN
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "FA_spNewAssetDetailTmp_Save"

                ' @Selected and @SessionID are fixed for every row; the other parameters take
                ' their per-row values from the _dtD column named as their source column.
                .Parameters.AddWithValue("@Selected", 1)
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")

                .Parameters.Add("@AssetID", SqlDbType.VarChar, 30, "AssetID")
                .Parameters.Add("@CardID", SqlDbType.VarChar, 50, "CardID")
                .Parameters.Add("@CardNo", SqlDbType.VarChar, 30, "CardNo")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                .Parameters.Add("@OrglAmtBefDisc", SqlDbType.Decimal, 20, "OrglAmtBefDisc")
                .Parameters.Add("@BaseAmtBefDisc", SqlDbType.Decimal, 20, "BaseAmtBefDisc")

                .Parameters.Add("@DiscPercent", SqlDbType.Decimal, 20, "DiscPercent")
                .Parameters.Add("@OrglAmtDisc", SqlDbType.Decimal, 20, "OrglAmtDisc")
                .Parameters.Add("@BaseAmtDisc", SqlDbType.Decimal, 20, "BaseAmtDisc")

                .Parameters.Add("@ExcisePercent", SqlDbType.Decimal, 20, "ExcisePercent")
                .Parameters.Add("@ExciseOrglAmt", SqlDbType.Decimal, 20, "ExciseOrglAmt")
                .Parameters.Add("@ExciseBaseAmt", SqlDbType.Decimal, 20, "ExciseBaseAmt")

                .Parameters.Add("@ImpTaxPercent", SqlDbType.Decimal, 20, "ImpTaxPercent")
                .Parameters.Add("@ImpTaxOrglAmt", SqlDbType.Decimal, 20, "ImpTaxOrglAmt")
                .Parameters.Add("@ImpTaxBaseAmt", SqlDbType.Decimal, 20, "ImpTaxBaseAmt")

                .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")

                .Parameters.Add("@OrglAmtBefVAT", SqlDbType.Decimal, 20, "OrglAmtBefVAT")
                .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                .Parameters.Add("@OrglAmtVAT", SqlDbType.Decimal, 20, "OrglAmtVAT")
                .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")

                .Parameters.Add("@FAAcctID", SqlDbType.VarChar, 30, "FAAcctID")
                .Parameters.Add("@DepAcctID", SqlDbType.VarChar, 30, "DepAcctID")
                .Parameters.Add("@ExpAcctID", SqlDbType.VarChar, 30, "ExpAcctID")
                .Parameters.Add("@FALife", SqlDbType.Int, 30, "FALife")
                .Parameters.Add("@UsedDate", SqlDbType.DateTime, 30, "UsedDate")

                .Parameters.Add("@StatusID", SqlDbType.VarChar, 30, "StatusID")
                .Parameters.Add("@DepartmentID", SqlDbType.VarChar, 30, "DepartmentID")
                .Parameters.Add("@UserID", SqlDbType.VarChar, 30, "UserID")

                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")

                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")

                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            ' The insert command also serves as the update command, so Added and Modified rows
            ' both reach the same procedure.
            _SqlAdapter.UpdateCommand = _SqlAdapter.InsertCommand
            ' GetChanges returns Nothing when no row qualifies, so Update is skipped. Update works
            ' on this copy, so _dtD itself keeps its Added and Modified states afterwards.
            Dim _Changes As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not _Changes Is Nothing Then
                _SqlAdapter.Update(_Changes)
            End If

#End Region
            _Result = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close() : _CNN.Dispose()
        End Try
#End Region

        Return _Result
    End Function

    ''' <summary>
    ''' In Status 1 it opens the ID-change dialog with the current ID in both fields and takes
    ''' EntryID2 on OK. Otherwise it runs AutoID and ignores its result.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            Dim _frm As New ALL.JS_frmEntryIDChange
            With _frm
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    txtDocumentID.Text = .EntryID2
                End If
            End With
        Else
            AutoID()
        End If
    End Sub

    ''' <summary>
    ''' JS_sDataAddRow is expected to append the new row at the end; that last row then gets its
    ''' CardID copied from its RowID, an empty CardNo and the document date as UsedDate.
    ''' </summary>
    Private Sub DataAddRow()
        JS_sDataAddRow(_dtD)

        With _dtD.Rows(_dtD.Rows.Count - 1)
            .Item("CardID") = .Item("RowID")
            .Item("CardNo") = ""
            .Item("UsedDate") = cldDocumentDate.Value
        End With

    End Sub


    Private Function AutoID() As Boolean
        If Not _Trans.IsAuto Then
            If JS_fErrorPro(txtDocumentID, Status, "") Then
                Return False
            Else
                Return True
            End If
        End If
        If Status = 3 Then Return True ' Xoa khong kiem tra

        If JS_fErrorPro(cmbVenObjectID, Status, "") Then Return False

        Dim _AutoID As New JS_Automatic
        With _AutoID
            .BranchID = cmbBranchID.Text
            .iData = cmbiData.Text
            .TransID = TransID
            .ObjectID = cmbVenObjectID.Text 'là phái mua hay bán
            .TransDate = cldDocumentDate.Value
            If .CreateID Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
            Else
                txtDocumentID.Text = "" : txtDocumentID.Tag = ""
                Return False
            End If
        End With
        Return True
    End Function

#Region " Cac ham tinh toan - Cac bien phu thuoc nhau lien quan Tai day "

    ''' <summary>
    ''' Reacts only to OrglAmtBefDisc. It sets unit price to amount divided by quantity, for example
    ''' 1,000 / 4 = 250. A zero quantity gives 0 instead of dividing.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "OrglAmtBefDisc"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvUnit", _iRow).Value = 0
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' A quantity or unit edit recomputes the amount, for example 4 × 250 = 1,000, while an amount
    ''' edit derives the unit back. Any column then refreshes the base amount through JS_fOrgl2Base
    ''' with the currency and rate.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvQty", "InvUnit"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value

                Case "OrglAmtBefDisc"
                    UnitCalc("OrglAmtBefDisc", _iRow)
            End Select
            .Item("BaseAmtBefDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, CType(.Item("OrglAmtBefDisc", _iRow).Value, Decimal), nudOrglRate.Value)

        End With

        ' Always passes DiscPercent, so after an amount change the percentage stays fixed and the
        ' discount amount is recomputed.
        DiscCalc("DiscPercent", _iRow)
    End Sub

    ''' <summary>
    ''' A percent edit gives an amount rounded to _AP.DecOrgl decimals, for example 5% of 1,000 =
    ''' 50. An amount edit gives an unrounded percent, for example 30 of 1,000 = 3. A zero
    ''' pre-discount amount gives 0%. The base discount is refreshed afterwards, and excise is then
    ''' recalculated from its percentage.
    ''' </summary>
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    .Item("OrglAmtDisc", _iRow).Value = Math.Round(CDec(((.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value) / 100)), _AP.DecOrgl)
                Case "OrglAmtDisc"
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("DiscPercent", _iRow).Value = (.Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value) * 100
                    Else
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
            End Select
            .Item("BaseAmtDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, CType(.Item("OrglAmtDisc", _iRow).Value, Decimal), nudOrglRate.Value)
        End With

        ExciseCalc("ExcisePercent", _iRow)
    End Sub

#End Region
    ' Xu ly cac cong thuc tinh toan.

#End Region


End Class
