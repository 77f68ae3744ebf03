' Shows the saved connection entries from the local SQL Server Compact table CNN in a read-only
' grid and lets the user mark one as active. On load, Grid builds the bound columns and List fills
' them, with active entries sorted first. The edit action and a cell double-click both call
' Selected. Selected clears IsActive on every row and sets it on the chosen RowID in one
' transaction. Only when that commit succeeds does the form set DialogResult to OK, closing the
' modal dialog.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common.AP_Code
Namespace Cyvotor.ERP
Public Class AP_frmDataList
    ''' <summary>
    ''' List replaces this table on each call, and the grid binds to it directly.
    ''' </summary>
    Private _dt As New DataTable
    Private Sub Grid()
        Dim colName As New DataGridViewTextBoxColumn
        With colName
            .HeaderText = "Tên Máy Chủ"
            .DataPropertyName = "SQLLAN"
            .Width = 100
        End With
        Dim colServer As New DataGridViewTextBoxColumn
        With colServer
            .HeaderText = "Tên Máy Chủ"
            .DataPropertyName = "SQLServer"
            .Width = 100
            .Visible = False
        End With
        Dim colData As New DataGridViewTextBoxColumn
        With colData
            .HeaderText = "Tên Dữ Liệu"
            .DataPropertyName = "SQLData"
            .Width = 100
        End With
        Dim colMD As New DataGridViewCheckBoxColumn
        With colMD
            .HeaderText = "M.Định"
            .DataPropertyName = "IsActive"
            .Width = 60
        End With
        Dim colRowID As New DataGridViewTextBoxColumn
        With colRowID
            .HeaderText = "RowID"
            .DataPropertyName = "RowID"
            ' The column Name lets Selected read the hidden key by name rather than by position.
            .Name = "RowID"
            .Visible = False
        End With

        With Me.dgvList
            ' Without this, the grid would add its own column for every field in CNN beyond these
            ' five.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .Columns.AddRange(New DataGridViewColumn() {colName, colServer, colData, colMD, colRowID})
            .ReadOnly = True
        End With
    End Sub
    Private Sub List()
        Dim strSql As String = "SELECT * FROM CNN ORDER BY IsActive DESC, SQLServer, SQLData ASC"
        _dt = SQLCE.JS_sCEDataTable(strSql)
        ' Clearing the source first makes the grid rebind even when the same table object is
        ' assigned again.
        Me.dgvList.DataSource = Nothing
        Me.dgvList.DataSource = _dt
        ' Status ends as 1 when the query returned rows and 0 when it returned none.
        Me.JS_ActionBar1.Status = CByte(3)
        If Me.dgvList.RowCount > 0 Then
            Me.JS_ActionBar1.Status = CByte(1)
        Else
            Me.JS_ActionBar1.Status = CByte(0)
        End If
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Grid must run before List so the bound columns exist when the data source is set.
        Grid()
        List()
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.CloseEnable = True
    End Sub


    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        If Selected() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub dgvList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellDoubleClick
        If Selected() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Function Selected() As Boolean
        Selected = False
        ' With no current cell, as in an empty list, nothing changes and False is returned.
        If Me.dgvList.CurrentCell Is Nothing Then
            Exit Function
        End If
        Dim sID As String = CType(Me.dgvList.Item("RowID", Me.dgvList.CurrentCell.RowIndex).Value, String)

        Dim cnn As New System.Data.SqlServerCe.SqlCeConnection(Common.AP_Code.CE)
        Dim sqlCmd As New System.Data.SqlServerCe.SqlCeCommand
        Dim sqlTran As System.Data.SqlServerCe.SqlCeTransaction
        Try
            If (cnn.State <> ConnectionState.Open) Then cnn.Open()
            ' Both updates share this transaction, so the table is never left with every entry
            ' cleared and none active.
            sqlTran = cnn.BeginTransaction()
            With sqlCmd
                .Connection = cnn
                .Transaction = sqlTran
                .CommandType = CommandType.Text
                .CommandText = "UPDATE CNN SET IsActive=0"
                .ExecuteNonQuery()

                .CommandText = "UPDATE CNN SET IsActive=1 WHERE (RowID=@RowID)"
                .Parameters.AddWithValue("@RowID", sID)
                .ExecuteNonQuery()
            End With
            sqlTran.Commit()
            ' True is returned only after a successful commit. Any error shows a message, tries a
            ' rollback and leaves the result False.
            Selected = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Try
                sqlTran.Rollback()
            Catch exx As Exception
            End Try
        Finally
            cnn.Close()
            cnn.Dispose()
            sqlCmd.Dispose()
            If sqlTran IsNot Nothing Then sqlTran.Dispose()
        End Try

    End Function

End Class
End Namespace
