Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common

''' <summary>
''' Picks an approved, open order of the object (TransID OrderTransID) and the finished goods to take
''' from it: the ticked lines, with the quantity in InvQtyRQ, are saved under a new RowID through
''' PM_spProductionOrderFTmp_Save (SRowID = the order line), where PM_spProductionFinishedF_PM reads them.
''' </summary>
Public Class OM_frmProcessingFinishedOM

    ''' <summary>
    ''' The orders listed are those of this object. Grid writes it into the fixed filter during
    ''' Load, so it must be set before the form is shown.
    ''' </summary>
    Public Property ObjectID As String = ""
    Public Property OrderTransID As String = "OM"

    ''' <summary>
    ''' Holds the orders found by the last search. It is bound to dgvList through bds.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' Holds the finished-goods lines of the current order. The table is replaced on every change
    ''' of order, so ticks and quantities typed for the previous order are discarded.
    ''' </summary>
    Private _dtF As New DataTable
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Ensures the first search runs on the first activation only, not each time the form regains
    ''' focus.
    ''' </summary>
    Private _IsActivated As Boolean = False

    Public ReadOnly Property RowSelected() As DataRow
        Get
            ' Returns Nothing when the list is empty or has no position. LoadDetailF then loads
            ' with an empty MRowID.
            If bds.Position < 0 OrElse bds.Current Is Nothing Then Return Nothing
            Return CType(bds.Current, DataRowView).Row
        End Get
    End Property

    Private Sub Grid()
        Dim _Col As New JS_GridCol("PM", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' Fixed filter: iApp above 1, not closed, iStatus below 2, and matching object and
            ' TransID. Single quotes in the two values are doubled inside the SQL literals.
            .SQLException = "(P.iApp>1) AND (P.IsClosed=0) AND (P.iStatus<2) AND (P.ObjectID='" & Replace(ObjectID, "'", "''") & "') AND (P.TransID='" & Replace(OrderTransID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridF()
        Dim _Col As New JS_GridCol("PMPFD", dgvF)
        With dgvF
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            ' This grid is editable, unlike the order list, so the user can tick lines and change
            ' InvQtyRQ.
            .ReadOnly = False
            .IsViewUM = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreateCheck("Selected")
            .Columns("InvQtyRQ").Visible = True
            .Columns("InvQtyRQ").CellTemplate.Style.BackColor = Color.SteelBlue
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Status = JS_eStatus.View
        Grid()
        GridF()
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        If _IsActivated Then Exit Sub
        _IsActivated = True
        ' The first search is deferred from Load to the first activation.
        dgvList.Find()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        With New JS_Session
            ' If the session row cannot be saved, the search stops and both grids keep their
            ' earlier data.
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        _dtList = JS_fReturnDataTable("PM_spProductionOrder_Find", {"@SessionID", "@Where1", "@Where2", "@OutputName"}, {RowID, dgvList.SQLWhere, "", JS_OutputName}, True)
        bds.DataSource = _dtList
        dgvList.DataSource = bds
        ' The details are reloaded here as well as on PositionChanged, so dgvF follows the new
        ' list even if the position stays the same.
        LoadDetailF()
    End Sub

    Private Sub bds_PositionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles bds.PositionChanged
        LoadDetailF()
    End Sub

    ''' <summary>
    ''' The current order's finished goods; the quantity still to receive (InvQtyRM) is proposed.
    ''' </summary>
    Private Sub LoadDetailF()
        Dim _MRowID As String = ""
        ' With no order selected, the detail procedure is called with an empty MRowID.
        If RowSelected IsNot Nothing Then _MRowID = JS_fIsNull(RowSelected("MRowID"), "")
        _dtF = JS_fReturnDataTable(DetailFName(), {"@MRowID", "@TransID"}, {_MRowID, ""}, True)
        dgvF.DataSource = _dtF
        For Each _Row As DataRow In _dtF.Rows
            ' A positive remainder is proposed, and anything else becomes 0. For example, InvQtyRM
            ' 5 gives InvQtyRQ 5 and the line ticked, while InvQtyRM -2 gives 0 and the line
            ' unticked.
            _Row("InvQtyRQ") = If(_Row("InvQtyRM") > 0, _Row("InvQtyRM"), 0)
            _Row("Selected") = _Row("InvQtyRQ") > 0
        Next
        ' Marks the proposed values as unchanged. SaveF decides what to send from Selected alone.
        _dtF.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The procedure that reads the order's finished goods with what is left in InvQtyRM.
    ''' </summary>
    Protected Overridable Function DetailFName() As String
        Return "PM_spProductionOrderF_Load"
    End Function

    Private Sub chkSelected_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkSelected.Click
        With dgvF
            For i As Integer = 0 To .RowCount - 1
                ' Ticking the header box selects only lines with a positive quantity. Unticking it
                ' clears every line.
                .Item("Selected", i).Value = chkSelected.Checked AndAlso .Item("InvQtyRQ", i).Value > 0
            Next
        End With
    End Sub

    Private Function SaveF() As Boolean
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim da As New SqlDataAdapter
        Try
            ' Pushes a cell still being edited, such as a tick or a typed quantity, into _dtF
            ' before it is read.
            dgvF.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Resets every row to Unchanged so that only the ticked rows are marked Modified next.
            ' With 3 lines and 2 ticked, the procedure runs twice.
            _dtF.AcceptChanges()
            For i As Integer = 0 To _dtF.Rows.Count - 1
                If JS_fC01(_dtF.Rows(i)("Selected")) = 1 Then _dtF.Rows(i).SetModified()
            Next
            cnn.Open()
            ' Only an update command is needed because only Modified rows are passed. The adapter
            ' calls the procedure once per row, filling each parameter from the column named
            ' beside it.
            da.UpdateCommand = cmd
            With da.UpdateCommand
                .Connection = cnn : .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionOrderFTmp_Save"
                ' SRowID is the detail row's RowID, meaning the order line the goods come from.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PPPRowID", SqlDbType.VarChar, 50, "PPPRowID")
                .Parameters.Add("@MQMRowID", SqlDbType.VarChar, 50, "MQMRowID")
                .Parameters.Add("@MQDRowID", SqlDbType.VarChar, 50, "MQDRowID")
                .Parameters.Add("@FItemID", SqlDbType.VarChar, 30, "FItemID")
                .Parameters.Add("@FColorID", SqlDbType.VarChar, 30, "FColorID")
                .Parameters.Add("@FItemSize", SqlDbType.Int, 20, "FItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                .Parameters.Add("@ScrapPer", SqlDbType.Decimal, 20, "ScrapPer")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                ' The quantity sent is the user's InvQtyRQ, not the row's InvQty.
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQtyRQ")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                .Parameters.Add("@VolUnit", SqlDbType.Decimal, 20, "VolUnit")
                .Parameters.Add("@VATID", SqlDbType.VarChar, 30, "VATID")
                .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")
                .Parameters.Add("@IsScrap", SqlDbType.Bit, 20, "IsScrap")
                .Parameters.AddWithValue("@IsWrap", 0)
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 20, "iRow")
                ' Every row of this batch shares the session ID that btnOK has just generated.
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            Dim _Changed As DataTable = _dtF.GetChanges(DataRowState.Modified)
            ' With nothing ticked, GetChanges returns Nothing. No row is saved, yet the function
            ' still returns True.
            If Not _Changed Is Nothing Then da.Update(_Changed)
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' A fresh ID is made on each OK press, so a retry after a failed save writes under a new
        ' session ID.
        RowID = JS_NewID()
        ' Zero rows means the current order has no finished goods to pick.
        If dgvF.RowCount <= 0 Then
            JS_sShowAlert("Không có gì để chọn cả.", "Thông báo")
            Exit Sub
        End If
        If SaveF() Then DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
