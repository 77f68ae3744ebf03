Imports System.Data.SqlClient
Imports Cyvotor.Libs

''' <summary>
''' Per user, how many days before (iDate1) and after (iDate2) today entries may be dated when iLocked
''' is on; JS_DateLocked and AP_spDateLocked_Get read these rows. Every user is listed by
''' AP_spDateLocked_Load and every row is written back by AP_spDateLocked_Save.
''' </summary>
Public Class AP_frmDateLocked
    Private _dt As New DataTable

    Private Sub Grid()
        Dim src As New JS_GridCol(Me.MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
        End With
    End Sub
    Private Sub DataLoad()
        ' Replaces the table, discarding unsaved edits; Undo relies on this.
        _dt = Data.JS_fReturnDataTable("AP_spDateLocked_Load", True)
        dgvList.DataSource = _dt
        JS_ActionBar1.Status = 1
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        DataLoad()
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Save() Then
            DataLoad()
            Subs.JS_sAuditLog(MenuID, "Edit", "", 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The rows are the users; none is added or removed here.
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToDeleteRows = False
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub
    Private Function Save() As Boolean
        ' Pushes the cell still being edited into _dt.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Dim _Command As New SqlCommand()
        With _Command
            .CommandText = "AP_spDateLocked_Save"
            .Parameters.Add("@UserID", SqlDbType.NVarChar, 50, "UserID")
            .Parameters.Add("@iLocked", SqlDbType.TinyInt, 1, "iLocked")
            .Parameters.Add("@iDate1", SqlDbType.Int, 4, "iDate1")
            .Parameters.Add("@iDate2", SqlDbType.Int, 4, "iDate2")
        End With
        ' Every row is sent, edited or not, through the same procedure.
        Return Data.JS_fExecuteDataTable(_dt, _Command)
    End Function
End Class
