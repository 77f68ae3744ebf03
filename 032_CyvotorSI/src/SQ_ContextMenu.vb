' Quotation context menu that acts on the clicked item's Tag. It first builds a JS_MenuRun from
' the current MenuRun: report, row, entry ID, module "SI", option 9 and a caption. "SQ" opens the
' quotation transaction. "SQS" and "SQO" run a stored procedure with that object's filters and
' open JS_MenuFR only if the procedure succeeds. Both run functions point _FR.SQL at a table named
' with JS_OutputName, the same value sent as @OutputName.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Cyvotor.Libs
Imports System.Data
Imports System.Data.SqlClient
<ToolboxItem(False)>
Public Class SQ_ContextMenu
    Inherits JS_ContextMenu
    ' Giao dịch
    Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MenuClick
        ' The object is filled before the Tag is read, so every branch gets the same entry ID,
        ' option and caption.
        Dim _FR As New JS_MenuRun
        With _FR
            .Load(MenuRun.ReportID)
            .ModuleID = "SI"
            .MenuID = "SQ" : .RowID = MenuRun.RowID
            ' JS_fEntryID receives _FR after Load and RowID are set, so this line must stay after
            ' them.
            .EntryID = JS_fEntryID(_FR)
            .iOption = 9
            .OptionText = "Báo giá: " & _FR.EntryID
        End With

        ' A Tag matching none of the three cases does nothing, and the prepared object is
        ' discarded.
        Select Case sender.Tag
            Case "SQ"
                _FR.MenuID = "SQ"
                Cyvotor.ALL.MenuAll.JS_TransOpen(_FR)
            Case "SQS"
                ' On failure RunSQS has already shown the error and returns False, so no report
                ' opens.
                If RunSQS(_FR) Then
                    Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
                End If
            Case "SQO"
                If RunSQO(_FR) Then
                    Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
                End If
        End Select

    End Sub
#Region "[ Run FR ]"
    Public Function RunSQS(ByVal _FR As Cyvotor.Libs.JS_MenuRun) As Boolean
        With _FR
            ' This table name and @OutputName both use JS_OutputName, so changing one without the
            ' other breaks the link.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingQuotaSQS]"
            .ReportID = "SIY91"
        End With
        Dim sResult As Boolean = False
        Dim cnn As New SqlConnection(AP_Code.CNN()) : Dim cmd As New SqlCommand
        Try
            cnn.Open()
            With cmd
                ' A CommandTimeout of 0 puts no time limit on the procedure.
                .Connection = cnn : .CommandTimeout = 0
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingQuotaSQS"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SQID", _FR.EntryID)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SalesmanID", _FR.EmployeeID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' True is reached only if ExecuteNonQuery did not throw.
            sResult = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on error, so the connection is always closed and disposed.
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return sResult
    End Function
    ''' <summary>
    ''' Mirrors RunSQS with the SQO table, report SIY92 and procedure SI_rptSellingQuotaSQO, so
    ''' parameter changes must be made in both.
    ''' </summary>
    Public Function RunSQO(ByVal _FR As Cyvotor.Libs.JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingQuotaSQO]"
            .ReportID = "SIY92"
        End With
        Dim sResult As Boolean = False
        Dim cnn As New SqlConnection(AP_Code.CNN()) : Dim cmd As New SqlCommand
        Try
            cnn.Open()
            With cmd
                .Connection = cnn : .CommandTimeout = 0
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingQuotaSQO"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SQID", _FR.EntryID)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SalesmanID", _FR.EmployeeID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            sResult = True
        Catch ex As Exception
            ' The exception is shown, not rethrown, so callers see only False.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return sResult

    End Function
#End Region
End Class
