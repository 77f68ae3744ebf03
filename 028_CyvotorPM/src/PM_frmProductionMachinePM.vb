' Dialog that runs a three-step selection, each step building on the rows ticked in the previous
' grid. btnPM lists candidates into dgvPM. btnF saves the ticked dgvPM keys under the session ID
' RowID and loads dgvF with that session ID. btnM saves the ticked dgvF rows the same way and
' loads dgvM. The four ID properties must be set before Load, since they are shown in the header
' and passed to every stored procedure. OK saves the dgvF selection again and closes, and the step
' buttons' Checked flags show how far the user has gone.
Imports Cyvotor.Libs.Data

Imports System.Drawing
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports Cyvotor.ALL
Imports Cyvotor.Libs

Public Class PM_frmProductionMachinePM
    Inherits JS_Form
    ''' <summary>
    ''' Holds the table from the last DataF call so btnSumF can hand it on; it starts with no rows,
    ''' so btnSumF does nothing until step two has loaded data.
    ''' </summary>
    Private _dtF As New DataTable
    Private _dtM As New DataTable
    Public Property BranchID As String
    Public Property ObjectID As String
    Public Property FactoryID As String
    Public Property StageID As String

    ''' <summary>
    ''' Only builds empty grids here; no data is fetched until btnPM is clicked.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.txtBranchID.Text = Me.BranchID
        Me.txtObjectID.Text = Me.ObjectID
        Me.txtStageID.Text = Me.StageID
        Me.txtFactoryID.Text = Me.FactoryID
        Call GridPM()
        Call GridF()
        Call GridM()
    End Sub

#Region "Table Layout"
    Private Sub GridPM()
        Me.dgvPM.Dock = DockStyle.Fill
        ' Columns come from the JS_GridCol definition MPS1 with auto-generation off, so MRowID,
        ' read in btnF_Click, must exist there.
        Dim oCol As New JS_GridCol("MPS1", Me.dgvPM)
        With Me.dgvPM
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            ' Left editable so the Selected check column added below can be ticked.
            .ReadOnly = False
            .CreatePanel()
            .CreateCheck("Selected")
        End With
    End Sub
    Private Sub GridF()
        Me.dgvF.Dock = DockStyle.Fill
        Dim oCol As New JS_GridCol("MPS2", Me.dgvF)
        With Me.dgvF
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            ' Editable for the same reason; btnM_Click and btnOK_Click read Selected, PMFRowID,
            ' InvQty and InvQtyMP from this grid.
            .ReadOnly = False
            .CreatePanel()
            .CreateCheck("Selected")
        End With
    End Sub
    Private Sub GridM()
        Me.dgvM.Dock = DockStyle.Fill
        Dim oCol As New JS_GridCol("MPS3", Me.dgvM)
        With Me.dgvM
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            ' dgvM is the read-only result grid, so it gets a summary bar and no check column.
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
        End With
    End Sub
#End Region

#Region "Table Read"
    Private Sub DataList()
        Dim arrFields() As String = New String() {"@BranchID", "@ObjectID", "@StageID", "@FactoryID", "@TransID"}
        ' TransID is always the fixed value PM; the other values are the properties set before the
        ' form opened.
        Dim arrValues() As Object = New Object() {BranchID, ObjectID, StageID, FactoryID, "PM"}

        Dim dt As New DataTable
        dt = JS_fReturnDataTable("PM_spProductionMachinePM_List", arrFields, arrValues, True)

        Me.dgvPM.DataSource = dt
    End Sub
    Private Sub DataF(ByVal _SessionID As String)
        Dim arrFields() As String = New String() {"@StageID", "@SessionID"}
        Dim arrValues() As Object = New Object() {StageID, _SessionID}

        ' Kept in _dtF rather than a local so the summary button works on exactly the rows shown.
        _dtF = JS_fReturnDataTable("PM_spProductionMachinePM_F", arrFields, arrValues, True)

        Me.dgvF.DataSource = _dtF
    End Sub
    Private Sub DataM(ByVal _SessionID As String)
        Dim arrFields() As String = New String() {"@BranchID", "@SessionID"}
        Dim arrValues() As Object = New Object() {BranchID, _SessionID}

        _dtM = JS_fReturnDataTable("PM_spProductionMachinePM_M", arrFields, arrValues, True)

        Me.dgvM.DataSource = _dtM
    End Sub

#End Region

