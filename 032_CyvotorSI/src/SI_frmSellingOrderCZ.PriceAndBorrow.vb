' Partial form class that handles per-row price and discount lookup, saving borrow details,
' registering length/width pairs as dimension colors, and keeping parent and child detail rows in
' step. SellPrice writes a row's unit price and always ends by calling SellDisc, which writes the
' discount percent. Both set the shared _IsCalculating flag around their writes and then restore
' it. Borrow and SaveColorID each open their own connection and transaction around one stored
' procedure. Child rows in _dtD point to their parent through PRowID, which equals the parent's
' RowID, and PRowDel, ColorIDChanged and PItemID all follow that link.
Partial Public Class SI_frmSellingOrderCZ
    Inherits Libs.JS_Form
#Region "Private variable"
#End Region
#Region "Controls"
#End Region
#Region "Price"
    ''' <summary>
    ''' The price lookup runs only when the price matrix is on and the row's SQID is empty; a null
    ''' SQID counts as empty. SellDisc runs in every case and applies its own checks.
    ''' </summary>
    Private Sub SellPrice(ByVal _iRow As Integer)
        If _SI.IsPriceMatrixSO Then
            If Libs.Funs.JS_fIsNull(dgvDetail("SQID", _iRow).Value, "").Equals("") Then
                Dim Price As New SellPrice
                With Price
                    .OrglID = cmbOrglID.Text
                    .ObjectID = cmbCusObjectID.Text
                    .BranchID = cmbBranchID.Text
                    .SellDate = cldDocumentDate.Value
                End With
                With dgvDetail
                    ' This is the ItemID of the parent row found through PRowID, or an empty
                    ' string when no parent row with iItem above zero matches.
                    Price.PItemID = PItemID(.Rows(_iRow).Cells("PRowID").Value)
                    Price.ItemID = .Rows(_iRow).Cells("ItemID").Value
                    Price.ColorID = .Rows(_iRow).Cells("ColorID").Value
                    Price.ItemSize = 0
                    Price.InvQty = .Rows(_iRow).Cells("InvQty").Value
                    Price.Load()
                    ' The caller's flag value is saved and put back after the write and the
                    ' AmtCalc call, so a nested call cannot clear a flag its caller had set.
                    Dim _WasCalculating As Boolean = _IsCalculating
                    _IsCalculating = True
                    ' Only one unit cell is written: VolUnit when Price reports a volume price,
                    ' otherwise InvUnit. AmtCalc is given the name of the cell that was written.
                    If (Price.IsVolPrice) Then
                        .Rows(_iRow).Cells("VolUnit").Value = Price.VolUnit
                        AmtCalc("VolUnit", _iRow)
                    Else
                        .Rows(_iRow).Cells("InvUnit").Value = Price.InvUnit
                        AmtCalc("InvUnit", _iRow)
                    End If
                    _IsCalculating = _WasCalculating
                End With
            End If
        End If
        SellDisc(_iRow)
    End Sub
    ''' <summary>
    ''' This follows the same gate as SellPrice but uses the discount-matrix flag. Rows with a
    ''' non-empty SQID are left unchanged.
    ''' </summary>
    Private Sub SellDisc(ByVal _iRow As Integer)
        If Not _SI.IsDiscMatrixSO Then Exit Sub
        If Not Libs.Funs.JS_fIsNull(dgvDetail("SQID", _iRow).Value, "").Equals("") Then Exit Sub
        Dim Disc As New SellDisc
        With Disc
            .ObjectID = cmbCusObjectID.Text
            .BranchID = cmbBranchID.Text
            .SellDate = cldDocumentDate.Value
        End With
        With dgvDetail
            Disc.ItemID = .Rows(_iRow).Cells("ItemID").Value
            Disc.ColorID = .Rows(_iRow).Cells("ColorID").Value
            Disc.ItemSize = 0
            Disc.InvQty = .Rows(_iRow).Cells("InvQty").Value
            Disc.Load()
            Dim _WasCalculating As Boolean = _IsCalculating
            _IsCalculating = True
            ' The looked-up percent overwrites whatever discount the row held, and DiscCalc then
            ' recalculates from it.
            .Rows(_iRow).Cells("DiscPercent").Value = Disc.DiscPer
            DiscCalc("DiscPercent", _iRow)
            _IsCalculating = _WasCalculating
        End With
    End Sub
