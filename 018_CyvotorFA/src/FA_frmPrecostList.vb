' Lists records in a grid, lets the user add them through a dialog and delete them through a
' stored procedure, and adds a grid context menu that prepares and shows a report. On load the
' grid is configured and then refreshed, and the same refresh runs after a successful add or
' delete. Each search first saves a session record, then fills the grid from a stored procedure.
' The context menu builds a run object, fills a per-output table through a stored procedure, and
' shows the report only if that call succeeded.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data
Imports System.Data.SqlClient
Public Class FA_frmPrecostList
  Dim _dt As New DataTable
  Private WithEvents bds As BindingSource = New BindingSource

  ''' <summary>
  ''' Must run before the first dgvList.Find, as Me_Load does, so the grid is set up as read-only
  ''' with its search and summary bars in place.
  ''' </summary>
  Private Sub Grid()
    Dim ColW As New JS_GridCol(MenuID, dgvList)
    With dgvList
      .AutoGenerateColumns = False
      .AllowUserToAddRows = False
      .AllowUserToDeleteRows = False
      .IsUsedID = True
      .IsUseAdvMenu = True
      .IsUseSearchBar = True
      .IsUseSummaryBar = True
      .ReadOnly = True
      .CreatePanel()
      ' The condition refers to alias F and keeps open rows whose PreAmt exceeds AlloAmt; for
      ' example 100 against 100 gives 0 and is excluded.
      .SQLNoRow = "(F.IsClosed=0) AND (F.PreAmt-F.AlloAmt>0)"
      .SQLException = ""
    End With
  End Sub

  Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    Grid()
    dgvList.Find()
  End Sub

  ''' <summary>
  ''' If Save12 returns False the search stops, so the grid keeps its earlier rows and Status is
  ''' left unchanged.
  ''' </summary>
  Private Sub Find(ByVal _Where As String)
    With New JS_Session
      .CFID = "BranchID"
      .SessionID = RowID
      .CodeID = "%"
      .iAllow = 1
      If Not .Save12 Then Exit Sub
    End With

    Dim pas() As String = {"@SessionID", "@Where", "@OutputName"}
    ' Values pair with the names in pas by position, so both arrays must keep the same order.
    Dim obs() As Object = {RowID, _Where, JS_OutputName}
    _dt = JS_fReturnDataTable("FA_spPrecostList_Find", pas, obs, True)
    dgvList.DataSource = _dt
    Status = IIf(dgvList.RowCount > 0, 1, 0)
  End Sub

  Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
    Find(dgvList.SQLWhere)
  End Sub

  Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
    With New FA_frmPrecostGet
      .MenuAllow = MenuAllow
      ' The list is refreshed only when the dialog returns OK.
      If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then dgvList.Find()
    End With
  End Sub

  Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
    ' Takes the key from the row that holds the current cell.
    Dim PreRowID As String = dgvList("PreRowID", dgvList.CurrentCell.RowIndex).Value
    If Del(PreRowID) Then dgvList.Find()
  End Sub

  ''' <summary>
  ''' Returns True only after the commit; on any exception it rolls back, shows the message and
  ''' returns False, and the Finally block closes and disposes the connection and command in both
  ''' cases.
  ''' </summary>
  Private Function Del(ByVal _PreRowID) As Boolean
    Dim Bol As Boolean = False
    Dim Cmd As New SqlCommand
    Dim cnn As New SqlConnection(AP_Code.CNN)
    Dim Tran As SqlTransaction = Nothing
    Try
      cnn.Open()
      Tran = cnn.BeginTransaction("A")
      With Cmd
        .Connection = cnn
        .CommandTimeout = 0
        .Transaction = Tran
        .Parameters.Clear()
        .CommandType = CommandType.StoredProcedure
        .CommandText = "FA_spPrecostList_Del"
        .Parameters.AddWithValue("@PreRowID", _PreRowID)
        .ExecuteNonQuery()
      End With

      Tran.Commit()
      bds.EndEdit()
      Bol = True
    Catch ex As Exception
      ' Rollback errors are swallowed so the original error message is the one shown.
      Try
        Tran.Rollback()
      Catch ex2 As Exception

      End Try
      JS_sErrShow(ex.Message, "Thông báo lỗi ...")
    Finally
      cnn.Close()
      cnn.Dispose()
      Cmd.Dispose()
    End Try
    Return Bol
  End Function

End Class

<System.ComponentModel.ToolboxItem(False)> _
Public Class FA_ContextMenu
  Inherits JS_ContextMenu

  ''' <summary>
  ''' Only the "FAD" tag leads to any action; every other tag is ignored.
  ''' </summary>
  Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.MenuClick
    Dim FR As New JS_MenuRun
    With FR
      .Load(MenuRun.ReportID)
      .ModuleID = "FA"
      .ItemID = MenuRun.EntryID
    End With
    Select Case sender.Tag
      Case "FAD"
        If RunSPFAD(FR) Then MenuFR.JS_MenuFR(FR)
      Case Else
    End Select
  End Sub

  Function RunSPFAD(ByVal _FR As JS_MenuRun) As Boolean
    ' The table name comes from JS_OutputName, so the stored procedure below must fill that same
    ' table before the report reads it; for output name X the query reads [zX_FA_tmpCardDetail].
    _FR.SQL = "SELECT * FROM [z" & JS_OutputName & "_FA_tmpCardDetail]"
    _FR.ReportID = "FAY12"

    Dim Bol As Boolean = False
    Dim Cmd As New SqlCommand
    Dim cnn As New SqlConnection(AP_Code.CNN)
    Try
      cnn.Open()
      With Cmd
        .Connection = cnn
        .CommandTimeout = 0
        .Parameters.Clear()
        .CommandType = CommandType.StoredProcedure
        .CommandText = "FA_rptCardDetail"
        .Parameters.AddWithValue("@SessionID", _FR.SessionID)
        .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
        .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
        ' ItemID was set from MenuRun.EntryID in Me_MenuClick.
        .Parameters.AddWithValue("@AssetID", _FR.ItemID)
        .Parameters.AddWithValue("@iData", _FR.iData)
        .Parameters.AddWithValue("@OutputName", JS_OutputName)
        .ExecuteNonQuery()
      End With
      Bol = True
    Catch ex As Exception
      JS_sErrShow(ex.Message, "Thông báo lỗi ...")
    Finally
      cnn.Close()
      cnn.Dispose()
      Cmd.Dispose()
    End Try
    Return Bol
  End Function
End Class
