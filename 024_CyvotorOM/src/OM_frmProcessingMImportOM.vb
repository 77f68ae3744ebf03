' Lists the open orders for one object, shows the F lines of the chosen order, and lets the user
' scale and pick that order's M lines. The picked lines are then written to a temporary table
' under a new session key. Load sets up the three grids and the list filter. The first Activated
' runs the list search and binds the header controls to bds, and each change of the bound
' txtMRowID reloads the F lines and empties the M lines. The F bar's copy loads the M lines and
' recomputes them through Calc, and the Edit action saves them with SaveDetail and closes the form
' with OK when that succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient

Public Class OM_frmProcessingMImportOM
    ''' <summary>
    ''' Find replaces this table on each search and hands it to bds, so RowSelected and the bound
    ''' controls read the latest result.
    ''' </summary>
    Private _dtList As New DataTable
    Private _dtF As New DataTable
    ''' <summary>
    ''' Holds the M lines of the current order; SaveDetail writes only rows whose Selected is true,
    ''' so LoadDetailF empties it whenever the order changes.
    ''' </summary>
    Private _dtM As New DataTable
    Private bds As New BindingSource
    ''' <summary>
    ''' Makes Me_Activated search and bind only once; adding the same control bindings a second time
    ''' would throw, because a control property can hold only one binding.
    ''' </summary>
    Private _IsActivated As Boolean = False
    ''' <summary>TransID of the orders listed: OM processing orders, PM production orders.</summary>
    Public Property OrderTransID As String = "OM"
    ''' <summary>
    ''' Reads and writes the text box directly, so after Bind it follows the ObjectID of the current
    ''' list row; Grid reads it during Load to build the list filter.
    ''' </summary>
    Public Property ObjectID() As String
        Get
            Return txtObjectID.Text
        End Get
        Set(ByVal Value As String)
            txtObjectID.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Finds the row by the MRowID shown in txtMRowID rather than by grid position, and returns
    ''' Nothing for an empty list or when no row matches; setting the first cell as current gives
    ''' the grid a position when nothing is selected yet.
    ''' </summary>
    Public ReadOnly Property RowSelected() As DataRow
        Get
            If _dtList.Rows.Count < 1 Then Return Nothing
            If dgvList.CurrentCell Is Nothing Then dgvList.CurrentCell = dgvList(0, 0)
            Dim _RowSelected As Integer = JS_fFindInTable(_dtList, "MRowID", txtMRowID.Text)
            If _RowSelected < 0 Then Return Nothing
            Return _dtList.Rows(_RowSelected)
        End Get
    End Property
