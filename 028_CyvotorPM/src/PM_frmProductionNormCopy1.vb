' Lets the user search production norms in a read-only grid and pick one row. On load the grid is
' set up, its search is prepared and a label is bound. Each search saves a session, then reloads
' the grid from a stored procedure. Add returns the current row's MRowID in RowID and closes the
' form with OK.
Imports System.Windows.Forms
Imports System.Data
Imports Cyvotor.Libs
Imports Cyvotor.ALL


Public Partial Class PM_frmProductionNormCopy1
    Inherits JS_Form
    Private bds As New BindingSource
    Public Property FItemID As String
    Private Sub Grid() 'dựng lưới
        Dim gc As New JS_GridCol("PN", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()  'tạo custom cho lưới
            ' FItemID must be set before Load; single quotes are doubled, so A'1 becomes A''1
            ' inside the SQL literal.
            .SQLNoRow = "(I.ItemID='" & Replace(FItemID, "'", "''") & "')"
            .SQLException = "(P.iApp>=1)"

        End With
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String) 'tìm kiếm
        Dim dt As New DataTable
        Dim ss As New JS_Session
        With ss
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            ' If the session cannot be saved, the search stops and the grid keeps its earlier
            ' data.
            If Not .Save12() Then
                Exit Sub
            End If
        End With
        Dim Param() = New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim Value() = New Object() {RowID, _Where1, _Where2, JS_OutputName}
        dt = JS_fReturnDataTable("PM_spProductionNorm_Find", Param, Value, True)
        bds.DataSource = dt
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        ' Status is 1 when at least one row came back, 0 otherwise.
        If dgvList.RowCount > 0 Then
            Status = 1
        Else
            Status = 0
        End If
    End Sub

    Private Sub Bind()
        ' Because the label is bound to the shared bds, its Text follows whichever grid row is
        ' current, and Add reads it from there.
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        dgvList.Find() 'kiểm thiết lập tìm kiếm trên lưới
        Bind()
    End Sub

    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Using frm As New JS_frmAdvFind 'tạo menu nâng cao
        With frm
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The grid's own filter goes in as @Where1 and the advanced dialog's filter as
                ' @Where2.
                Find(dgvList.SQLWhere, .SQLWhere)
            End If
        End With
        End Using
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        RowID = lblMRowID.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
