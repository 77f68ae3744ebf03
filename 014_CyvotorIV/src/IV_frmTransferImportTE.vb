' Lists approved, open TE transfer documents for one branch and transfer branch, loads the detail
' lines of the document picked in the list, and copies the ticked lines through a stored procedure
' under a new session ID. On load, the list grid gets its fixed filter, the detail grid gets a
' Selected check column, and the header controls are bound to the shared BindingSource. Moving to
' another list row changes txtMRowID, whose TextChanged handler reloads the detail. BranchID and
' ITBranchID must be set before the form loads, because Grid builds the list filter from them.
Imports System.Windows.Forms
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

Partial Public Class IV_frmTransferImportTE
    Inherits JS_Form

#Region " Khai Bao "

    ''' <summary>
    ''' Rows of the document list, replaced on each Find and exposed to the controls through bds.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' Detail lines of the current document; its Selected column decides which lines SaveDetail
    ''' writes.
    ''' </summary>
    Private _dtDetail As New DataTable
    ''' <summary>
    ''' Shared source for dgvList and the header controls, so the grid's current row decides what
    ''' txtMRowID shows.
    ''' </summary>
    Private bds As New BindingSource()

    Private _ITBranchID As String
#End Region

#Region "Properties"

    ''' <summary>
    ''' The branch code is kept in the Tag of txtBranchName, while BranchName uses its Text.
    ''' </summary>
    Public Property BranchID() As String
        Get
            Return txtBranchName.Tag
        End Get
        Set(ByVal value As String)
            txtBranchName.Tag = value
        End Set
    End Property

    Public Property ITBranchID() As String
        Get
            Return Me._ITBranchID
        End Get
        Set(ByVal value As String)
            Me._ITBranchID = value
        End Set
    End Property

    Public Property BranchName() As String
        Get
            Return txtBranchName.Text
        End Get
        Set(ByVal value As String)
            txtBranchName.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the list row whose MRowID equals txtMRowID, or Nothing when the list is empty or no
    ''' row matches; if the grid has no current cell, it first moves to the first cell.
    ''' </summary>
    Public ReadOnly Property RowSelected() As DataRow
        Get
            If Me._dtList.Rows.Count <= 0 Then
                Return Nothing
            End If
            If dgvList.CurrentCell Is Nothing Then
                dgvList.CurrentCell = dgvList(0, 0)
            End If

            Dim iIndex As Integer = JS_fFindInTable(Me._dtList, "MRowID", txtMRowID.Text)
            If iIndex < 0 Then
                Return Nothing
            Else
                Return Me._dtList.Rows(iIndex)
            End If
        End Get
    End Property

#End Region

#Region " Sub/Function"

    Private Sub Grid()
        Dim colCheck As New JS_GridCol("TE", dgvList)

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

            ' Fixed list filter: approval level above 1, not closed, TE documents of this branch
            ' and transfer branch; single quotes are doubled so each ID stays one string literal,
            ' e.g. O'Ha becomes 'O''Ha'.
            .SQLException = "(G.iApp>1) AND (G.IsClosed=0) AND (G.TransID='TE') AND (G.BranchID='" & Replace(Me.BranchID, "'", "''") & "') AND (V.ITBranchID='" & Replace(Me.ITBranchID, "'", "''") & "')"
            .SQLNoRow = "(iStatusTI<2)"
        End With
    End Sub

    Private Sub GridDetail()
        Dim colCheck As New JS_GridCol("TETID", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .IsViewUM = False

            ' Adds the Selected check column that LoadDetail pre-fills and SaveDetail reads.
            .CreateCheck("Selected")
        End With
    End Sub

    Private Sub Bind()
        ' MRowID follows the current row of bds, and its TextChanged handler reloads the detail
        ' grid.
        txtMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        txtCreatorID.DataBindings.Add(New Binding("Text", bds, "CreatorID", True))

    End Sub

#End Region

#Region "Finding Event"
    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    ''' <summary>
    ''' Registers a "%" code under session RowID before querying; if Save12 fails, the list keeps
    ''' its old data. The procedure then gets the session, both where clauses and the output name,
    ''' and its table replaces _dtList and the source of bds.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim _fSArr12() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim _fSValue12() As Object

        Dim _S As New JS_Session()
        With _S
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            If .Save12() = False Then
                Exit Sub
            End If
        End With

        _fSValue12 = New Object() {RowID, _Where1, _Where2, JS_OutputName}

        Me._dtList = JS_fReturnDataTable("IV_spTransferItem_Find", _fSArr12, _fSValue12, True)

        bds.DataSource = Me._dtList

        dgvList.DataSource = bds
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim _fSArr12() As String = {"@MRowID", "@TransID"}
        Dim _fSValue12() As Object

        ' Detail is requested for transaction type TI of the chosen document.
        _fSValue12 = New Object() {_MRowID, "TI"}
        Me._dtDetail = JS_fReturnDataTable("IV_spTransferItemDetail_Load", _fSArr12, _fSValue12, True)

        dgvDetail.DataSource = Me._dtDetail

        If dgvDetail.RowCount > 0 Then
            Status = 1
            JS_ActionBar1.EditEnable = True
            With dgvDetail
                For i As Integer = 0 To .RowCount - 1
                    ' Lines with remaining quantity above zero start ticked, e.g. InvQtyRM 5 is
                    ' ticked, while 0 or a negative value is not.
                    If .Item("InvQtyRM", i).Value > 0 Then
                        .Item("Selected", i).Value = 1
                    End If
                Next i

                ' Accepting here makes the pre-ticks the baseline, so they do not count as pending
                ' edits.
                Me._dtDetail.AcceptChanges()
            End With

        Else
            ' With no detail lines there is nothing to save, so the save button is disabled and
            ' Status is reset to 0.
            JS_ActionBar1.EditEnable = False
            Status = 0
        End If
    End Sub

#End Region

#Region "Form Load"

    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CanEdit = True
        Status = 1

        ComboAP.JS_sAPSystemList(Me.cmbiStatus, "iITStatus", "")

        Grid()

        GridDetail()

        dgvList.Find()
        Bind()
    End Sub

#End Region

#Region "Event_Changing"

    Private Sub cmbiStatus_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbiStatus.SelectedIndexChanged
        ' Shows column 1 of the chosen status entry as the status name.
        Me.txtiStatusName.Text = Me.cmbiStatus.ColValue(1)
    End Sub

    Private Sub txtMRowID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMRowID.TextChanged
        ' Fires whenever the bound MRowID changes, including when bds moves to another row, so the
        ' detail follows the list selection.
        Me.LoadDetail(Me.txtMRowID.Text)
    End Sub

#End Region

#Region "SaveDetail"

    ''' <summary>
    ''' Returns True when the ticked lines were sent without an exception, and False otherwise; the
    ''' function value starts as False for the error path.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        SaveDetail = False

        Dim _cmdInsert As New SqlClient.SqlCommand
        Dim _cmdUpdate As New SqlClient.SqlCommand

        Dim _sqlCnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim _sqlDa As New SqlClient.SqlDataAdapter()

        Try
            ' Pushes a pending checkbox edit into _dtDetail, so the user's last click is counted.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)

            ' Makes every row Unchanged, which SetAdded and SetModified require; rows still
            ' holding edits would otherwise make them throw.
            Me._dtDetail.AcceptChanges()
            Dim i As Integer
            For i = 0 To Me._dtDetail.Rows.Count - 1

                ' Ticked rows become Added and unticked ones Modified; only the Added rows are
                ' copied and sent below.
                If CBool(Me._dtDetail.Rows(i)("Selected")) Then
                    Me._dtDetail.Rows(i).SetAdded()
                Else
                    Me._dtDetail.Rows(i).SetModified()
                End If

                If Me._dtDetail.Rows(i).RowState = DataRowState.Deleted Then

                Else
                    Me._dtDetail.Rows(i).EndEdit()
                End If

            Next i
            If _sqlCnn.State <> ConnectionState.Open Then
                _sqlCnn.Open()
            End If

            _sqlDa.InsertCommand = _cmdInsert

            ' Each parameter is mapped to a detail column, so the adapter fills it per row.
            ' @InvQty takes the remaining quantity InvQtyRM, both Ext quantities are fixed at 0,
            ' and @SessionID ties every row to this save's RowID.
            With _sqlDa.InsertCommand
                .Connection = _sqlCnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()

                .CommandText = "IV_spTransferItemDetailTmp_Save"

                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                .Parameters.Add("@ITMRowID", SqlDbType.VarChar, 50, "ITMRowID")
                .Parameters.Add("@ITDRowID", SqlDbType.VarChar, 50, "ITDRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                .Parameters.Add("@StoreID1", SqlDbType.VarChar, 30, "StoreID1")
                .Parameters.Add("@StoreID2", SqlDbType.VarChar, 30, "StoreID2")
                .Parameters.Add("@LocationID1", SqlDbType.VarChar, 30, "LocationID1")
                .Parameters.Add("@LocationID2", SqlDbType.VarChar, 30, "LocationID2")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQtyRM")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")

                .Parameters.AddWithValue("@InvQtyExt", 0)
                .Parameters.AddWithValue("@VolQtyExt", 0)
                .Parameters.Add("@InvAcctID1", SqlDbType.VarChar, 30, "InvAcctID1")
                .Parameters.Add("@InvAcctID2", SqlDbType.VarChar, 30, "InvAcctID2")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                .Parameters.AddWithValue("@SessionID", Me.RowID)

            End With

            _sqlDa.UpdateCommand = _sqlDa.InsertCommand

            ' With three of ten lines ticked, this copy holds three rows, and the adapter runs the
            ' procedure three times.
            Dim _tblInsert As DataTable = _dtDetail.GetChanges(DataRowState.Added)

            ' GetChanges returns Nothing when no line is ticked; then nothing is sent and the save
            ' still returns True.
            If _tblInsert IsNot Nothing Then
                _sqlDa.Update(_tblInsert)
            End If

            Return True
        Catch ex As Exception
            ' Any failure shows the message and leaves the result False, so the caller does not
            ' set DialogResult.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection is closed whether the save succeeded or failed.
            If _sqlCnn.State <> ConnectionState.Closed Then
                _sqlCnn.Close()
            End If
        End Try
    End Function

#End Region

#Region "Event Save Click"
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' A fresh RowID gives each save its own session key, which is passed to the procedure as
        ' @SessionID.
        RowID = JS_NewID()
        If SaveDetail() Then
            ' Setting DialogResult closes a modally shown form with OK; a failed save leaves the
            ' form open.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

End Class
