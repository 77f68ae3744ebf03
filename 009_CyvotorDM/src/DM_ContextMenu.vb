Imports System.Data.SqlClient
Imports Cyvotor.Libs

''' <summary>
''' Context Menu: drill-down from an object (EntryID) to the debt reports, and the procedures of the
''' aged and due reports (DM_rptARDebtAged, DM_rptAPDebtAged, DM_rptARDebtDue, DM_rptAPDebtDue).
''' </summary>
<System.ComponentModel.ToolboxItem(False)>
Public Class DM_ContextMenu : Inherits JS_ContextMenu

    Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.MenuClick
        Dim _FR As New JS_MenuRun
        With _FR
            .Load(MenuRun.ReportID)
            .ModuleID = "DM"
            .EntryID = MenuRun.EntryID
            .ObjectID = MenuRun.EntryID
        End With

        ' Sender is late-bound, so its Tag picks the report; a Tag outside the four cases runs
        ' nothing.
        Select Case sender.Tag
            Case "AGE1"                                'AR Debt Aged
                ' ReportID is replaced only after Load, so the report opened is the debt report,
                ' not the one the run was loaded from.
                _FR.ReportID = "DY25"
                ' The viewer opens only when the procedure has run without an exception.
                If RunAGE1(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "AGE2"                                'AP Debt Aged
                _FR.ReportID = "DY55"
                If RunAGE2(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "DUE1"                                'AR Debt Due
                _FR.ReportID = "DY11"
                If RunDUE1(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
            Case "DUE2"                                'AP Debt Due
                _FR.ReportID = "DY41"
                If RunDUE2(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
        End Select
    End Sub

    Public Function RunAGE1(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "DM_rptARDebtAged", False)
    End Function

    Public Function RunAGE2(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "DM_rptAPDebtAged", False)
    End Function

    Public Function RunDUE1(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "DM_rptARDebtDue", True)
    End Function

    Public Function RunDUE2(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "DM_rptAPDebtDue", True)
    End Function

    ''' <summary>
    ''' Runs the report procedure _SP, which fills [z(OutputName)_DM_tmp...] for _FR.SQL. Year1 carries the
    ''' near-due days (due reports only), Year2 the day interval.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun, ByVal _SP As String, ByVal _IsDue As Boolean) As Boolean
        ' Mid(_SP, 7) drops the "DM_rpt" prefix, so "DM_rptARDebtAged" reads
        ' [z<OutputName>_DM_tmpARDebtAged]. Each "]" in the output name is doubled to stay inside
        ' the bracketed name.
        _FR.SQL = "SELECT * FROM [z" & Replace(Common.JS_OutputName, "]", "]]") & "_DM_tmp" & Mid(_SP, 7) & "]"
        RunSP = False
        Dim sqlCom As New SqlCommand
        Dim sqlConn As New SqlConnection(Common.AP_Code.CNN)
        Try
            sqlConn.Open()
            With sqlCom
                .Connection = sqlConn
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = _SP
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                ' Year1 and Year2 carry day counts here, not years; @iDue exists only for the due
                ' procedures.
                If _IsDue Then .Parameters.AddWithValue("@iDue", _FR.Year1)
                .Parameters.AddWithValue("@iDay", _FR.Year2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' On any error the message is shown and the function returns False.
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection is closed in Finally, so it is released whether or not the call
            ' failed.
            sqlConn.Close()
            sqlConn.Dispose()
            sqlCom.Dispose()
        End Try
    End Function

End Class