#Region "[1. List]"
    Private Sub Grid()
        Dim _True As New JS_GridCol("PM", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' Fixed list filter: iApp above 1, not closed, and matching this form's ObjectID and
            ' OrderTransID; single quotes are doubled so a value like A'B stays one SQL literal.
            .SQLException = "(P.iApp>1) AND (P.IsClosed=0) AND (P.ObjectID='" & Replace(ObjectID, "'", "''") & "') AND (P.TransID='" & Replace(OrderTransID, "'", "''") & "')"
        End With
    End Sub
    Private Sub GridF()
        Dim _True As New JS_GridCol("PMPFD", dgvF)
        With dgvF
            .AutoGenerateColumns = False
            .ReadOnly = False
            .IsViewUM = False
            .EnterMode = JS_Grid.EnterModeValue.MoveDown

            ' Selection is kept only on M lines, so Selected is hidden here; InvQtyRQ is shown and
            ' coloured as the input column whose edits drive Calc.
            .Columns("Selected").Visible = False
            .Columns("InvQtyRQ").Visible = True
            .Columns("InvQtyRQ").CellTemplate.Style.BackColor = Color.SteelBlue
            .Columns("InvQtyRQ").HeaderCell.Style.BackColor = Color.SteelBlue
        End With
    End Sub
    Private Sub GridDetail()
        Dim _True As New JS_GridCol("PMMID", dgvM)
        With dgvM
            .AutoGenerateColumns = False
            .ReadOnly = False
            .IsViewUM = False
            .EnterMode = JS_Grid.EnterModeValue.MoveDown
            ' Adds the Selected checkbox that LoadDetailM, Calc, CopyM and SaveDetail all set or
            ' read; InvQtyMI is the quantity later saved as @InvQty.
            .CreateCheck("Selected")
            .Columns("InvQtyMI").Visible = True
            .Columns("InvQtyMI").CellTemplate.Style.BackColor = Color.SteelBlue
            .Columns("InvQtyMI").HeaderCell.Style.BackColor = Color.SteelBlue
        End With
    End Sub
    ''' <summary>
    ''' The txtMRowID binding is what drives LoadDetailF: each move in the list changes its text and
    ''' fires TextChanged.
    ''' </summary>
    Private Sub Bind()
        txtMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        txtCreatorID.DataBindings.Add(New Binding("Text", bds, "CreatorID", True))
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim _ArrKey() As String
        Dim _ArrVal() As Object
        Dim _Session As New JS_Session, _Reg As Boolean

        With _Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            _Reg = .Save12()
        End With
        If Not _Reg Then Exit Sub

        ' Keys and values are paired by index, so both arrays must keep the same length and order.
        ReDim _ArrKey(3) : _ArrKey(0) = "@SessionID" : _ArrKey(1) = "@Where1" : _ArrKey(2) = "@Where2"
        _ArrKey(3) = "@OutputName"

        ReDim _ArrVal(3)
        _ArrVal(0) = RowID : _ArrVal(1) = _Where1 : _ArrVal(2) = _Where2 : _ArrVal(3) = JS_OutputName

        _dtList = JS_fReturnDataTable("PM_spProductionOrder_Find", _ArrKey, _ArrVal, True)
        bds.DataSource = _dtList
        dgvList.DataSource = bds
    End Sub
    Private Sub LoadDetailF(ByVal _MRowID As String)
        _dtF = JS_fReturnDataTable("PM_spProductionOrderF_Load", New String() {"@MRowID", "@TransID"}, New Object() {_MRowID, ""}, True)
        dgvF.DataSource = _dtF
        If dgvF.RowCount > 0 Then
            JS_GridBarF.Enabled = True
        Else
            JS_GridBarF.Enabled = False
        End If
        ' Empties the previous order's M lines so SaveDetail cannot write lines from an order no
        ' longer shown; they return only through the F bar's copy.
        _dtM.Rows.Clear()
    End Sub
    Private Sub LoadDetailM(ByVal _MRowID As String)
        Dim _i As Integer
        _dtM = JS_fReturnDataTable("PM_spProductionOrderM_Load", New String() {"@MRowID", "@IsBal"}, New Object() {_MRowID, 1}, True)
        dgvM.DataSource = _dtM
        If dgvM.RowCount > 0 Then
            With dgvM
                For _i = 0 To .RowCount - 1
                    If .Item("InvQtyBA", _i).Value > 0 Then
                        .Item("Selected", _i).Value = 1
                    End If
                Next
                _dtM.AcceptChanges()
            End With
            chkSelectedM.Checked = True
            JS_ActionBar1.EditEnable = True
            Status = 1
        Else
            chkSelectedM.Checked = False
            JS_ActionBar1.EditEnable = False
            Status = 0
        End If

    End Sub
 
#End Region

    ''' <summary>
    ''' Binding after the search means bds already holds the result when txtMRowID gets its first
    ''' value.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _IsActivated Then Exit Sub
        Me.dgvList.Find()
        Me.Bind()
        _IsActivated = True
    End Sub

    ''' <summary>
    ''' Grid reads ObjectID and OrderTransID here, so values set after Load do not change the list
    ''' filter.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        JS_sAPSystemList(cmbiStatus, "iPMStatus", "")
        Me.CanEdit = True
        Me.Status = 1
        Me.Grid()
        Me.GridF()
        Me.GridDetail()
    End Sub

    ''' <summary>
    ''' Shows column 1 of the chosen combo row as the status name.
    ''' </summary>
    Private Sub cmbiStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiStatus.SelectedIndexChanged
        txtiStatusName.Text = cmbiStatus.ColValue(1)
    End Sub

    ''' <summary>
    ''' Only lines with a positive InvQtyMI follow the select-all box; lines at zero or below are
    ''' set unselected, so they are never saved.
    ''' </summary>
    Private Sub chkSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectedM.Click
        Dim _i As Integer
        With dgvM
            For _i = 0 To dgvM.RowCount - 1
                If .Item("InvQtyMI", _i).Value > 0 Then
                    .Item("Selected", _i).Value = chkSelectedM.Checked
                Else
                    .Item("Selected", _i).Value = False
                End If
            Next
            _dtM.AcceptChanges()
        End With
    End Sub
    Private Sub txtMRowID_TextChanged(sender As Object, e As EventArgs) Handles txtMRowID.TextChanged
        LoadDetailF(txtMRowID.Text)
    End Sub

    ''' <summary>
    ''' On success returns True; on any error it shows the message and returns False by default,
    ''' which keeps the form open.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim _Cancel As Boolean = False, _dt As DataTable
        Dim _Cmd As New SqlCommand, _CmdInsert As New SqlCommand
        Dim _Cnn As New SqlConnection(AP_Code.CNN())
        Dim _Da As New SqlDataAdapter

        Try
            ' AcceptChanges resets every row to Unchanged so the loop can set row states from
            ' Selected alone: selected rows become Added and the rest Modified.
            dgvM.CommitEdit(DataGridViewDataErrorContexts.Commit) : _dtM.AcceptChanges()
            For _i As Integer = 0 To _dtM.Rows.Count - 1
                If _dtM.Rows(_i)("Selected") Then
                    _dtM.Rows(_i).SetAdded()
                Else
                    _dtM.Rows(_i).SetModified()
                End If
                If _dtM.Rows(_i).RowState = DataRowState.Deleted Then
                Else
                    _dtM.Rows(_i).EndEdit()
                End If
            Next

            If _Cnn.State <> ConnectionState.Open Then _Cnn.Open()

            _Da.InsertCommand = _Cmd
            With _Da.InsertCommand
                .Connection = _Cnn : .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure : .Parameters.Clear()
                .CommandText = "PM_spProductionOrderMTmp_Save"
                ' Each parameter names its source column and the adapter fills it per row; @InvQty
                ' takes InvQtyMI, the scaled quantity, not InvQty.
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
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQtyMI")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@LossPer", SqlDbType.Decimal, 20, "LossPer")
                .Parameters.Add("@IsWrap", SqlDbType.Bit, 20, "IsWrap")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")


                ' Has no source column, so every row of this save carries the same session key.
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With

            _Da.UpdateCommand = _Da.InsertCommand
            ' GetChanges(Added) keeps only the selected rows, so the insert runs once per selected
            ' line; with none selected nothing is written and True is still returned.
            _dt = _dtM.GetChanges(DataRowState.Added) : If Not _dt Is Nothing Then _Da.Update(_dt)
            Return True

        Catch ex As Exception : JS_sErrShow(ex.Message, "Thông báo lỗi ...") : Finally

            ' Disposes the connection whether the save succeeded or failed.
            _Cnn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Each save gets a new key from JS_NewID, so rows from repeated saves stay apart; OK is set
    ''' only when SaveDetail returns True.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        RowID = JS_NewID()

        If SaveDetail(RowID) Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
    ''' <summary>
    ''' Scales the M lines of one F line. Example: F InvQty 100 and InvQtyRQ 40 give a rate of 0.4,
    ''' so an M line linked by PMFRowID with InvQty 25 gets InvQtyMI 10 and is selected. An F InvQty
    ''' of 0 gives a rate of 0, which zeroes and unselects its M lines.
    ''' </summary>
    Private Sub Calc(ByVal _iRowF As Integer)
        Dim _VoucherNo As String = dgvF.Item("RowID", _iRowF).Value, _Rate As Decimal
        With dgvM
            If dgvF.Item("InvQty", _iRowF).Value <> 0 Then
                _Rate = dgvF.Item("InvQtyRQ", _iRowF).Value / dgvF.Item("InvQty", _iRowF).Value
            Else
                _Rate = 0
            End If
            For _i As Integer = 0 To .RowCount - 1
                If .Item("PMFRowID", _i).Value.Equals(_VoucherNo) Then
                    .Item("InvQtyMI", _i).Value = .Item("InvQty", _i).Value * _Rate

                    If .Item("InvQtyMI", _i).Value > 0 Then
                        .Item("Selected", _i).Value = 1
                    Else
                        .Item("Selected", _i).Value = 0
                    End If
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Ignores header-cell events and changes raised while no cell is current; only InvQtyRQ edits
    ''' rescale the M lines.
    ''' </summary>
    Private Sub dgvF_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvF
            If .CurrentCell Is Nothing Then Exit Sub
            Select Case .Columns(e.ColumnIndex).Name
                Case "InvQtyRQ" : Calc(e.RowIndex)
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Copies the rows of the selected cells. Consecutive cells on one row are skipped, and a row
    ''' met again just gets the same values, because CopyM sets values rather than adding to them.
    ''' </summary>
    Private Sub JS_GridBarM_AftCopy1Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_GridBarM.AftCopy1Click
        Dim _LastRow As Integer = -1, _i As Integer
        With dgvM
            For _i = 0 To .SelectedCells.Count - 1
                If _LastRow = .SelectedCells(_i).RowIndex Then Continue For
                _LastRow = .SelectedCells(_i).RowIndex
                CopyM(_LastRow)
            Next
        End With
    End Sub
    Private Sub JS_GridBarM_AftCopy2Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_GridBarM.AftCopy2Click
        With dgvM
            For _i As Integer = 0 To .RowCount - 1
                CopyM(_i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Sets InvQtyMI to InvQtyBA and selects the row when it is positive; otherwise zeroes it and
    ''' unselects it.
    ''' </summary>
    Private Sub CopyM(ByVal _Row As Integer)
        With dgvM
            If .Item("InvQtyBA", _Row).Value > 0 Then
                .Item("InvQtyMI", _Row).Value = .Item("InvQtyBA", _Row).Value
                .Item("Selected", _Row).Value = 1
            Else
                .Item("InvQtyMI", _Row).Value = 0
                .Item("Selected", _Row).Value = 0
            End If
        End With
    End Sub
    ''' <summary>
    ''' Reloads the M lines from the database, discarding edits, then runs Calc on each F line.
    ''' InvQtyMI is recomputed from the current InvQtyRQ values, and Calc's selection replaces the
    ''' InvQtyBA ticks on linked lines.
    ''' </summary>
    Private Sub JS_GridBarF_AftCopy2Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_GridBarF.AftCopy2Click
        LoadDetailM(txtMRowID.Text)
        With dgvF
            For _i As Integer = 0 To .RowCount - 1
                Calc(_i)
            Next
        End With
    End Sub

  
End Class
