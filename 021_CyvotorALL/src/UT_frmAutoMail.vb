' Lets the user choose which report rows are flagged IsAuto for the current transaction and user,
' then stores that choice. On load, the grid is set up and bound to _dtList, which is filled from
' UT_spAutoMail_Load, so grid edits land in that table. On save, the flag count is checked,
' existing records are removed through UT_spAutoMail_Del, and the rows are written through
' UT_spAutoMail_Save before the table is reloaded. Undo only reloads, which drops unsaved edits.
Imports Cyvotor.Libs

Public Class UT_frmAutoMail

    ''' <summary>
    ''' Grid source, replaced on each ReportList call and read by iCheckDup and Save.
    ''' </summary>
    Private _dtList As New DataTable

    Private Sub IniGrid()
        Dim J As New JS_GridCol("RPT3", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = False
            .ReadOnly = False
        End With
    End Sub

    Private Sub ReportList()
        ' The query is keyed by TransID, the user and ReportID, while Del and Save use only the
        ' first two.
        _dtList = Libs.Data.JS_fReturnDataTable("UT_spAutoMail_Load", _
                                        New String() {"@TransID", "@UserID", "@ReportID"}, _
                                        New Object() {MenuRun.TransID, JS_UserID, MenuRun.ReportID}, True)

        dgvList.DataSource = _dtList
        Status = 1
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CanEdit = True
        IniGrid()
        ReportList()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        Dim iDup As Integer = iCheckDup()
        ' Zero or one flagged row is allowed. With two flagged rows, iCheckDup returns 2, so
        ' nothing is deleted or saved.
        If iDup > 1 Then
            JS_sShowAlert("Chỉ được chọn 1 mẫu báo cáo.", "Thông báo")
        Else
            ' Old records are cleared first so Save can write the current state. A failed delete
            ' stops before any save.
            If Not Del() Then Exit Sub
            If Save() Then ReportList()
        End If
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ReportList()
    End Sub

    Private Function iCheckDup() As Integer
        Dim obj = From row As DataRow In _dtList _
                  Let IsAuto = row.Field(Of Boolean)("IsAuto") _
                  Where IsAuto _
                  Select row

        Return obj.Count
    End Function

    Private Function Del() As Boolean
        Return Libs.Data.JS_fExecuteNonQuery("UT_spAutoMail_Del", _
                                    New String() {"@TransID", "@UserID"}, _
                                    New Object() {MenuRun.TransID, JS_UserID}, True)

    End Function

    Private Function Save() As Boolean
        Dim bResult As Boolean = False
        Dim InsertComm = New SqlClient.SqlCommand
        Dim UpdateComm = New SqlClient.SqlCommand
        Dim iConnect = New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim myAdapter = New SqlClient.SqlDataAdapter

        ' Pushes a pending checkbox edit into _dtList so the loop and GetChanges below can see it.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        dgvList.BindingContext(_dtList).EndCurrentEdit()

        Try
            If iConnect.State <> ConnectionState.Open Then iConnect.Open()
            With myAdapter
                .InsertCommand = InsertComm
                With .InsertCommand
                    .Connection = iConnect
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "UT_spAutoMail_Save"

                    .Parameters.AddWithValue("@TransID", MenuRun.TransID)
                    .Parameters.AddWithValue("@UserID", JS_UserID)
                    .Parameters.Add("@RptRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@IsAuto", SqlDbType.Bit, 2, "IsAuto")
                End With

                ' Added and modified rows go to the same procedure, and each row supplies RowID
                ' and IsAuto through the mapped source columns.
                .UpdateCommand = .InsertCommand
                For Each row As DataRow In _dtList.Rows
                    ' Unedited flagged rows would otherwise be skipped after Del cleared them.
                    ' Rows edited to false are still sent as modified.
                    If row.RowState = DataRowState.Unchanged AndAlso row.Field(Of Boolean)("IsAuto") Then row.SetModified()
                Next
                Dim RowChange As DataTable = _dtList.GetChanges(DataRowState.Added Or DataRowState.Modified)
                ' Updates a copy, so _dtList keeps its row states until SaveClick reloads it.
                If RowChange IsNot Nothing Then .Update(RowChange)
                bResult = True
            End With
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            iConnect.Dispose()
        End Try
        Return bResult
    End Function
End Class