#Region "Control"
    Private Sub btnPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPM.Click

        DataList()

        Me.btnPM.Checked = True
        Me.btnF.Checked = False
        Me.btnM.Checked = False
        Me.btnOK.Checked = False
    End Sub
    Private Sub btnF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF.Click
        ' Each ticked dgvPM row adds its MRowID to a list under session RowID. Save runs before
        ' DataF so the query sees the saved list; with nothing ticked, an empty list is saved and
        ' DataF still runs.
        Dim oLSX As New Cyvotor.ALL.AP_DocumentList
        With oLSX
            .SessionID = RowID
            For jx As Integer = 0 To dgvPM.RowCount - 1
                If CBool(Me.dgvPM.Item("Selected", jx).Value) = True Then
                    .RowAdd(CStr(Me.dgvPM.Item("MRowID", jx).Value))
                End If
            Next
            Call .Save()
        End With
        Call DataF(oLSX.SessionID)

        ' Marks steps one and two done and clears the later ones, so re-running a step resets the
        ' progress shown after it.
        Me.btnPM.Checked = True
        Me.btnF.Checked = True
        Me.btnM.Checked = False
        Me.btnOK.Checked = False
    End Sub
    Private Sub btnM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM.Click
        ' The shared fields are reset and filled for each ticked dgvF row before RowAdd appends
        ' it. For example, a row with InvQty 10 and InvQtyMP 4 adds ItemID from PMFRowID, InvQty
        ' 10 and VolQty 4, with blank store and location, ColorID ZZZ and size 0.
        Dim oSP As New Cyvotor.ALL.AP_ItemList
        With oSP
            .SessionID = RowID
            For jx As Integer = 0 To dgvF.RowCount - 1
                If CBool(Me.dgvF.Item("Selected", jx).Value) = True Then
                    .InvAcctID = ""
                    .StoreID = ""
                    .LocationID = ""
                    .ItemID = CStr(Me.dgvF.Item("PMFRowID", jx).Value)
                    .ColorID = "ZZZ"
                    .ItemSize = 0
                    .InvQty = CDec(Me.dgvF.Item("InvQty", jx).Value)
                    .VolQty = CDec(Me.dgvF.Item("InvQtyMP", jx).Value)
                    .RowAdd()
                End If
            Next
            Call .Save()
        End With
        Call DataM(oSP.SessionID)

        Me.btnPM.Checked = True
        Me.btnF.Checked = True
        Me.btnM.Checked = True
        Me.btnOK.Checked = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saves the same dgvF selection as btnM under RowID, but does not reload dgvM before
        ' closing.
        Dim oSP As New Cyvotor.ALL.AP_ItemList
        With oSP
            .SessionID = RowID
            For jx As Integer = 0 To dgvF.RowCount - 1
                If CBool(Me.dgvF.Item("Selected", jx).Value) = True Then
                    .InvAcctID = ""
                    .StoreID = ""
                    .LocationID = ""

                    .ItemID = CStr(Me.dgvF.Item("PMFRowID", jx).Value)
                    .ColorID = "ZZZ"
                    .ItemSize = 0
                    .InvQty = CDec(Me.dgvF.Item("InvQty", jx).Value)
                    .VolQty = CDec(Me.dgvF.Item("InvQtyMP", jx).Value)
                    .RowAdd()
                End If
            Next
            Call .Save()
        End With


        ' Setting DialogResult on a modal form closes it and returns OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnSumF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSumF.Click
        If _dtF Is Nothing Then Exit Sub
        If _dtF.Rows.Count <= 0 Then Exit Sub

        ' Commits pending edits, such as ticked boxes, so every row is marked Unchanged before the
        ' table goes to the summary form.
        _dtF.AcceptChanges()

        Dim frm As New PM_frmProductionMachinePMF
        With frm
            .MenuAllow = MenuAllow
            .Data = _dtF
            .ShowDialog(Me)
        End With
    End Sub
    Private Sub btnSumM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSumM.Click
        ' Exits until step three has loaded at least one row.
        If _dtM Is Nothing Then Exit Sub
        If _dtM.Rows.Count <= 0 Then Exit Sub

        _dtM.AcceptChanges()

        Dim frm As New PM_frmProductionMachinePMM
        With frm
            .MenuAllow = MenuAllow
            .Data = _dtM
            .ShowDialog(Me)
        End With
    End Sub
#End Region
End Class