#End Region
#Region "Private Sub"
    Private Sub JS_GridBar1_AftClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_GridBar1.AftAddClick, JS_GridBar1.AftRemoveClick
        LockCell()
    End Sub
    ''' <summary>
    ''' Returns True only after the commit succeeds. Any exception rolls back, shows the message and
    ''' returns False. A CommandTimeout of 0 lets the procedure run without a time limit.
    ''' </summary>
    Private Function Borrow() As Boolean
        Borrow = False
        Dim Cmd As New SqlClient.SqlCommand
        Dim CnS As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Dim st As SqlClient.SqlTransaction = Nothing

        Try
            CnS.Open()
            st = CnS.BeginTransaction("A")
            With Cmd
                .Connection = CnS
                .CommandTimeout = 0
                .Transaction = st
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSellingOrder_Borrow"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@IsBorrow", chkIsBorrow.Checked)
                .Parameters.AddWithValue("@BorrowID", cmbBorrowID.Text)
                .Parameters.AddWithValue("@BorrowAmt", nudBorrowAmt.Value)
                .Parameters.AddWithValue("@BorrowDate", cldBorrowDate.Value)
                .Parameters.AddWithValue("@BorrowDue", cldBorrowDue.Value)
                .Parameters.AddWithValue("@BorrowNotes", txtBorrowNotes.Text)
                .ExecuteNonQuery()
            End With
            st.Commit()
            ' Pending binding-source edits are ended only once the database save has been
            ' committed.
            bds.EndEdit()
            Borrow = True
        Catch ex As Exception
            ' The rollback is wrapped in its own Try because st is still Nothing if Open or
            ' BeginTransaction failed. Its own error is ignored so that the original message is
            ' the one shown.
            Try
                st.Rollback()
            Catch ex1 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CnS.Close() : CnS.Dispose() : Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Passing True enables the borrow fields and Save and disables Edit; passing False reverses
    ''' all of these.
    ''' </summary>
    Private Sub BorrowLock(ByVal _IsLock As Boolean)
        chkIsBorrow.Enabled = _IsLock
        cmbBorrowID.Enabled = _IsLock
        nudBorrowAmt.Enabled = _IsLock
        cldBorrowDate.Enabled = _IsLock
        cldBorrowDue.Enabled = _IsLock
        txtBorrowNotes.Enabled = _IsLock
        btnEdit.Enabled = Not _IsLock
        btnSave.Enabled = _IsLock
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        BorrowLock(True)
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' If saving fails, the fields stay editable so the user can correct them and save again.
        If Borrow() Then BorrowLock(False)
    End Sub
    ''' <summary>
    ''' Grouping by Length and Width sends each distinct pair to SaveColorID once, and pairs with a
    ''' zero or negative side are skipped. One failed pair sets the result to False but the loop
    ''' still continues with the rest. A null Length or Width throws inside Field(Of Decimal), which
    ''' is caught here and also returns False.
    ''' </summary>
    Private Function SaveColor() As Boolean
        SaveColor = True
        Try
            Dim dtN = From row In _dtD
                      Let Length = row.Field(Of Decimal)("Length")
                      Let Width = row.Field(Of Decimal)("Width")
                      Group row By Length, Width Into Count()
                      Select Length, Width, iCount = Count
            Dim dtColor = From row In dtN _
            Where row.Length > 0 AndAlso row.Width > 0
            For i As Integer = 0 To dtColor.Count - 1
                If Not SaveColorID(dtColor(i).Length, dtColor(i).Width) Then SaveColor = False
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
            SaveColor = False
        End Try
    End Function
    Private Function SaveColorID(ByVal _Length As Decimal, ByVal _Width As Decimal) As Boolean
        SaveColorID = False
        Dim Cmd As New SqlClient.SqlCommand
        Dim Cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Dim st As SqlClient.SqlTransaction = Nothing

        Try
            Cnn.Open()
            st = Cnn.BeginTransaction("A")
            ' CInt rounds half to even, so 1200.5 becomes 1200. For 1200 by 800, Acreage = 960000
            ' / 1000000 = 0.96 and Perimeter = 2000 * 2 / 1000 = 4.
            Dim ColorID As String = Libs.Funs.JS_fDimensionID(CInt(_Length), CInt(_Width))
            Dim ColorName As String = Libs.Funs.JS_fDimensionName(CInt(_Length), CInt(_Width))
            Dim Acreage As Decimal = _Length * _Width / 1000000
            Dim Perimeter As Decimal = (_Length + _Width) * 2 / 1000
            With Cmd
                .Connection = Cnn
                .CommandTimeout = 0
                .Transaction = st
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spItemColorList_Save"
                .Parameters.AddWithValue("@ColorID", ColorID)
                .Parameters.AddWithValue("@ColorName", ColorName)
                .Parameters.AddWithValue("@Length", _Length)
                .Parameters.AddWithValue("@Width", _Width)
                .Parameters.AddWithValue("@Acreage", Acreage)
                .Parameters.AddWithValue("@Perimeter", Perimeter)
                .Parameters.AddWithValue("@IsDimension", 1)
                .Parameters.AddWithValue("@IsLocked", 0)
                .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)
                .ExecuteNonQuery()
            End With
            st.Commit()
            SaveColorID = True
        Catch ex As Exception
            Try
                st.Rollback()
            Catch ex1 As Exception

            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close() : Cnn.Dispose() : Cmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' This handler reads the form-level _RowID and _iItem rather than e.Row, so those fields must
    ''' already describe the deleted row when the event fires.
    ''' </summary>
    Private Sub dgvDetail_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvDetail.UserDeletedRow
        PRowDel(_RowID, _iItem)
    End Sub
    ''' <summary>
    ''' Only parent rows (_iItem not 0) have children to remove. The first AcceptChanges commits
    ''' pending edits. Matching rows are collected before any are deleted so that _dtD.Rows is not
    ''' changed while it is being enumerated. The last AcceptChanges removes the deleted rows from
    ''' the table.
    ''' </summary>
    Private Sub PRowDel(ByVal _RowID As String, ByVal _iItem As Byte)
        If _iItem = 0 Then Exit Sub
        _dtD.AcceptChanges()
        Dim dtR As New List(Of DataRow)
        For Each d As DataRow In _dtD.Rows
            If d("PRowID").Equals(_RowID) Then dtR.Add(d)
        Next
        For Each d As DataRow In dtR
            d.Delete()
        Next
        _dtD.AcceptChanges()
    End Sub
    Private Sub ColorIDChanged(ByVal _iRow As Integer)
        ' Nothing is propagated while Status is 1 or lower.
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' Only a parent row (iItem not 0) pushes its Length and Width down to every other row
            ' whose PRowID equals its RowID.
            If .Rows(_iRow).Cells("iItem").Value = 0 Then Exit Sub
            Dim RowID As String = .Rows(_iRow).Cells("RowID").Value
            Dim PLength As Decimal = .Rows(_iRow).Cells("Length").Value
            Dim PWidth As Decimal = .Rows(_iRow).Cells("Width").Value
            For i As Integer = 0 To .RowCount - 1
                If i = _iRow Then Continue For
                If .Rows(i).Cells("PRowID").Value.Equals(RowID) Then
                    .Rows(i).Cells("Length").Value = PLength
                    .Rows(i).Cells("Width").Value = PWidth
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Returns the ItemID of the first row that has iItem above zero and a RowID equal to _PRowID;
    ''' a null RowID counts as an empty string. Returns an empty string when no row matches.
    ''' </summary>
    Private Function PItemID(ByVal _PRowID As String) As String
        Dim dt = From row In _dtD
                  Where row.Field(Of Byte)("iItem") > 0 AndAlso
                  Libs.Funs.JS_fIsNull(row.Field(Of Object)("RowID"), "").Equals(_PRowID)
                  Select row
        PItemID = ""
        If dt.Count > 0 Then PItemID = dt(0)("ItemID")
    End Function
#End Region
End Class
