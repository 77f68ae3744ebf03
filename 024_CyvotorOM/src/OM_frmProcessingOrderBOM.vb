' Lets the user edit the material lines of one production order item: dgvF lists the finished
' items from DataF, and dgvM shows only the rows of DataM whose PMFRowID matches the finished row
' selected there. The labels and text boxes are bound to that selection, so moving in dgvF changes
' lblPMFRowID, and its TextChanged handler rebuilds the dgvM filter. New material rows take their
' keys from those bound labels. Quantity edits in dgvM are kept consistent through QtyCalcM. Rows
' chosen in a selection dialog are merged in through a stored procedure.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports System.Data
Imports System.Data.SqlClient
Public Class OM_frmProcessingOrderBOM

#Region "Properties"
    ''' <summary>
    ''' Set while dgvM is rebound, so grid events raised during rebinding do not append rows.
    ''' </summary>
    Private _IsLoading As Boolean = False
    ''' <summary>
    ''' Guards against re-entry, because QtyCalcM writes Factor, InvQty and VolQty, and each write
    ''' raises CellValueChanged again.
    ''' </summary>
    Private _IsCalculating As Boolean = False
    Private bds As New BindingSource
    ''' <summary>
    ''' When not empty, new material rows take this store and an item pick does not overwrite it.
    ''' When empty, the store comes from the chosen item.
    ''' </summary>
    Private _StoreID As String = ""
    Public Property StoreID() As String
        Get
            Return _StoreID
        End Get
        Set(ByVal Value As String)
            _StoreID = Value
        End Set
    End Property

    Private _DataF As DataTable
    Public Property DataF() As DataTable
        Get
            Return _DataF
        End Get
        Set(ByVal Value As DataTable)
            _DataF = Value
        End Set
    End Property
    Private _DataM As DataTable
    Public Property DataM() As DataTable
        Get
            Return _DataM
        End Get
        Set(ByVal Value As DataTable)
            _DataM = Value
        End Set
    End Property
#End Region
#Region "Grid"
    ''' <summary>
    ''' Finished-item grid is display only; the row the user selects here drives what dgvM shows.
    ''' </summary>
    Private Sub GridF()
        Dim A As New Libs.JS_GridCol("PMMF", dgvF)
        With dgvF
            .AutoGenerateColumns = False
            .ReadOnly = True
            .IsViewUM = True
        End With

    End Sub
    ''' <summary>
    ''' Material grid is editable, and Enter moves to the next cell. The item, colour and store
    ''' columns are filled as combo lists before any data is bound.
    ''' </summary>
    Private Sub GridM()
        Dim A As New Libs.JS_GridCol("PMME", dgvM)
        Dim cbo, f As JS_GridColComboEx
        With dgvM
            .AutoGenerateColumns = False
            .ReadOnly = False
            .IsViewUM = False
            .EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
            .AllowUserToDeleteRows = True
        End With

        cbo = dgvM.Columns("MItemID")
        Libs.DataLoad.JS_sItemList(cbo, CByte(5))
        f = dgvM.Columns("MColorID")
        Libs.ComboCF.JS_sCFColorList(f)
        f = dgvM.Columns("StoreID")
        Libs.ComboCF.JS_sCFStoreList(f, "(iStore IN (0,6,7))", False, True, True)
    End Sub
