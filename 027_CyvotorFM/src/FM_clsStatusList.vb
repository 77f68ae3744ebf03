' Keeps one status record in properties and moves it to and from the database through three stored
' procedures: find, save and delete. DataGet turns an ID into a WHERE clause and hands it to
' DataLoad, which refreshes DataList and BindSource. DataGet then copies row 0 into StatusName,
' IsLocked, CreatorID and CreatedDate. DataSave and DataDel act on the current StatusID, each in a
' separate transaction, and show the error text and return False on any exception. DataExists
' checks an ID without disturbing the loaded list.
Option Explicit On
Option Strict On

Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Imports Cyvotor.FR

Imports System.Data
Imports System.Data.SqlClient

Public Class FM_clsStatusList

#Region "Khai bao tu"
    Public Property MenuAllow As JS_MenuAllow
    Public Property StatusID As String
    Public Property StatusName As String

    Public Property IsLocked As Boolean = False
    Public Property CreatorID As String
    Public Property CreatedDate As Date

    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource()
#End Region 'Khai bao tu

#Region "Xu ly du lieu"
    Public Sub DataLoad(ByVal _Where As String)
        Dim sSQLs As String() = New String() {"@Where"}
        Dim oParams As Object() = New Object() {_Where}

        If DataList Is Nothing Then
            DataList = New DataTable()
        End If
        DataList = Data.JS_fReturnDataTable("FM_spStatusList_Find", sSQLs, oParams, True)
        ' Rebinding makes controls bound to BindSource show the fresh rows.
        BindSource.DataSource = DataList
    End Sub
    Public Sub DataGet(ByVal _ID As String)
        StatusID = _ID
        ' Doubling single quotes keeps the ID within the quoted literal. For example, 'X' becomes
        ' " WHERE (StatusID='''X''')".
        Dim _Where As String = " WHERE (StatusID='" + Replace(StatusID, "'", "''") + "')"
        DataLoad(_Where)
        ' An unmatched ID leaves the previous StatusName, IsLocked, CreatorID and CreatedDate in
        ' place.
        If DataList.Rows.Count > 0 Then
            StatusName = CType(DataList.Rows(0)("StatusName"), String)

            IsLocked = CType(DataList.Rows(0)("IsLocked"), Boolean)
            CreatorID = CType(DataList.Rows(0)("CreatorID"), String)
            CreatedDate = CType(DataList.Rows(0)("CreatedDate"), Date)
        End If
    End Sub
    ''' <summary>
    ''' Sends StatusID, StatusName and IsLocked from the properties. The creator is taken from
    ''' JS_UserID, and CreatedDate is not passed.
    ''' </summary>
    Public Function DataSave() As Boolean
        Dim bReturn as Boolean = False

        Dim Serverconnection As New SqlConnection(AP_Code.CNN())
        Dim Servercommand As New SqlCommand()

        Dim sqlTran As SqlTransaction

        Try
            Serverconnection.Open()
            sqlTran = Serverconnection.BeginTransaction("A")
            With Servercommand
                .Connection = Serverconnection
                ' Zero disables the command timeout, so a slow procedure is never cut off.
                .CommandTimeout = 0
                .Transaction = sqlTran
                .Parameters.Clear()
      
				.CommandType = CommandType.StoredProcedure
				.CommandText = "FM_spStatusList_Save"

                .Parameters.AddWithValue("@StatusID", StatusID)
                .Parameters.AddWithValue("@StatusName", StatusName)


                .Parameters.AddWithValue("@IsLocked", IsLocked)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)

                .ExecuteNonQuery()
            End With

            sqlTran.Commit()
            bReturn = True

        Catch ex As Exception
            ' A failing rollback is swallowed so that the original exception message still reaches
            ' the user.
            Try
                sqlTran.Rollback()
            Catch exRollback As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Cleanup runs on every path, closing the connection and disposing both objects.
            Serverconnection.Close()
            Serverconnection.Dispose()
            Servercommand.Dispose()
        End Try

        return bReturn
    End Function
    ''' <summary>
    ''' Deletes the record named by the StatusID property, so set that property first.
    ''' </summary>
    Public Function DataDel() As Boolean
        Dim bReturn as Boolean = False

        Dim Serverconnection As New SqlConnection(AP_Code.CNN())
        Dim Servercommand As New SqlCommand()

        Dim sqlTran As SqlTransaction

        Try
            Serverconnection.Open()
            sqlTran = Serverconnection.BeginTransaction("A")
            With Servercommand
                .Connection = Serverconnection
                .CommandTimeout = 0
                .Transaction = sqlTran
                .Parameters.Clear()
      
				.CommandType = CommandType.StoredProcedure
				.CommandText = "FM_spStatusList_Del"

                .Parameters.AddWithValue("@StatusID", StatusID)

                .ExecuteNonQuery()
            End With

            sqlTran.Commit()
            bReturn = True

        Catch ex As Exception
            Try
                sqlTran.Rollback()
            Catch exRollback As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Serverconnection.Close()
            Serverconnection.Dispose()
            Servercommand.Dispose()
        End Try

        return bReturn
    End Function

    ''' <summary>
    ''' Only the row count matters. The query goes to a local table, so the bound DataList is
    ''' unaffected.
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String = " WHERE (StatusID='" + Replace(_ID, "'", "''") + "')"
        Dim dt As New DataTable()
        Dim sSQLs As String() = New String() {"@Where"}
        Dim oParams As Object() = New Object() {_Where}

        dt = Data.JS_fReturnDataTable("FM_spStatusList_Find", sSQLs, oParams, True)

        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub DataPrint()
        Dim _JS_MenuRun As New JS_MenuRun()
        With _JS_MenuRun
            ' MenuAllow must be assigned before printing. The printed query covers the whole
            ' status table regardless of any loaded filter.
            .ReportID = MenuAllow.MenuID
            .ModuleID = "FM"
            .SQL = "SELECT * FROM FM_tblStatusList"
            .CanPrt = MenuAllow.CanPrt
        End With
        MenuFR.JS_MenuFR(_JS_MenuRun)
    End Sub
#End Region 'Xu ly du lieu

End Class
