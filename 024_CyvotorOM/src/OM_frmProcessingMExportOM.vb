' Runs a selection dialog for exporting materials against an order. The order list is filtered by
' ObjectID and OrderTransID, and moving to another order loads that order's F rows. Loading the M
' rows then spreads each F row's InvQtyRQ over its matching M rows through a ratio. The selected M
' rows are written under a fresh session ID before the dialog closes with OK. _dtList, _dtF and
' _dtM are the form's shared state, and txtMRowID, bound to the current order, ties the three
' grids together.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Control
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Cls
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboCache
Imports Cyvotor.Libs.ComboSQL
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
Imports System.Drawing
Public Class OM_frmProcessingMExportOM

#Region "Declare"
    Dim _dtList As New DataTable
    ''' <summary>
    ''' Each name gets its own new table, so _dtM is never Nothing when LoadDetailF clears its rows
    ''' before any M rows are loaded.
    ''' </summary>
    Dim _dtF, _dtM As New DataTable

    Dim bds As New BindingSource
    ''' <summary>
    ''' Guards the one-time Find and Bind on the first activation, because adding the same bindings
    ''' twice to a control property throws.
    ''' </summary>
    Dim _IsActivated As Boolean = False
#End Region

#Region "Properities"
    ''' <summary>TransID of the orders listed: OM processing orders, PM production orders.</summary>
    Public Property OrderTransID As String = "OM"
    Public Property ObjectID() As String
        Get
            Return txtObjectID.Text
        End Get
        Set(ByVal Value As String)
            txtObjectID.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Looks the order up by the MRowID shown in txtMRowID rather than by grid position, and
    ''' returns Nothing when the list is empty or no row matches.
    ''' </summary>
    Public ReadOnly Property RowSelected() As DataRow
        Get
            If _dtList.Rows.Count = 0 Then Return Nothing
            ' With no current cell, the first cell becomes current, which moves the binding
            ' position and so refreshes txtMRowID before the lookup.
            If dgvList.CurrentCell Is Nothing Then dgvList.CurrentCell = dgvList.Item(0, 0)
            Dim idx As Integer = JS_fFindInTable(_dtList, "MRowID", txtMRowID.Text)
            If idx < 0 Then Return Nothing
            Return _dtList.Rows(idx)
        End Get
    End Property
#End Region

#Region "Private Method"
    Private Sub Grid()
        Dim obj As JS_GridCol = New JS_GridCol("PM", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False

            .IsUsedID = True 'Cho phep cot GridColumnAdv
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' ObjectID and OrderTransID are read once here, during Load, so they must be set
            ' before the form is shown. Single quotes are doubled, so an ObjectID of O'K becomes
            ' 'O''K' inside the filter.
            .SQLException = "(P.iApp>1) AND (P.IsClosed=0) AND (P.iStatus<2) AND (P.ObjectID='" & Replace(ObjectID, "'", "''") & "') AND (P.TransID='" & Replace(OrderTransID, "'", "''") & "')"
        End With

    End Sub
    Private Sub GridF()
        Dim obj As JS_GridCol = New JS_GridCol("PMPFD", dgvF)
        With dgvF
            .AutoGenerateColumns = False
            .ReadOnly = False
            .IsViewUM = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreateCheck("Selected")
            .Columns("Selected").Visible = False
            .Columns("InvQtyRQ").Visible = True
            .Columns("InvQtyRQ").CellTemplate.Style.BackColor = Color.SteelBlue
            .Columns("InvQtyRQ").HeaderCell.Style.BackColor = Color.SteelBlue
        End With

    End Sub
    Private Sub GridDetail()
        Dim obj As JS_GridCol = New JS_GridCol("PMMED", dgvM)
        With dgvM
            .AutoGenerateColumns = False
            .ReadOnly = False
            .IsViewUM = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreateCheck("Selected")
            .Columns("InvQtyEX").Visible = True
            .Columns("InvQtyEX").CellTemplate.Style.BackColor = Color.SteelBlue
            .Columns("InvQtyEX").HeaderCell.Style.BackColor = Color.SteelBlue
        End With

    End Sub
    Private Sub Bind()
        txtMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        txtCreatorID.DataBindings.Add(New Binding("Text", bds, "CreatorID", True))
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Passes only the grid's search condition; _Where2 stays empty.
        Find(dgvList.SQLWhere)
    End Sub
    Private Sub Find(ByVal _Where1 As String, Optional ByVal _Where2 As String = "")
        Dim obj As New JS_Session
        With obj
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            ' If the session cannot be saved, the list keeps its previous contents.
            If Not .Save12 Then Exit Sub
        End With
        Dim Fields As String() = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim values As Object() = {RowID, _Where1, _Where2, JS_OutputName}
        ' _dtList is replaced, not refilled, so RowSelected and the bindings work against the new
        ' table only after bds is pointed at it.
        _dtList = JS_fReturnDataTable("PM_spProductionOrder_Find", Fields, values, True)
        bds.DataSource = _dtList
        dgvList.DataSource = bds
    End Sub
    Private Sub LoadDetailF(ByVal _MRowID As String)
        ' Any order change discards the previous F rows. btnM is enabled only when the order has F
        ' rows, and the old M rows are cleared so they cannot be saved against the new order.
        _dtF = JS_fReturnDataTable("PM_spProductionOrderF_Load", {"@MRowID", "@TransID"}, {_MRowID, ""}, True)
        dgvF.DataSource = _dtF
        If dgvF.RowCount > 0 Then
            btnM.Enabled = True
        Else
            btnM.Enabled = False
        End If
        _dtM.Rows.Clear()
    End Sub
    Private Sub LoadDetailM(ByVal _MRowID As String)
        ' Replaces _dtM, so any M edits made before a reload are lost.
        _dtM = JS_fReturnDataTable("PM_spProductionOrderM_Load", {"@MRowID", "@IsBal"}, {_MRowID, 1}, True)
        dgvM.DataSource = _dtM
        If dgvM.RowCount > 0 Then
            With dgvM
                For i As Integer = 0 To .RowCount - 1
                    ' Rows with a positive InvQtyRM start out selected. AcceptChanges then resets
                    ' the row states, so SaveDetail alone decides which rows count as added.
                    If .Item("InvQtyRM", i).Value > 0 Then .Item("Selected", i).Value = 1
                Next
            End With
            _dtM.AcceptChanges()
            chkSelectedM.Enabled = True
            ' Saving is allowed only when M rows exist, and Status follows the same test.
            JS_ActionBar1.EditEnable = True
            Status = 1
        Else
            chkSelectedM.Enabled = False
            JS_ActionBar1.EditEnable = False
            Status = 0
        End If
    End Sub
#End Region

#Region "Event"
    Private Sub Me_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If Not _IsActivated Then
            ' The list is loaded before Bind so the bindings attach to a bds that already holds
            ' the orders.
            dgvList.Find()
            Bind()
            _IsActivated = True
        End If
    End Sub
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        JS_sAPSystemList(cmbiStatus, "iPMStatus", "")
        CanEdit = True
        Status = 1
        Grid()
        GridF()
        GridDetail()
    End Sub
    Private Sub cmbiStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbiStatus.SelectedIndexChanged
        txtiStatusName.Text = cmbiStatus.ColValue(1)
    End Sub
    ''' <summary>
    ''' Fires whenever the bound current order changes, including the first fill of bds.
    ''' </summary>
    Private Sub txtMRowID_TextChanged(sender As Object, e As EventArgs) Handles txtMRowID.TextChanged
        LoadDetailF(txtMRowID.Text)
    End Sub
    Private Sub chkSelectedM_Click(sender As System.Object, e As System.EventArgs) Handles chkSelectedM.Click
        With dgvM
            For i As Integer = 0 To .RowCount - 1
                If .Item("InvQtyRM", i).Value > 0 Then
                    ' Rows without a positive InvQtyRM are always left unselected, whatever the
                    ' check box says.
                    .Item("Selected", i).Value = chkSelectedM.Checked
                Else
                    .Item("Selected", i).Value = False
                End If
            Next
        End With
        _dtM.AcceptChanges()
    End Sub
    Private Sub btnM_Click(sender As System.Object, e As System.EventArgs) Handles btnM.Click
        LoadDetailM(txtMRowID.Text)
        With dgvF
            For i As Integer = 0 To .RowCount - 1
                ' Recomputes every F row so the freshly loaded M rows reflect the InvQtyRQ values
                ' already typed.
                Calc(i)
            Next
        End With
    End Sub
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim bRes As Boolean = False
        Dim cmdSearch As New SqlCommand
        Dim cmdSQL As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim da As New SqlDataAdapter
        Dim tbl_Changed As DataTable
        With cmdSQL
            Try
                ' Pushes an in-progress cell edit into _dtM so the last change is not lost.
                dgvM.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' After AcceptChanges every row is Unchanged, so the loop below fully decides each
                ' row's state: selected rows become Added, the rest Modified.
                _dtM.AcceptChanges()
                'Duyệt gán trạng thái dòng
                For i As Integer = 0 To _dtM.Rows.Count - 1
                    ' A DBNull in Selected makes CBool throw; the Catch then shows the error and
                    ' the method returns False.
                    If CBool(_dtM.Rows(i)("Selected")) Then
                        _dtM.Rows(i).SetAdded()
                    Else
                        _dtM.Rows(i).SetModified()
                    End If
                    If _dtM.Rows(i).RowState = DataRowState.Deleted Then
                        'Do nothing
                    Else
                        _dtM.Rows(i).EndEdit()
                    End If
                Next
                'Mở kết nối CSDL
                If cnn.State <> ConnectionState.Open Then cnn.Open()
                da.InsertCommand = cmdSQL
                With da.InsertCommand
                    .Connection = cnn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "PM_spProductionOrderMTmp_Save"
                    ' The parameters take their values from the columns of each row; @InvQty is
                    ' fed from InvQtyEX, not from the row's InvQty.
                    .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                    .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                    .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                    .Parameters.Add("@MItemID", SqlDbType.VarChar, 30, "MItemID")
                    .Parameters.Add("@MColorID", SqlDbType.VarChar, 30, "MColorID")
                    .Parameters.Add("@MItemSize", SqlDbType.Int, 20, "MItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                    .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                    .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                    .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQtyEX")
                    .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                    .Parameters.Add("@LossPer", SqlDbType.Decimal, 20, "LossPer")
                    .Parameters.Add("@IsWrap", SqlDbType.Bit, 20, "IsWrap")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                    ' Every saved row carries the same session ID, so the rows can be fetched as
                    ' one batch under that ID.
                    .Parameters.AddWithValue("@SessionID", _SessionID)
                End With
                da.UpdateCommand = da.InsertCommand
                ' Only the Added, meaning selected, rows are passed on, so da.Update runs the
                ' insert procedure once per selected row. If no row is selected, nothing is
                ' written and the method still returns True.
                tbl_Changed = _dtM.GetChanges(DataRowState.Added)
                If tbl_Changed IsNot Nothing Then da.Update(tbl_Changed)
                bRes = True
            Catch ex As Exception
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                ' The connection is disposed on both success and failure.
                cnn.Dispose()
            End Try
        End With
        Return bRes
    End Function
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' A new ID per save keeps each export batch apart; the same value stays in RowID as the
        ' session key after the dialog closes.
        RowID = JS_NewID()
        If SaveDetail(RowID) Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    ''' <summary>
    ''' Scales the M rows that belong to one F row by that F row's share of its quantity. For
    ''' example, InvQty 100 and InvQtyRQ 25 give a Factor of 0.25, so an M row with InvQty 40 gets
    ''' InvQtyEX 10 and is selected.
    ''' </summary>
    Private Sub Calc(ByVal _iRowF As Integer)
        Dim MRowIDF As String = dgvF.Item("RowID", _iRowF).Value
        Dim Factor As Decimal
        ' A zero InvQty gives a Factor of 0, so every matching M row gets InvQtyEX 0 and is
        ' unselected.
        If dgvF.Item("InvQty", _iRowF).Value <> 0 Then
            Factor = dgvF.Item("InvQtyRQ", _iRowF).Value / dgvF.Item("InvQty", _iRowF).Value
        Else
            Factor = 0
        End If
        With dgvM
            For i As Integer = 0 To .RowCount - 1
                ' M rows are tied to their F row by PMFRowID equal to the F row's RowID.
                If .Item("PMFRowID", i).Value.Equals(MRowIDF) Then
                    .Item("InvQtyEX", i).Value = .Item("InvQty", i).Value * Factor
                    If .Item("InvQtyEX", i).Value > 0 Then
                        .Item("Selected", i).Value = 1
                    Else
                        .Item("Selected", i).Value = 0
                    End If
                End If
            Next
        End With
    End Sub
    Private Sub dgvF_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValueChanged
        ' Header cells and changes raised while no cell is current are ignored, so rows filled in
        ' by loading do not trigger Calc.
        If e.ColumnIndex < 0 Then Return
        With dgvF
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _FieldName As String = .Columns(e.ColumnIndex).Name
            Select Case _FieldName
                Case "InvQtyRQ" : Calc(e.RowIndex)
            End Select
        End With
    End Sub

    Private Sub JS_GridBarF_AddButtonClick(Sender As Object, e As EventArgs) Handles JS_GridBarF.AddButtonClick
        LoadDetailM(txtMRowID.Text)
        With dgvF
            For i As Integer = 0 To .RowCount - 1
                Calc(i)
            Next
        End With
    End Sub
    Private Sub JS_GridBarF_AftCopy1Click(Sender As Object, e As EventArgs) Handles JS_GridBarF.AftCopy1Click
        With dgvF
            Dim _RowIndex As Integer = -1
            For i As Integer = 0 To .SelectedCells.Count - 1
                ' A row index equal to the previous cell's is skipped, so a row with several
                ' selected cells is copied once per run of adjacent cells.
                If _RowIndex = .SelectedCells(i).RowIndex Then Continue For
                _RowIndex = .SelectedCells(i).RowIndex
                CopyF(_RowIndex)
            Next
        End With
        ' Reloading M discards any manual M edits, then recalculates from the copied InvQtyRQ
        ' values.
        btnM_Click(btnM, e)
    End Sub
    Private Sub JS_GridBarF_AftCopy2Click(Sender As Object, e As EventArgs) Handles JS_GridBarF.AftCopy2Click
        With dgvF
            For i As Integer = 0 To .RowCount - 1
                CopyF(i)
            Next
        End With
        btnM_Click(btnM, e)
    End Sub
    Private Sub JS_GridBarM_AftCopy1Click(Sender As Object, e As EventArgs) Handles JS_GridBarM.AftCopy1Click
        With dgvM
            Dim _RowIndex As Integer = -1
            For i As Integer = 0 To .SelectedCells.Count - 1
                If _RowIndex = .SelectedCells(i).RowIndex Then Continue For
                _RowIndex = .SelectedCells(i).RowIndex
                ' Copies straight into InvQtyEX without recomputing the ratio or changing
                ' Selected.
                CopyM(_RowIndex)
            Next
        End With
    End Sub
    Private Sub JS_GridBarM_AftCopy2Click(Sender As Object, e As EventArgs) Handles JS_GridBarM.AftCopy2Click
        With dgvM
            For i As Integer = 0 To .RowCount - 1
                CopyM(i)
            Next
        End With
    End Sub
    Private Sub CopyF(_Row As Integer)
        With dgvF
            ' Only positive remaining quantities are copied; for example, an InvQtyRM of -3 or 0
            ' gives InvQtyRQ 0. Setting the cell raises CellValueChanged, which runs Calc for that
            ' row.
            If .Item("InvQtyRM", _Row).Value > 0 Then
                .Item("InvQtyRQ", _Row).Value = .Item("InvQtyRM", _Row).Value
            Else
                .Item("InvQtyRQ", _Row).Value = 0
            End If

        End With
    End Sub
    Private Sub CopyM(_Row As Integer)
        With dgvM
            ' Same rule as CopyF, applied to InvQtyEX: a non-positive InvQtyRM gives 0.
            If .Item("InvQtyRM", _Row).Value > 0 Then
                .Item("InvQtyEX", _Row).Value = .Item("InvQtyRM", _Row).Value
            Else
                .Item("InvQtyEX", _Row).Value = 0
            End If

        End With
    End Sub

#End Region

End Class
