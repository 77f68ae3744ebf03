' Copies menu permissions from the user in UserID to other users, one module at a time. On load,
' two grids are set up with a Selected check column. The user grid gets non-admin users other than
' UserID who are flagged for the current application, and the module grid gets the rows returned
' by AP_spModuleList_Get. Save pairs every ticked user with every ticked module and calls Copy for
' each pair, which runs AP_spMenuAllow_Copy in its own transaction. UserID must be set before the
' form loads, because the user query excludes it and Copy uses it as the source.
Imports System.Data.SqlClient
Imports Cyvotor.Libs

Public Class AP_frmMenuAllowCopy
    Public Property UserID As String
    Public Property UserName() As String
        Get
            Return txtUserName.Text
        End Get
        Set(ByVal value As String)
            txtUserName.Text = value
        End Set
    End Property

#Region "[LOADING]"
    Private Sub GridU()
        Dim Grid As New Cyvotor.Libs.JS_GridCol("APCU", dgvUser)
        With dgvUser
            ' Column auto-generation is off, so the bound table shows only through columns the
            ' grid already has.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
            .CreateCheck("Selected")
        End With
    End Sub
    Private Sub GridM()
        Dim Grid As New Cyvotor.Libs.JS_GridCol("APCM", dgvModule)
        With dgvModule
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
            .CreateCheck("Selected")
        End With
    End Sub
    Private Sub DataLoad()
        Dim dtUser As New DataTable
        Dim dtModule As New DataTable
        Dim ColName(0) As String
        Dim ColValue(0) As Object
        Dim SQL As String
        ' AP_Application picks the flag that filters users: 0 uses IsERP, 1 uses IsHRM, and any
        ' other value uses IsSME. Each query returns Selected as a false bit, so every row starts
        ' unticked.
        Select Case Cyvotor.Libs.Common.AP_Application
            Case 0
                SQL = "SELECT CONVERT(BIT,0) AS Selected, UserID, UserName FROM AP_tblUserList " & _
                      "WHERE (UserID<>@UserID) AND (IsAdmin=0) AND (IsERP=1) ORDER BY IsGroup, UserID"
            Case 1
                SQL = "SELECT CONVERT(BIT,0) AS Selected, UserID, UserName FROM AP_tblUserList " & _
                      "WHERE (UserID<>@UserID) AND (IsAdmin=0) AND (IsHRM=1) ORDER BY IsGroup, UserID"
            Case Else
                SQL = "SELECT CONVERT(BIT,0) AS Selected, UserID, UserName FROM AP_tblUserList " & _
                      "WHERE (UserID<>@UserID) AND (IsAdmin=0) AND (IsSME=1) ORDER BY IsGroup, UserID"
        End Select

        ColName(0) = "@UserID" : ColValue(0) = UserID
        dtUser = Cyvotor.Libs.Data.JS_fReturnDataTable(SQL, ColName, ColValue, False)
        dgvUser.DataSource = dtUser

        ' ReDim without Preserve gives fresh two-element arrays for the module procedure's
        ' parameters.
        ReDim ColName(1), ColValue(1)
        ColName(0) = "@iApp" : ColValue(0) = Cyvotor.Libs.Common.AP_Application
        ColName(1) = "@LangID" : ColValue(1) = Cyvotor.Libs.Common.JS_Lang
        SQL = "AP_spModuleList_Get"
        dtModule = Cyvotor.Libs.Data.JS_fReturnDataTable(SQL, ColName, ColValue, True)
        dgvModule.DataSource = dtModule
    End Sub
    Private Sub AP_frmMenuAllowCopy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call GridU()
        Call GridM()
        Call DataLoad()
        Me.JS_ActionBar1.CloseEnable = True
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Every ticked user is paired with every ticked module, so 2 users and 3 modules make 6
        ' Copy calls. A failed call ends the save without setting DialogResult, and pairs already
        ' copied stay committed.
        For i As Integer = 0 To dgvUser.RowCount - 1
            If Cyvotor.Libs.Funs.JS_fC01(dgvUser.Item("Selected", i).Value) = 0 Then Continue For
            Dim iUserID As String = dgvUser.Item("UserID", i).Value
            For y As Integer = 0 To dgvModule.RowCount - 1
                If Cyvotor.Libs.Funs.JS_fC01(dgvModule.Item("Selected", y).Value) = 0 Then Continue For
                Dim iModuleID As String = dgvModule.Item("ModuleID", y).Value
                If Copy(iUserID, iModuleID) = False Then Exit Sub
            Next
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
#End Region
#Region "[FUNCTION]"
    Private Function Copy(ByVal _UserID2 As String, _
                          ByVal _ModuleID As String) As Boolean
        ' The result stays False unless the commit below succeeds.
        Copy = False

        Dim Cmd As New SqlCommand
        Dim Cnn As New SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN())
        Dim Sta As SqlTransaction = Nothing
        Try
            Cnn.Open()
            Sta = Cnn.BeginTransaction("A")
            With Cmd
                .Connection = Cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = Sta
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spMenuAllow_Copy"
                ' @UserID1 is the form's own UserID, the user copied from; @UserID2 is the ticked
                ' target user.
                .Parameters.AddWithValue("@UserID1", UserID)
                .Parameters.AddWithValue("@UserID2", _UserID2)
                .Parameters.AddWithValue("@ModuleID", _ModuleID)
                .Parameters.AddWithValue("@iApp", Cyvotor.Libs.Common.AP_Application)
                .ExecuteNonQuery()
            End With
            Sta.Commit()
            Copy = True
        Catch ex As Exception
            ' Rollback has its own Try because Sta is still Nothing if Open or BeginTransaction
            ' failed. The error is then shown and False is returned.
            Try : Sta.Rollback() : Catch exRollback As Exception : End Try
            Cyvotor.Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released on success and on failure alike.
            Cnn.Close() : Cnn.Dispose() : Cmd.Dispose()
        End Try
    End Function
#End Region
End Class
