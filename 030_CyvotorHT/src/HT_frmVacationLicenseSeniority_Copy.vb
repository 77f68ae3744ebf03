' Lists every job title except JobTitleID1 in a grid with a checkbox column. For each checked row,
' it runs a stored procedure with JobTitleID1 as the source and that row's JobTitleID as the
' target. Load prepares the grid and fills it, and the Add button runs the copy loop.
Imports Cyvotor.Libs

Public Class HT_frmVacationLicenseSeniority_Copy
    ''' <summary>
    ''' Holds the rows bound to dgvList and is replaced on each ListLoad.
    ''' </summary>
    Private _dt As New DataTable

    ''' <summary>
    ''' Must be set before the form loads, because ListLoad filters on it and Save passes it.
    ''' </summary>
    Property JobTitleID1 As String

    Private Sub GridList()
        Dim obj As New JS_GridCol("HCJ", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .MultiSelect = False
            .ReadOnly = False
        End With
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        With dgvList
            ' Runs on every activation: column 0 stays visible and columns from index 3 on are
            ' hidden.
            .Columns(0).Visible = True
            For i As Integer = 3 To .Columns.Count - 1
                .Columns(i).Visible = False
            Next
        End With
    End Sub

    Private Sub ListLoad()
        ' CONVERT(BIT,0) gives every row an unchecked Selected column, and the source title is
        ' excluded so it cannot be its own target.
        Dim strSQL As String = "SELECT CONVERT(BIT,0) AS Selected, * FROM HC_tblJobTitleList WHERE (JobTitleID<>@JobTitleID) ORDER BY JobTitleID"
        _dt = Libs.Data.JS_fReturnDataTable(strSQL, New String() {"@JobTitleID"}, New Object() {JobTitleID1}, False)
        dgvList.DataSource = _dt
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridList()
        ListLoad()
        Status = 1
    End Sub

    Private Function Save(ByVal _JobTitleID2 As String)
        Return Libs.Data.JS_fExecuteNonQuery("HT_spVacationLicenseSeniority_Copy", _
                                                             New String() {"@JobTitleID1", "@JobTitleID2"}, _
                                                             New String() {JobTitleID1, _JobTitleID2}, True)
    End Function

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Commits a checkbox still in edit mode; otherwise the last click would not be read.
        dgvList.EndEdit()
        _dt.AcceptChanges()
        With dgvList
            For i As Integer = 0 To .RowCount - 1
                If Not .Item("Selected", i).Value Then
                    Continue For
                End If
                ' One procedure call per checked row, in grid order.
                Save(CType(.Item("JobTitleID", i).Value, String))
            Next
        End With
        DialogResult = Windows.Forms.DialogResult.Yes
        Subs.JS_sShowAlert("Sao chép thành công.", "Thông báo")
    End Sub

End Class
