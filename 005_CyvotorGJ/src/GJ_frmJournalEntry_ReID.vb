' Renumbers the journal entries that match one branch, period, transaction type and data set. The
' Add action checks the four filter combos and loads the matching entries through
' GJ_spJournalEntryReID_Load. The Edit action gets a numbering start from JS_Automatic and writes
' a new automatic text and document ID into each row. The Save action sends every row to
' GJ_spJournalEntryReID_Save, logs the run and reloads. Changing any combo empties the loaded
' table, so the steps run in the order load, renumber, save.
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Data
Imports System.Data.SqlClient
Public Class GJ_frmJournalEntry_ReID
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' Holds the rows that DataLoad fetched and binds them to the grid, so the cells NewID writes
    ''' end up here for Save.
    ''' </summary>
    Private _dt As New DataTable
#Region " Forms-Sub "
    Private Sub Grid()
        Dim GJID As New JS_GridCol("GJID", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .ReadOnly = True
        End With
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        JS_sAPBranchList(cmbBranchID, "", True, True)
        JS_sAPPeriodList(cmbPeriodID, "", True)
        JS_sAPTransList(cmbTransID, "(IsJournal=1)")
        ' In dual-book setups the data-set list leaves out code 1 and defaults to 2; otherwise it
        ' offers only code 1.
        If _AP.IsDualBook Then
            JS_sAPSystemList(cmbiData, "iData", "(CodeID<>1)")
            cmbiData.Text = "2"
        Else
            JS_sAPSystemList(cmbiData, "iData", "(CodeID=1)")
            cmbiData.Text = "1"
        End If
        Grid()
        Status = 0
        cmbBranchID.Text = JS_BranchID
    End Sub
    Private Sub cmbiData_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiData.SelectedIndexChanged
        txtiDataName.Text = CStr(cmbiData.ColValue(1))
    End Sub
    Private Sub cmbTransID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTransID.SelectedIndexChanged
        txtTransName.Text = CStr(cmbTransID.ColValue(1))
    End Sub
#End Region
#Region " Function-Sub "
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        ' Or evaluates every call, unlike OrElse, so all four combos are checked and flagged in a
        ' single pass.
        Dim Err01 As Boolean = JS_fErrorPro(cmbiData, 2, "")
        Dim Err02 As Boolean = JS_fErrorPro(cmbPeriodID, 2, "")
        Dim Err03 As Boolean = JS_fErrorPro(cmbTransID, 2, "")
        Dim Err04 As Boolean = JS_fErrorPro(cmbBranchID, 2, "")
        If Err01 Or Err02 Or Err03 Or Err04 Then Return False
        Return True
    End Function
    Private Sub DataLoad()
        Dim Paras() As String = {"@BranchID", "@PeriodID", "@TransID", "@iData"}
        Dim ValueParas() As Object = {cmbBranchID.Text, cmbPeriodID.Text, cmbTransID.Text, cmbiData.Text}
        _dt = JS_fReturnDataTable("GJ_spJournalEntryReID_Load", Paras, ValueParas, True)
        dgvList.DataSource = _dt
        Status = If(dgvList.RowCount > 0, 1, 0)
        ' Save stays disabled after a load until NewID has written fresh IDs.
        JS_ActionBar1.SaveEnable = False
    End Sub
    Private Function NewID() As Boolean
        Dim MaxID As Integer = 0
        With dgvList
            Dim GJA As JS_Automatic = New JS_Automatic
            With GJA
                .BranchID = cmbBranchID.Text
                .TransID = cmbTransID.Text
                .iData = CByte(cmbiData.Text)
                .ObjectID = ""
                .TransDate = CDate(cmbPeriodID.ColValue("Date1"))
                ' If CreateID fails, the grid is left unchanged and save stays disabled.
                If .CreateID() Then
                    MaxID = .MaxNumber
                Else
                    Return False
                End If
            End With
            ' Rows are numbered in grid order from a 1-based index: row 0 gets ReAutoID(1), row 1
            ' gets ReAutoID(2).
            For i As Integer = 0 To .RowCount - 1
                GJA.ReAutoID(i + 1)
                .Item("AutomaticText", i).Value = GJA.AutomaticText
                .Item("DocID", i).Value = GJA.DocumentID
            Next
        End With
        JS_ActionBar1.SaveEnable = True
        Return True
    End Function
    Private Function Save() As Boolean
        Save = False
        If BefDetail() = False Then Return False
        Dim SQLCmd As New SqlClient.SqlCommand
        Dim CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim SQLComm As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Try
            dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' SetAdded works only on Unchanged rows, so untouched rows are forced to Added while
            ' rows edited by NewID stay Modified; GetChanges then picks up both.
            For i As Integer = 0 To _dt.Rows.Count - 1
                If _dt.Rows(i).RowState = DataRowState.Unchanged Then
                    _dt.Rows(i).SetAdded()
                End If
                _dt.Rows(i).EndEdit()
            Next
            If CNN.State <> ConnectionState.Open Then CNN.Open()
            da.InsertCommand = SQLCmd
            With da.InsertCommand
                .Connection = CNN
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "GJ_spJournalEntryReID_Save"
                ' Each parameter takes its value from the named column of the row being sent;
                ' DocumentID feeds @ID1 and the new DocID feeds @ID2.
                .Parameters.Add("@MRowID", SqlDbType.VarChar, 50, "MRowID")
                .Parameters.Add("@AutomaticText", SqlDbType.VarChar, 30, "AutomaticText")
                .Parameters.Add("@ID1", SqlDbType.VarChar, 30, "DocumentID")
                .Parameters.Add("@ID2", SqlDbType.VarChar, 30, "DocID")
            End With
            da.UpdateCommand = da.InsertCommand
            Dim tbl As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row qualifies, for example when the list is
            ' empty.
            If tbl IsNot Nothing Then da.Update(tbl)
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            da.Dispose()
            SQLCmd.Dispose()
            SQLComm.Dispose()
            CNN.Dispose()
        End Try
    End Function
#End Region
#Region "-ActionBar -"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        If BefDetail() = False Then Exit Sub
        DataLoad()
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        If BefDetail() = False Then Exit Sub
        NewID()
    End Sub
    Private Sub cmb_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBranchID.SelectedIndexChanged, cmbPeriodID.SelectedIndexChanged, cmbTransID.SelectedIndexChanged, cmbiData.SelectedIndexChanged
        ' Drops the loaded rows so that entries fetched under the old filter cannot be renumbered
        ' or saved under the new one.
        _dt.Rows.Clear()
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Save() Then
            JS_sAuditLog(MenuID, "Re AutoID", cmbBranchID.Text & "-" & cmbPeriodID.Text & "-" & cmbTransID.Text & "-" & cmbiData.Text, 0D)
            DataLoad()
        End If
    End Sub
#End Region

End Class
