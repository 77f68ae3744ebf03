' Holds one user's per-module schedule permission flags, which are read and written through stored
' procedures. DataLoad fills DataList from AP_spScheduleAllow_Get and binds it to BindSource.
' DataGet calls DataLoad with the UserID property and copies the first row's flags into the Is
' properties. DataSave sends every row of DataList that is not deleted to AP_spScheduleAllow_Save,
' so DataLoad must have run first.
Namespace Cyvotor.ERP
Public Class AP_clsScheduleAllow
    ''' <summary>
    ''' BindSource is created here so that DataLoad can assign its DataSource without checking for
    ''' null.
    ''' </summary>
    Public Sub New()
        BindSource = New BindingSource
    End Sub
    Public Property MenuAllow() As Libs.JS_MenuAllow
    Public Property DataList As DataTable
    Public Property BindSource As BindingSource
#Region " Property "
    Public Property UserID As String
    Public Property IsSO() As Boolean
    Public Property IsPO() As Boolean
    Public Property IsPP() As Boolean
    Public Property IsPM() As Boolean
    Public Property IsOM() As Boolean
    Public Property IsFM() As Boolean
    Public Property IsERP() As Boolean
    Public Property IsHRM() As Boolean
#End Region
#Region " Load - Get - Save "
    ''' <summary>
    ''' Each call replaces DataList with a new table, so anything bound to BindSource sees the fresh
    ''' rows and any earlier unsaved edits are lost.
    ''' </summary>
    Public Sub DataLoad(ByVal _UserID As String)
        Dim Params() As String = {"@UserID"}
        Dim Values() As Object = {_UserID}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Libs.Data.JS_fReturnDataTable("AP_spScheduleAllow_Get", Params, Values, True)
        BindSource.DataSource = DataList
    End Sub
    ''' <summary>
    ''' UserID must be set before calling. If no rows come back, the flag properties keep their
    ''' previous values.
    ''' </summary>
    Public Sub DataGet()
        DataLoad(UserID)
        If DataList.Rows.Count > 0 Then
            IsSO = DataList.Rows(0)("IsSO")
            IsPO = DataList.Rows(0)("IsPO")
            IsPP = DataList.Rows(0)("IsPP")
            IsPM = DataList.Rows(0)("IsPM")
            IsOM = DataList.Rows(0)("IsOM")
            IsFM = DataList.Rows(0)("IsFM")
            IsHRM = DataList.Rows(0)("IsHRM")
            IsERP = DataList.Rows(0)("IsERP")

        End If

    End Sub
    Public Function DataSave() As Boolean
        DataSave = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Dim cmd2 As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Try
            ' Unchanged rows are marked Added so that GetChanges below picks them up as well.
            ' Deleted rows are skipped and never sent.
            For i As Integer = 0 To DataList.Rows.Count - 1
                If DataList.Rows(i).RowState = DataRowState.Deleted Then
                Else
                    If DataList.Rows(i).RowState = DataRowState.Unchanged Then DataList.Rows(i).SetAdded()
                    DataList.Rows(i).EndEdit()
                End If
            Next
            If cnn.State = ConnectionState.Open = False Then cnn.Open()
            da.InsertCommand = cmd
            With da.InsertCommand
                .Connection = cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "AP_spScheduleAllow_Save"
                .Parameters.Add("@UserID", SqlDbType.VarChar, 50, "UserID")
                .Parameters.Add("@IsSO", SqlDbType.Bit, 2, "IsSO")
                .Parameters.Add("@IsPO", SqlDbType.Bit, 2, "IsPO")
                .Parameters.Add("@IsPP", SqlDbType.Bit, 2, "IsPP")
                .Parameters.Add("@IsPM", SqlDbType.Bit, 2, "IsPM")
                .Parameters.Add("@IsOM", SqlDbType.Bit, 2, "IsOM")
                .Parameters.Add("@IsFM", SqlDbType.Bit, 2, "IsFM")
                .Parameters.Add("@IsHRM", SqlDbType.Bit, 2, "IsHRM")
                .Parameters.Add("@IsERP", SqlDbType.Bit, 2, "IsERP")

            End With
            ' Insert and update share one command, so new and modified rows both go through the
            ' same save procedure. It receives UserID and all eight flags, each mapped from the
            ' row's column of the same name.
            da.UpdateCommand = da.InsertCommand
            Dim dt As DataTable = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dt Is Nothing = False Then da.Update(dt)
            ' The function returns True only when no exception occurred. Otherwise the error text
            ' goes to JS_sErrShow and the result stays False. The connection is disposed in either
            ' case.
            DataSave = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Dispose()
        End Try
    End Function
#End Region
End Class
End Namespace