#End Region
#Region "Data"
    ''' <summary>
    ''' Rebinds dgvF through bds so that bds's current row drives the bound controls.
    ''' </summary>
    Private Sub DataLoadF()
        bds.DataSource = _DataF
        dgvF.DataSource = Nothing
        dgvF.DataSource = bds

        Bind()
    End Sub
    ''' <summary>
    ''' Each binding follows bds's current row, so the labels always hold the keys of the finished
    ''' row selected in dgvF, which DataAddRowM and ReRowID copy into material rows.
    ''' </summary>
    Private Sub Bind()
        lblSOMRowID.DataBindings.Add(New Binding("Text", bds, "SOMRowID", True))
        lblPPMRowID.DataBindings.Add(New Binding("Text", bds, "PPMRowID", True))
        lblPMFRowID.DataBindings.Add(New Binding("Text", bds, "RowID", True))
        txtFItemID.DataBindings.Add(New Binding("Text", bds, "FItemID", True))
        txtFItemName.DataBindings.Add(New Binding("Text", bds, "ItemName", True))
        txtInvUMID.DataBindings.Add(New Binding("Text", bds, "InvUMID", True))
        txtVolUMID.DataBindings.Add(New Binding("Text", bds, "VolUMID", True))
        nudInvQty.DataBindings.Add(New Binding("Value", bds, "InvQty", True))
        nudVolQty.DataBindings.Add(New Binding("Value", bds, "VolQty", True))
    End Sub
    ''' <summary>
    ''' Builds a view of DataM limited to one finished row's materials. AcceptChanges marks all
    ''' DataM rows unchanged before the view is built.
    ''' </summary>
    Private Sub DataLoadM(ByVal _PMFRowID As String)
        If DataM Is Nothing Then Exit Sub
        _IsLoading = True
        DataM.AcceptChanges()
        Dim dv As New DataView
        Dim dt = From row In DataM
                 Where row.Field(Of String)("PMFRowID").Equals(_PMFRowID)
                 Select row
        dv = dt.AsDataView
        dgvM.DataSource = Nothing
        dgvM.DataSource = dv
        _IsLoading = False
    End Sub
    ''' <summary>
    ''' Needs a selected finished item. The new row is taken as the last row of DataM, and its keys
    ''' are copied from the bound controls.
    ''' </summary>
    Private Sub DataAddRowM()
        If _IsLoading = True Then Exit Sub
        If txtFItemID.Text.Equals("") Then Exit Sub
        Libs.Subs.JS_sDataAddRow(DataM)
        Dim r As DataRow = DataM.Rows(DataM.Rows.Count - 1)
        r("SOMRowID") = lblSOMRowID.Text
        r("PPMRowID") = lblPPMRowID.Text
        r("PMFRowID") = lblPMFRowID.Text
        r("FItemID") = txtFItemID.Text
        r("StoreID") = StoreID
    End Sub
#End Region

    ''' <summary>
    ''' Grids are configured before DataLoadF, because binding sets lblPMFRowID, which immediately
    ''' triggers DataLoadM on dgvM.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GridF()
        GridM()
        DataLoadF()
        Me.Status = 2
        JS_ActionBar1.EditVisible = True
        JS_ActionBar1.EditEnable = True
        JS_ActionBar1.CloseEnable = True
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Commits any cell still being edited, so its value reaches DataM before the dialog
        ' returns OK.
        dgvM.EndEdit()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub lblPMFRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPMFRowID.TextChanged
        DataLoadM(lblPMFRowID.Text)
    End Sub
    ''' <summary>
    ''' Keeps a blank row for typing: a row is appended only when the last row has been validated
    ''' with an item chosen.
    ''' </summary>
    Private Sub dgvM_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvM.CellValidated
        With dgvM
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("MItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
            DataAddRowM()
        End With
    End Sub
    Private Sub dgvM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvM.Click
        ' Click and Enter add the first row only when the grid is empty; otherwise CellValidated
        ' takes care of appending rows.
        If dgvM.RowCount >= 1 Then Exit Sub
        DataAddRowM()
    End Sub
    Private Sub dgvM_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvM.Enter
        If dgvM.RowCount >= 1 Then Exit Sub
        DataAddRowM()
    End Sub
    Private Sub dgvM_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvM.CellValueChanged
        ' Header cells report column index -1 and are ignored.
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvM
            If .CurrentCell Is Nothing Then Exit Sub
            Dim S As String = .Columns(e.ColumnIndex).Name
            Dim cbo As JS_GridColComboEx
            Select Case S
                Case "MItemID"
                    cbo = CType(.Columns(e.ColumnIndex), JS_GridColComboEx)
                    If cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = cbo.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = cbo.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = cbo.ColValue("VolUMID")
                    If StoreID.Equals("") Then .Item("StoreID", e.RowIndex).Value = cbo.ColValue("StoreID")
                    .Item("iItem", e.RowIndex).Value = cbo.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = cbo.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = cbo.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = cbo.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = cbo.ColValue("Factor")
                    ' Factor becomes read-only when the item has a fixed factor or when both units
                    ' are the same, because in those cases it cannot be chosen freely.
                    .Item("Factor", e.RowIndex).ReadOnly = IIf(CBool(.Item("IsFixedFactor", e.RowIndex).Value) OrElse IsSameUMM(e.RowIndex), True, False)
                Case "Factor", "InvQty", "VolQty"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcM(S, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Keeps VolQty = InvQty × Factor. Editing InvQty or Factor recomputes VolQty, while editing
    ''' VolQty recomputes InvQty or Factor, depending on the units and on IsFixedFactor.
    ''' </summary>
    Private Sub QtyCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvM
            ' The factor is looked up again whenever InvQty was edited, and also when InvQty is
            ' still 0.
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(.Item("MItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            Select Case _ColName
                Case "InvQty", "Factor"
                    ' For example, InvQty 3 and Factor 2.5 give 7.5, which is then rounded
                    ' according to the volume unit.
                    .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' When both units are the same, the two quantities are equal and the factor is
                    ' 1.
                    If String.Compare(.Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value) = 0 Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                        Exit Sub
                    End If
                    If Funs.JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                        ' A zero fixed factor would mean dividing by zero, so InvQty is set to 0
                        ' instead.
                        If .Item("Factor", _iRow).Value = 0 Then
                            .Item("InvQty", _iRow).Value = 0
                        Else
                            .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                        End If
                    Else
                        ' No InvQty is known yet, so it is derived from the factor rather than
                        ' dividing by zero.
                        If .Item("InvQty", _iRow).Value = 0 Then
                            .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            Exit Sub
                        End If
                        ' Otherwise the factor follows the two quantities; for example, VolQty 10
                        ' with InvQty 4 gives Factor 2.5.
                        .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                    End If
            End Select
        End With
    End Sub
    Private Function IsSameUMM(ByVal _Row As Integer) As Boolean
        With dgvM
            Dim b = .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
            Return IIf(b = True, True, False)
        End With
    End Function

    ''' <summary>
    ''' Requires a selected finished item, because the merged rows are attached to it in ReRowID.
    ''' </summary>
    Private Sub btnCFI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        If txtFItemID.Text.Equals("") Then Exit Sub
        Using f As New AL_frmItemSelected
            With f
                If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
                CFILoad(.RowID)
            End With
        End Using
    End Sub
    Private Sub CFILoad(ByVal _SessionID As String)
        Dim dt As New DataTable
        dt = Libs.Data.JS_fReturnDataTable("PM_spProductionOrderM_CFI", New String() {"@SessionID"}, New Object() {_SessionID}, True)

        If dt Is Nothing OrElse dt.Rows.Count <= 0 Then Exit Sub
        _DataM.Merge(dt, False, MissingSchemaAction.Ignore)
        dgvM.EnterMode = Libs.JS_Grid.EnterModeValue.None
        Libs.Subs.JS_sDelNone(_DataM, "MItemID")
        ReRowID()
        DataLoadM(lblPMFRowID.Text)
    End Sub
    ''' <summary>
    ''' Only rows with no PMFRowID, such as rows just merged in, are given the keys of the selected
    ''' finished row and the form's StoreID; rows that already have one keep their keys.
    ''' </summary>
    Private Sub ReRowID()
        For i As Integer = 0 To DataM.Rows.Count - 1
            With DataM.Rows(i)
                If JS_fIsNull(.Item("PMFRowID"), "").Equals("") = False Then Continue For 'Rowid exist ignore
                .Item("SOMRowID") = lblSOMRowID.Text
                .Item("PPMRowID") = lblPPMRowID.Text
                .Item("PMFRowID") = lblPMFRowID.Text
                .Item("StoreID") = StoreID
            End With
        Next

    End Sub
End Class
