' Lets the user pick purchasing documents, enter a base amount before VAT and a VAT code, and
' choose one of three options, then records the picked documents. Find fills _dtList through a
' stored procedure and binds it to the list grid through bds. lblMRowID is bound to bds, so moving
' to another list row changes its text and reloads the detail grid. The VAT amount is recomputed
' whenever the base amount or VAT code changes. On Edit the inputs are validated, the selected
' documents are saved under this form's RowID, and the form closes with OK so the caller can read
' the three read-only properties.
Imports Cyvotor.Libs

Public Class PI_frmPurchasingAlloPI
    ''' <summary>
    ''' Supplies the PeriodID that Grid builds into the list's SQLNoRow condition.
    ''' </summary>
    Private _AP As New JS_APSetup
#Region "Variable"
    ''' <summary>
    ''' Replaced by each Find call, which also points bds at the new table.
    ''' </summary>
    Private _dtList As New DataTable
    Private _dtDetail As New DataTable
#End Region
#Region "Binding Source"
    Private bds As New BindingSource
#End Region
#Region "Properties"
    Public ReadOnly Property BaseAmtBefVAT() As Decimal
        Get
            Return nudBaseAmtBefVAT.Value
        End Get
    End Property
    Public ReadOnly Property VATID() As String
        Get
            Return cmbVATID.Text
        End Get
    End Property
    ''' <summary>
    ''' Returns whatever the last option click copied into pnlValue, converted implicitly to Byte.
    ''' </summary>
    Public ReadOnly Property iAllo() As Byte
        Get
            Return pnlValue.Value
        End Get
    End Property
#End Region
#Region "Grid"
    Private Sub Grid()
        Dim oGridCol As New JS_GridCol("PI", dgvList)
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
            .SQLException = "(G.iApp>=1) AND (G.SystemID<>'PA') AND (P.IsPT=0)"
            ' PeriodID is concatenated directly into the condition string, so it is read once when
            ' the grid is set up.
            .SQLNoRow = "(G.PeriodID='" & _AP.PeriodID & "')"
        End With
    End Sub
    Private Sub GridDetail()
        Dim oGridCol As New JS_GridCol("PIVPD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveDown
        End With
    End Sub
#End Region
#Region "Bind"
    Private Sub Bind()
        ' lblMRowID follows the current row's MRowID, and its TextChanged handler drives
        ' LoadDetail.
        lblMRowID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "MRowID", True))
    End Sub
#End Region
#Region "Find"
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Call Find(dgvList.SQLWhere, "")
    End Sub
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim _arrSession(3) As String
        Dim _arrValue(3) As Object
        Dim oSession As New JS_Session
        With oSession
            .CFID = "BranchID"
            .SessionID = Me.RowID
            .CodeID = "%"
            .iAllow = 1
            ' If the session row cannot be saved, the method returns before querying, and the grid
            ' keeps its previous rows.
            If Not .Save12 Then
                Return
            End If
        End With
        _arrSession(0) = "@SessionID"
        _arrSession(1) = "@Where1"
        _arrSession(2) = "@Where2"
        _arrSession(3) = "@OutputName"
        ' The same RowID used for the session row above is passed as @SessionID.
        _arrValue(0) = Me.RowID
        _arrValue(1) = _Where1
        _arrValue(2) = _Where2
        _arrValue(3) = JS_OutputName
        _dtList = JS_fReturnDataTable("PI_spPurchasingItem_Find", _arrSession, _arrValue, True)
        bds.DataSource = _dtList
        ' Clearing DataSource first makes the grid rebind even when bds is the same object as
        ' before.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
    End Sub
#End Region
#Region "LoadDetail"
    Private Sub LoadDetail(ByVal _MRowID As String)
        ' Each call replaces _dtDetail with a fresh table, loaded with TransID fixed to "PI".
        _dtDetail = JS_fReturnDataTable("PI_spPurchasingItemDetail_Load", New String() {"@MRowID", "@TransID"}, New Object() {_MRowID, "PI"}, True)

        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtDetail
    End Sub
#End Region
#Region "Events"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CanEdit = True
        JS_sCFVATList(cmbVATID, "(IsOutput=0) AND (IsAftVAT=0)", True)
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
        ' The numeric formats are applied after the grids are set up and bound.
        Status = 1

        nudBaseAmtBefVAT.DecimalPlaces = 0
        nudBaseAmtBefVAT.Minimum = 0
        nudBaseAmtVAT.DecimalPlaces = 0
        nudBaseAmtVAT.Minimum = 0
        nudPer.DecimalPlaces = 2
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        Me.LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        If Not BefSave() Then Return
        ' The dialog closes with OK only when validation and saving both succeed. Otherwise it
        ' stays open for correction.
        If Save() Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
#End Region

#Region "cmbVATID"
    Private Sub cmbVATID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVATID.SelectedIndexChanged
        nudPer.Value = cmbVATID.ColValue("VATPer")
        VATCalc()
    End Sub
#End Region

#Region "Save"
    Private Function BefSave() As Boolean
        ' Each check goes into its own variable, so both run and both controls can be marked
        ' before the result is combined.
        Dim _bolErr1 As Boolean = Funs.JS_fErrorPro(nudBaseAmtBefVAT, 2, "")
        Dim _bolErr2 As Boolean = Funs.JS_fErrorPro(cmbVATID, 2, "")

        If _bolErr1 Or _bolErr2 Then
            Return False
        End If
        Return True
    End Function

    Private Function Save()
        Dim _oAPDocList As New ALL.AP_DocumentList
        _oAPDocList.SessionID = Me.RowID

        With dgvList
            ' With a single selected cell, the current bound row's MRowID is used whatever its
            ' column. With several cells, only cells in the DocumentID column count. For example,
            ' DocumentID cells on rows 2 and 5 add two rows, while two cells in other columns add
            ' none.
            If dgvList.SelectedCells.Count = 1 Then
                _oAPDocList.RowAdd(lblMRowID.Text)
            Else
                For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                        _oAPDocList.RowAdd(CStr(.Item("MRowID", .SelectedCells(i).RowIndex).Value))
                    End If
                Next
            End If
        End With

        ' The form's result follows AP_DocumentList.Save, so a failed save leaves the dialog open.
        If _oAPDocList.Save Then
            Return True
        Else : Return False
        End If

    End Function
#End Region

#Region "Calc"
    ''' <summary>
    ''' Called by both the VAT code and base amount handlers, so nudBaseAmtVAT always reflects the
    ''' latest pair of inputs.
    ''' </summary>
    Private Sub VATCalc()
        Dim oVATCalc As New JS_VATCalc
        With oVATCalc
            .VATID = cmbVATID.Text
            .AmtCalcVAT = nudBaseAmtBefVAT.Value
            .IsOrgl = False
            .Calc()
            nudBaseAmtVAT.Value = .AmtVAT
        End With

    End Sub
#End Region

#Region "Rdo"
    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt3.Click, opt2.Click, opt1.Click
        ' sender is used late-bound; each option's own Value becomes pnlValue.Value, which iAllo
        ' exposes.
        pnlValue.Value = sender.Value
        sender.Checked = True
    End Sub
#End Region

#Region "nudBaseAmtBefVAT"
    Private Sub nudBaseAmtBefVAT_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudBaseAmtBefVAT.ValueChanged
        VATCalc()
    End Sub
#End Region
End Class
