' Lists the other non-admin users enabled for the current application so any number can be ticked,
' then on save runs AP_spGridSave_Copy with GridID, UserID1 and each ticked user. The caller must
' set UserID1, GridID and UserName before the form loads, since Load builds the grid and queries
' with them. Each ticked user is copied in its own transaction, in grid order.
Imports System.Data.SqlClient
Imports Cyvotor.Libs.AP

''' <summary>Sao chep quyen Grid tu mot nguoi dung cho nhung nguoi dung khac</summary>
Public Class JS_frmGridSaveCopy
    Public Property UserID1() As String
    Public Property GridID() As String
    Public Property UserName() As String


#Region "Grid"
    Private Sub GridU()
        Dim J As New JS_GridCol("APCU", dgvUser)

        With Me.dgvUser
            .AutoGenerateColumns = False

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
            ' Ticking this column is what SaveClick later reads row by row.
            .CreateCheck("Selected")
        End With

    End Sub

#End Region

#Region "Load Grid"
    'LoadGrid
    Private Sub DataLoad()
        Dim T As New DataTable
        Dim _SQL As String
        Select Case AP_Application
            Case eApplicationID.ERP
                ' CONVERT(BIT,0) starts every row unticked; the source user and admins are left
                ' out, and only the IsERP, IsHRM or IsSME flag differs between the three queries.
                _SQL = "SELECT CONVERT(BIT,0) AS Selected, UserID, UserName FROM AP_tblUserList WHERE (UserID<>@UserID) AND (IsAdmin=0) AND (IsERP=1) ORDER BY IsGroup, UserID"
            Case eApplicationID.HRM
                _SQL = "SELECT CONVERT(BIT,0) AS Selected, UserID, UserName FROM AP_tblUserList WHERE (UserID<>@UserID) AND (IsAdmin=0) AND (IsHRM=1) ORDER BY IsGroup, UserID"
            Case Else
                _SQL = "SELECT CONVERT(BIT,0) AS Selected, UserID, UserName FROM AP_tblUserList WHERE (UserID<>@UserID) AND (IsAdmin=0) AND (IsSME=1) ORDER BY IsGroup, UserID"
        End Select
        Dim SQL As String = _SQL
        T = JS_fReturnDataTable(SQL, New String() {"@UserID"}, New Object() {UserID1}, False)
        dgvUser.DataSource = T

    End Sub
#End Region

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CanEdit = True
        txtUserName.Text = UserName
        GridU()
        DataLoad()
        JS_ActionBar1.CloseEnable = True

    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        Dim UserID2 As String
        Dim Selected As Boolean
        'Update
        For I As Integer = 0 To dgvUser.RowCount - 1
            ' A non-zero result from JS_fC01 counts as ticked.
            Selected = (JS_fC01(dgvUser("Selected", I).Value) <> 0)
            If Not Selected Then Continue For
            UserID2 = dgvUser("UserID", I).Value

            ' The first failure stops the loop: users copied before it stay committed, later ones
            ' are skipped, and DialogResult is not set to OK, so the form stays open.
            If Not Copy(UserID2) Then Exit Sub

        Next I

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Function Copy(ByVal _UserID2 As String) As Boolean
        Dim isReturn As Boolean = False
        Dim mySQL As New SqlClient.SqlCommand
        Dim myCNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim myTrans As SqlClient.SqlTransaction = Nothing

        Try
            myCNN.Open()
            myTrans = myCNN.BeginTransaction("A")

            With mySQL
                .Connection = myCNN
                ' Zero removes the command timeout, so a long copy is never cut off.
                .CommandTimeout = 0
                .Transaction = myTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "AP_spGridSave_Copy"
                .Parameters.AddWithValue("@GridID", GridID)
                .Parameters.AddWithValue("@UserID1", UserID1)
                .Parameters.AddWithValue("@UserID2", _UserID2)

                .ExecuteNonQuery()
            End With

            myTrans.Commit()
            isReturn = True
        Catch ex As Exception
            ' A failing rollback, including when Open failed and myTrans is still Nothing, is
            ' swallowed so the original error message is the one shown.
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so every call releases its own connection.
            myCNN.Close()
            myCNN.Dispose()
            mySQL.Dispose()
        End Try
        Return isReturn
    End Function
End Class
