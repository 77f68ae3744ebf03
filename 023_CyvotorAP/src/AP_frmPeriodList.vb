Imports System.Data.SqlClient
Imports Cyvotor.Libs

''' <summary>
''' Accounting periods (AP_tblPeriodList). Add builds the year in the box through JS_DateList (its days,
''' weeks, months and quarters); Edit changes a period's payroll dates and lock, written back by
''' AP_spPeriodList_Save.
''' </summary>
Public Class AP_frmPeriodList
    ''' <summary>
    ''' All periods in PeriodID order, edited in place in the grid and sent back row by row.
    ''' </summary>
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
        _dt = Data.JS_fReturnDataTable("SELECT * FROM AP_tblPeriodList ORDER BY PeriodID", False)
        dgvList.DataSource = _dt
        ' Edit is offered only when periods exist.
        JS_ActionBar1.Status = IIf(_dt.Rows.Count > 0, 1, 0)
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Limits the year box to 2000 through 2100 and starts it at the current year. No thousands
        ' separator is shown (2000, not 2,000).
        nudYearID.Minimum = 2000
        nudYearID.Maximum = 2100
        nudYearID.ThousandsSeparator = False
        nudYearID.Value = Today.Year
        Grid()
        DataLoad()
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Dim _DateList As New JS_DateList
        ' The box's Decimal is converted to Integer for Save; the grid reloads and the year is
        ' logged only when Save returns True.
        If _DateList.Save(CInt(nudYearID.Value)) Then
            DataLoad()
            Subs.JS_sAuditLog(MenuID, "Add", nudYearID.Value.ToString(), 0)
        End If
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
        ' Periods come only from a built year, so rows are neither added nor removed in the grid.
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToDeleteRows = False
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub
    Private Function Save() As Boolean
        ' Commits the active cell so its value reaches _dt before sending.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Dim _Command As New SqlCommand()
        With _Command
            .CommandText = "AP_spPeriodList_Save"
            ' Only the period key, the two payroll dates and the lock are written back; the other
            ' columns shown are not sent.
            .Parameters.Add("@PeriodID", SqlDbType.NVarChar, 7, "PeriodID")
            .Parameters.Add("@HRDate1", SqlDbType.DateTime, 8, "HRDate1")
            .Parameters.Add("@HRDate2", SqlDbType.DateTime, 8, "HRDate2")
            .Parameters.Add("@IsLocked", SqlDbType.Bit, 1, "IsLocked")
        End With
        ' Sends every row of _dt through the command and returns its success.
        Return Data.JS_fExecuteDataTable(_dt, _Command)
    End Function
End Class
