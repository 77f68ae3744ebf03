' A pick-list dialog that shows documents for one organisation, customer and invoice object, and
' lets the user tick rows and return their MRowID values in SIList. On load, Grid builds the fixed
' filter from the three ID properties, the grid search runs Find, which loads a stored procedure
' result into a table behind a binding source, and Bind ties the detail controls to that source.
' The Edit action commits the ticks, copies the ticked IDs into SIList and closes the dialog with
' OK.
Imports Cyvotor.ALL
Public Class SI_frmSellingInvoiceSI
    Inherits Cyvotor.Libs.JS_Form
    Private _dtList As New DataTable, bds As New BindingSource
    Public Property SIList() As AP_DocumentList
    Public Property CusObjectID() As String
    Public Property InvObjectID() As String
    Public Property OrglID() As String

    ''' <summary>
    ''' Looks up the record by the MRowID shown in the bound text box, not by grid index, so it
    ''' follows the binding source's current record. It returns Nothing when the list is empty or
    ''' that ID is not in the table.
    ''' </summary>
    Public ReadOnly Property RowSelected() As DataRow
        Get
            If _dtList.Rows.Count <= 0 Then Return Nothing
            If (dgvList.CurrentCell Is Nothing) Then dgvList.CurrentCell = dgvList(0, 0)
            Dim RowIdx As Integer = Libs.Data.JS_fFindInTable(_dtList, "MRowID", txtMRowID.Text)
            If RowIdx < 0 Then Return Nothing
            Return _dtList.Rows(RowIdx)
        End Get
    End Property

    Private Sub Grid()
        Dim Col As New Libs.JS_GridCol("SI", dgvList)

        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False

            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = False
            ' The deliveries' own list layout has no tick column, so the pick list adds it.
            If Not .Columns.Contains("Selected") Then .Columns.Insert(0, New DataGridViewCheckBoxColumn With {.Name = "Selected", .DataPropertyName = "Selected"})
            .Columns("Selected").Visible = True

            .CreatePanel()
            .CreateCheck("Selected")

            ' This fixed filter comes from OrglID, CusObjectID and InvObjectID, so the caller must
            ' set them before the form loads. Single quotes are doubled so each value stays inside
            ' its string literal.
            .SQLException = "(G.iApp>=1) AND (S.IsHadSV=0) AND (S.IsNoneVAT=1) AND (G.iData>0) AND (G.OrglID='" & Replace(OrglID, "'", "''") & "') AND (G.ObjectID='" & Replace(CusObjectID, "'", "''") & "') AND (S.InvObjectID='" & Replace(InvObjectID, "'", "''") & "')"
        End With
    End Sub

    Private Sub Bind()
        txtMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))

        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))

        nudiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        txtCreatorID.DataBindings.Add(New Binding("Text", bds, "CreatorID", True))
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim oSession As New Libs.JS_Session
        With oSession
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            ' If saving the session fails, the search stops and the earlier list stays as it was.
            If Not .Save12() Then Exit Sub
        End With

        Dim ParamField As String() = New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim ParamValue As Object() = New Object() {RowID, _Where1, _Where2, Libs.Common.JS_OutputName}

        _dtList = Libs.Data.JS_fReturnDataTable("SI_spSellingItem_Find", ParamField, ParamValue, True)
        ' The detail controls are bound to bds, not to the table, so swapping in a new table keeps
        ' their bindings in place.
        bds.DataSource = _dtList
        dgvList.DataSource = bds
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CanEdit = True : Status = 1
        ' Grid must run before the search so the filter is in place, and Bind runs last, once the
        ' columns and data source exist.
        Grid()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = Libs.Funs.JS_fSystemListGet("iSIStatus", nudiStatus.Value.ToString)
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        If Selected() = True Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Function Selected() As Boolean
        ' Pushes a pending checkbox edit into the data so the box clicked last is read as ticked.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        _dtList.AcceptChanges()

        ' SIList must already be assigned by the caller. Every ticked row adds its MRowID, and the
        ' function returns True even when no row is ticked.
        SIList.SessionID = RowID
        With dgvList
            For i As Integer = 0 To .RowCount - 1
                If CBool(.Item("Selected", i).Value) Then
                    SIList.RowAdd(CStr(.Item("MRowID", i).Value))
                End If
            Next
        End With

        Return True
    End Function
End Class
