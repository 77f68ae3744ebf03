' Picker dialog that lists open orders for one object, shows the balance lines of the chosen order
' for a single material item, colour and size, and returns the picked line. Load fills the status
' combo and sets up both grids. The first activation runs the list search and binds the header
' controls to bds1. Find fills bds1, btnM loads the detail lines into bds2, and Selected copies
' the chosen line into PMID, PMFRowID and RowID before closing with OK. The caller must set
' ObjectID, OrderTransID and the MItem values before showing the form, because Grid and LoadDetail
' read them.
Imports Cyvotor.Libs
Imports System.Windows.Forms.Binding

Public Class OM_frmProcessingTransferOM2
    Private _dtList As New DataTable
    Private _dtDetail As New DataTable

    Private bds1 As New BindingSource
    Private bds2 As New BindingSource
    Private _IsActivated As Boolean = False
    ''' <summary>TransID of the orders listed: OM processing orders, PM production orders.</summary>
    Public Property OrderTransID As String = "OM"
    ''' <summary>
    ''' The value lives only in txtObjectID. After Bind, that box follows the current list row, so a
    ''' later read returns that row's ObjectID rather than the value the caller set.
    ''' </summary>
    Public Property ObjectID() As String
        Get
            Return txtObjectID.Text
        End Get
        Set(ByVal value As String)
            txtObjectID.Text = value
        End Set
    End Property
    Private _PMID As String
    Public Property PMID() As String
        Get
            Return _PMID
        End Get
        Set(ByVal Value As String)
            _PMID = Value
        End Set
    End Property
    Private _PMFRowID As String
    Public Property PMFRowID() As String
        Get
            Return _PMFRowID
        End Get
        Set(ByVal Value As String)
            _PMFRowID = Value
        End Set
    End Property
    Private _MItemID As String
    Public Property MItemID() As String
        Get
            Return _MItemID
        End Get
        Set(ByVal Value As String)
            _MItemID = Value
        End Set
    End Property
    Private _MColorID As String
    Public Property MColorID() As String
        Get
            Return _MColorID
        End Get
        Set(ByVal Value As String)
            _MColorID = Value
        End Set
    End Property
    Private _MItemSize As Integer
    Public Property MItemSize() As Integer
        Get
            Return _MItemSize
        End Get
        Set(ByVal Value As Integer)
            _MItemSize = Value
        End Set
    End Property
    Private Sub Grid()
        Dim C As New JS_GridCol("OM", dgvList)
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
            ' This fixed condition is built once at load. Later changes to ObjectID or
            ' OrderTransID do not change it. Quotes are doubled so both values stay inside their
            ' SQL string literals.
            .SQLException = "(P.iApp>1) AND (P.IsClosed=0) AND (P.ObjectID='" & Replace(ObjectID, "'", "''") & "') AND (P.TransID='" & Replace(OrderTransID, "'", "''") & "')"
        End With
    End Sub
    Private Sub GridDetail()
        Dim C As New JS_GridCol("PMMTD2", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .ReadOnly = False
            .IsViewUM = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
        End With
    End Sub
    Private Sub Bind()
        ' Each binding follows bds1's current row. Bind must run only once, because adding a
        ' second binding for the same control property throws.
        txtMRowID.DataBindings.Add(New Binding("Text", bds1, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds1, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds1, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds1, "MemoVN", True))
        txtObjectID.DataBindings.Add(New Binding("Text", bds1, "ObjectID", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", bds1, "iStatus", True))
        txtCreatorID.DataBindings.Add(New Binding("Text", bds1, "CreatorID", True))
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Call Find(dgvList.SQLWhere, "")
    End Sub
    ''' <summary>
    ''' If Save12 fails, no query runs and the previous list stays. RowID is the session key for
    ''' both the session record and the procedure.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If .Save12 = False Then Exit Sub
        End With

        Dim Param() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim Value() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        _dtList = JS_fReturnDataTable("PM_spProductionOrder_Find", Param, Value, True)
        ' Rebinding bds1 makes the header controls bound in Bind follow the new table's rows.
        bds1.DataSource = _dtList
        dgvList.DataSource = bds1
    End Sub
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtDetail = Data.JS_fReturnDataTable("PM_spProductionOrderM_Load", {"@MRowID", "@IsBal"}, {_MRowID, 1}, True)
        bds2.DataSource = _dtDetail
        dgvDetail.DataSource = bds2
        ' Keeps only lines for the requested material. ISNULL lets an empty MColorID match lines
        ' with no colour. For example, A1, empty colour and size 40 give (MItemID='A1') AND
        ' (ISNULL(MColorID,'')='') AND (MItemSize=40).
        bds2.Filter = "(MItemID='" & MItemID & "') AND (ISNULL(MColorID,'')='" & MColorID & "') AND (MItemSize=" & CStr(MItemSize) & ")"

        ' RowCount counts only the filtered rows, so Edit is enabled only when a matching line
        ' exists.
        If dgvDetail.RowCount > 0 Then
            Status = 1
            JS_ActionBar1.EditEnable = True
        Else
            Status = 0
            JS_ActionBar1.EditEnable = False
        End If
    End Sub
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Guards the search and the one-time binding so they run on the first activation only.
        If _IsActivated = False Then
            dgvList.Find()
            Call Bind()
            _IsActivated = True
        End If
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The status combo is filled before the grids are configured. Grid reads ObjectID and
        ' OrderTransID here.
        CanEdit = True
        Status = 1
        Call ComboAP.JS_sAPSystemList(cmbiStatus, "iPMStatus", "")
        Call Grid()
        Call GridDetail()
    End Sub
    Private Sub cmbiStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiStatus.SelectedIndexChanged
        txtiStatusName.Text = cmbiStatus.ColValue(1)
    End Sub
    Private Sub txtMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMRowID.TextChanged
        ' Clears the loaded lines whenever the header row changes, so no line from another order
        ' can be picked. Clearing the initial empty table is harmless.
        _dtDetail.Rows.Clear()
    End Sub
    Private Sub btnM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM.Click
        Call LoadDetail(txtMRowID.Text)
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Call Selected()
    End Sub
    ''' <summary>
    ''' Outputs are read from the detail row under the current cell, and the document ID comes from
    ''' the header. Setting DialogResult closes a modally shown form.
    ''' </summary>
    Private Sub Selected()
        With dgvDetail
            ' With no current cell, the dialog stays open and no output property changes.
            If .CurrentCell Is Nothing = True Then Exit Sub

            PMID = txtDocumentID.Text
            PMFRowID = .Item("PMFRowID", .CurrentRow.Index).Value
            RowID = .Item("MRowID", .CurrentRow.Index).Value

            Me.DialogResult = DialogResult.OK
        End With
    End Sub
    ''' <summary>
    ''' Double-clicking a line does the same as the Edit button.
    ''' </summary>
    Private Sub dgvDetail_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellDoubleClick
        Call Selected()
    End Sub
End Class
