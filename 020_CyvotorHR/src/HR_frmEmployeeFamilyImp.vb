''' <summary>
''' Imports employee family records: an import dialog stages the data, it is shown in an editable
''' grid, and the rows are then saved to the database. Loading the form enables editing and sets up
''' the grid's two period combo columns. After the dialog is confirmed, the staged rows are read
''' into _dt, which the grid is bound to. Saving first checks that each row has a name and a
''' relation. It then sends every row that was not deleted through one save procedure, writes an
''' audit entry and clears the table.
''' </summary>
Public Class HR_frmEmployeeFamilyImp : Inherits Libs.JS_Form
    ''' <summary>
    ''' Holds the imported rows. It is replaced on each import, bound to the grid, and is the table
    ''' that Save sends to the database.
    ''' </summary>
    Private _dt As New DataTable
    Private Sub GridList()
        Dim RZU4 As New Libs.JS_GridCol("RZU4", dgvList)

        With dgvList
            ' The grid keeps its predefined columns instead of building one for each column of
            ' _dt.
            .AutoGenerateColumns = False
            .ReadOnly = False
            ' Rows the user deletes here are left out of the save.
            .AllowUserToDeleteRows = True
            .AllowUserToAddRows = False
        End With

        ' Both period columns are filled from the same period list.
        Dim M1 As Libs.JS_GridColComboEx = dgvList.Columns("PeriodID1")
        Libs.ComboAP.JS_sAPPeriodList(M1, "", False)

        Dim M2 As Libs.JS_GridColComboEx = dgvList.Columns("PeriodID2")
        Libs.ComboAP.JS_sAPPeriodList(M2, "", False)
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Using frm As New Libs.JS_frmImport(Me.MenuID)
        If frm.ShowDialog(Libs.Common.AP_MainForm) = DialogResult.OK Then
            _dt = Libs.Data.JS_fReturnDataTable("HR_spEmployeeFamily_Imp", New String() {"@OutputName"}, New Object() {Libs.Common.JS_OutputName}, True)
            ' Setting the source to Nothing first makes the grid rebind to the new table.
            dgvList.DataSource = Nothing
            dgvList.DataSource = _dt

            ' If the import returns no rows, Save stays disabled.
            If dgvList.RowCount > 0 Then
                JS_ActionBar1.SaveEnable = True
            End If
        End If
        End Using
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CanEdit = True
        Me.JS_ActionBar1.CanEdit = True
        Me.JS_ActionBar1.Status = 1
        Me.JS_ActionBar1.EditEnable = True

        GridList()
    End Sub
    ''' <summary>
    ''' Every row is checked without stopping at the first error, so all blank cells are marked. For
    ''' example, a row with a name but no relation flags only its relation cell, and the function
    ''' returns False.
    ''' </summary>
    Private Function BefSave() As Boolean
        BefSave = True

        With dgvList
            ' Clears earlier marks so that cells already fixed do not keep their error.
            .ErrorClear()
            Dim i As Integer
            For i = 0 To .RowCount - 1
                If Libs.Funs.JS_fIsNull(.Item("RefName", i).Value, "").Equals("") Then
                    .Item("RefName", i).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If

                If Libs.Funs.JS_fIsNull(.Item("RefRelation", i).Value, "").Equals("") Then
                    .Item("RefRelation", i).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If
            Next i
        End With
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        If Not Save() Then Return
        Libs.Subs.JS_sAuditLog(Me.MenuID, "Import", "", 0)
        Libs.Subs.JS_sShowAlert("Import Danh sách thân nhân thành công.", "Thông báo")
        ' Emptying the table clears the grid so the same batch cannot be saved twice.
        _dt.Rows.Clear()
        JS_ActionBar1.SaveEnable = False
    End Sub
    Private Function Save() As Boolean
        Save = False
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim cmdDelete As SqlClient.SqlCommand = New SqlClient.SqlCommand

        Dim cn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())
        Dim da As New SqlClient.SqlDataAdapter
        ' Commits the cell being edited so its value reaches _dt before the rows are read.
        Me.dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)

        Dim i As Integer
        For i = 0 To _dt.Rows.Count - 1
            If _dt.Rows(i).RowState = DataRowState.Deleted Then
            Else

                ' SetAdded works only on unchanged rows. Marking them Added lets GetChanges return
                ' them, so untouched imported rows are also inserted.
                If _dt.Rows(i).RowState = DataRowState.Unchanged Then
                    _dt.Rows(i).SetAdded()
                End If
                _dt.Rows(i).EndEdit()
            End If
        Next

        Try
            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            da.InsertCommand = cmd
            With da.InsertCommand
                .Connection = cn
                ' A timeout of 0 means the command waits without a time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HR_spEmployeeFamily_Save"
                ' Each parameter takes its value per row from the source column of the same name.
                .Parameters.Add("@RowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@RefName", SqlDbType.NVarChar, 150, "RefName")
                .Parameters.Add("@RefRelation", SqlDbType.NVarChar, 50, "RefRelation")
                .Parameters.Add("@BirthDay", SqlDbType.DateTime, 10, "BirthDay")
                .Parameters.Add("@RefIDCard", SqlDbType.NVarChar, 100, "RefIDCard")
                .Parameters.Add("@RefAddress", SqlDbType.NVarChar, 250, "RefAddress")
                .Parameters.Add("@RefTel", SqlDbType.NVarChar, 50, "RefTel")
                .Parameters.Add("@RefTaxCode", SqlDbType.NVarChar, 50, "RefTaxCode")
                .Parameters.Add("@IsDependent", SqlDbType.Bit, 2, "IsDependent")
                .Parameters.Add("@PeriodID1", SqlDbType.VarChar, 10, "PeriodID1")
                .Parameters.Add("@PeriodID2", SqlDbType.VarChar, 10, "PeriodID2")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")

                .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)
            End With
            ' Edited rows go through the same save procedure as added ones.
            da.UpdateCommand = da.InsertCommand

            ' Deleted rows are not selected here. The result is Nothing when no row qualifies.
            Dim dtChange As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not dtChange Is Nothing Then
                da.Update(dtChange)
            End If

            ' Reached only if no exception was raised. On an error the message is shown and False
            ' is returned, so SaveClick stops.
            Save = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cn.Dispose()
        End Try
    End Function
End Class
