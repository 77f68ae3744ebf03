' Lists client records in a read-only grid and lets the user lock, unlock or delete them. Pressing
' Add calls DataLoad, which makes a fresh session ID, has SaveTmp copy the rows loaded by _Client
' into a temporary store under that ID, then reads them back by the same ID and binds them to
' dgvList. Edit flips the selected client's lock flag and then runs DataLoad again. Rows are
' colored by their status text as they paint.
Imports Cyvotor.Libs
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing

Public Class AP_frmClient : Inherits Libs.JS_Form
  Dim _Client As New Libs.JS_Client
  Dim _dt As New DataTable
  Private WithEvents bds As New BindingSource
#Region "---[ PROC ]-------------------------------------------------------------------------------------------"
  Private Sub Grid()
    Dim GrdCol As New Libs.JS_GridCol(Me.MenuID, dgvList)
    With dgvList
      .AutoGenerateColumns = False
      .AllowUserToAddRows = False
      .AllowUserToDeleteRows = False
      .ReadOnly = True
    End With
  End Sub
  Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Grid()
    Status = 1
    CanAdd = True
    JS_ActionBar1.AddEnable = True
  End Sub
  Private Sub DataLoad()
    ' SaveTmp sends RowID as @SessionID, so it must be set first. The read below uses the same ID,
    ' so it only sees rows written by this call.
    RowID = Libs.Funs.JS_NewID
    ' If loading or saving fails, the grid keeps whatever it was showing before.
    If SaveTmp() = False Then Exit Sub
    Dim dt As New DataTable
    dt = Libs.Data.JS_fReturnDataTable("UT_spClientTmp", New String() {"@SessionID", "@DataName"}, _
                                  New Object() {Me.RowID, Libs.CNN.JS_SQLData}, True)
    dgvList.DataSource = dt
    ' Delete follows Edit, so both are enabled only when either role check is true.
    JS_ActionBar1.EditEnable = Libs.Common.JS_IsWelvoTro OrElse Libs.Common.JS_IsAdmin
    JS_ActionBar1.DelEnable = JS_ActionBar1.EditEnable
  End Sub
  Private Function SaveTmp() As Boolean
    Dim tbl As DataTable
    ' If the load fails, nothing touches the database and DataLoad stops.
    If _Client.ClientLoad = False Then Return False
    tbl = _Client.Client_Load
    Dim Result As Boolean = False
    Dim InsCMD As New SqlClient.SqlCommand
    Dim UpCMD As New SqlClient.SqlCommand
    Dim conn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
    Dim da As New SqlClient.SqlDataAdapter
    ' Unchanged rows are marked Added so that GetChanges picks them up and the adapter sends them
    ' through InsertCommand. Deleted rows are skipped, so they are never sent.
    For i As Integer = 0 To tbl.Rows.Count - 1
      If tbl.Rows(i).RowState = DataRowState.Deleted Then
      Else
        If tbl.Rows(i).RowState = DataRowState.Unchanged Then tbl.Rows(i).SetAdded()
        tbl.Rows(i).EndEdit()
      End If
    Next
    Try
      If conn.State <> ConnectionState.Open Then conn.Open()
      da.InsertCommand = InsCMD
      With da.InsertCommand
        .Connection = conn
        ' A timeout of 0 lets the command run with no time limit.
        .CommandTimeout = 0
        .CommandType = CommandType.StoredProcedure
        .Parameters.Clear()
        .CommandText = "UT_spClientTmp_Save"
        ' The session ID is one fixed value for every row. The other parameters are mapped to
        ' source columns and filled from each row as it is sent.
        .Parameters.AddWithValue("@SessionID", RowID)
        .Parameters.Add("@ClientID", SqlDbType.VarChar, 50, "ClientID")
        .Parameters.Add("@CompanyID", SqlDbType.VarChar, 50, "CompanyID")
        .Parameters.Add("@SiteKeyID", SqlDbType.VarChar, 50, "SiteKeyID")
        .Parameters.Add("@DataName", SqlDbType.VarChar, 50, "DataName")
        .Parameters.Add("@BranchID", SqlDbType.VarChar, 50, "BranchID")
        .Parameters.Add("@iCount", SqlDbType.Int, 18, "iCount")
        .Parameters.Add("@Net_AddressIP", SqlDbType.VarChar, 50, "Net_AddressIP")
        .Parameters.Add("@Net_AddressID", SqlDbType.VarChar, 50, "Net_AddressID")
        .Parameters.Add("@ClientName", SqlDbType.VarChar, 50, "ClientName")
        .Parameters.Add("@LastUsedDate", SqlDbType.DateTime, 50, "LastUsedDate")
        .Parameters.Add("@IsLocked", SqlDbType.Bit, 50, "IsLocked")
        .Parameters.Add("@CreatorID", SqlDbType.VarChar, 50, "CreatorID")
        .Parameters.Add("@CreatedDate", SqlDbType.DateTime, 50, "CreatedDate")
      End With
      ' Modified rows go through the same save procedure, so one procedure handles both inserts
      ' and updates.
      da.UpdateCommand = da.InsertCommand
      ' GetChanges returns Nothing when there are no added or modified rows, for example an empty
      ' table. Update is then skipped, but Result still becomes True.
      Dim dtUpdate As DataTable = tbl.GetChanges(DataRowState.Added Or DataRowState.Modified)
      If Not dtUpdate Is Nothing Then da.Update(dtUpdate)
      Result = True
    Catch ex As Exception
      Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
    Finally
      ' Dispose closes the connection on success and on error alike.
      conn.Dispose()
    End Try
    Return Result
  End Function
  Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
    DataLoad()
  End Sub

  Private Sub dgvList_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
    With dgvList
      ' This is an exact text match: only "Online" shows green, and every other status shows
      ' orange-red.
      If .Item("StatusName", e.RowIndex).Value.ToString.Equals("Online") Then
        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Green
      Else
        .Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.OrangeRed
      End If
    End With
  End Sub

  Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
    With dgvList
      ' With no selected cell, nothing is deleted.
      If .CurrentCell Is Nothing Then Exit Sub
      _Client.Del(.Item("ClientID", .CurrentCell.RowIndex).Value)
    End With
  End Sub

  Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
    With dgvList
      If .CurrentCell Is Nothing Then Exit Sub
      ' Passes the negation of the row's current IsLocked value, which toggles the lock. The
      ' DataLoad that follows reloads the grid under a new session so the change shows.
      _Client.Locked(.Item("ClientID", .CurrentCell.RowIndex).Value, Not .Item("IsLocked", .CurrentCell.RowIndex).Value)
    End With
    DataLoad()
  End Sub

#End Region
End Class
