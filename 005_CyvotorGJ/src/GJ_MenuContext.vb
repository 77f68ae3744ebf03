' Adds a right-click account menu and the module's menu dispatcher. JS_MenuFR attaches a
' JS_MenuRun to a new GJ_ContextMenu and shows it at the run's position. A click saves the chosen
' account under the run's SessionID. For tags GAT1 and GAT3 it then has RunSP14 fill a ledger
' table, and opens the report only if that succeeds. JS_MenuGJ opens the form mapped to a menu ID
' as a docked document, and passes unmapped IDs to JS_MenuDlg as modal dialogs.
Imports System.Data
Imports System.Data.SqlClient

Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL
Imports Cyvotor.FR

Imports System.ComponentModel
Imports System.Drawing.SystemIcons
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

<System.ComponentModel.ToolboxItem(False)> _
Public Class GJ_ContextMenu
    Inherits Cyvotor.Libs.JS_ContextMenu

    ''' <summary>
    ''' Only tags GAT1 and GAT3 go on to run the procedure and open the report. Other tags just
    ''' store the account selection.
    ''' </summary>
    Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MenuClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' Load reads settings from the originating report first, so the assignments below
            ' override the loaded module, report and entry.
            .Load(MenuRun.ReportID)
            .ModuleID = "GJ"
            .ReportID = "GJY14.2"
            .EntryID = MenuRun.EntryID
            .iOption = 2
            ' The table name must match what the procedure writes, since JS_OutputName is also
            ' passed as @OutputName. For example, an output name X gives [zX_GJ_tmpAccountLedger].
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_GJ_tmpAccountLedger]"

            .OptionText = "Tài khoản: " & _FR.EntryID.ToString
        End With

        Dim _Select As New CF_AccountSelect
        With _Select
            .CFID = "AccountID"
            .AccountID = _FR.EntryID
            ' sender is typed Object, so this Tag comparison is late-bound. Tag GAT3 stores the
            ' selection with Save2, and every other tag uses Save4.
            If sender.Tag = "GAT3" Then .Save2(_FR.SessionID) Else .Save4(_FR.SessionID)
        End With

        If sender.Tag = "GAT1" OrElse sender.Tag = "GAT3" Then
            If RunSP14(_FR) Then MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   GJ_rptAccountLedger
    '----------------------------------------------------------------------------------------------------
    Function RunSP14(ByVal _FR As JS_MenuRun) As Boolean
        ' The result stays False unless ExecuteNonQuery finishes, and the caller opens the report
        ' only on True.
        RunSP14 = False

        Dim SQLcmd As New SqlCommand
        Dim Connection As New SqlConnection(AP_Code.CNN)
        Try
            Connection.Open()
            With SQLcmd
                .Connection = Connection
                ' A timeout of 0 lets the procedure run without any time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = System.Data.CommandType.StoredProcedure
                .CommandText = "GJ_rptAccountLedger"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP14 = True
        Catch Ex As Exception
            ' Errors are shown here and not rethrown, so the caller just sees False.
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            ' Finally runs even when Open throws, so the connection and command are always
            ' released.
            Connection.Close()
            Connection.Dispose()
            SQLcmd.Dispose()
        End Try
    End Function

End Class


Public Module MenuGJ

    Public Sub JS_MenuGJ(ByVal _MenuRun As JS_MenuRun)

        System.Windows.Forms.Application.UseWaitCursor = False
        System.Windows.Forms.Application.DoEvents()

        Dim _frm As JS_Form = Nothing
        Dim M As New JS_MenuAllow(_MenuRun.MenuID)
        ' A denied menu skips straight to cleanup, so no form is created and nothing is logged.
        If Not M.Allow Then
            GoTo Exit_
        End If

        Select Case _MenuRun.MenuID
            Case "GJ" : _frm = New GJ_frmJournalEntry
            Case "GJY11" : _frm = New GJ_rptAccountTrial


            Case "GJY14" : _frm = New GJ_rptAccountLedger
            Case "GJY15" : _frm = New GJ_rptAccountSum
            Case "GJY16" : _frm = New GJ_rptAccountOffset


            Case "GJY17" : _frm = New GJ_rptJournalLedger
            Case "GJYBS" : _frm = New GJ_rptFinancialReportBS
            Case "GJYPL" : _frm = New GJ_rptFinancialReportPL
            Case "GJYCF" : _frm = New GJ_rptFinancialReportCF

            Case "GJYS" : _frm = New GJ_rptFinancialSummary


            Case "GJY51" : _frm = New GJ_rptCostDetail
            Case "GJY52" : _frm = New GJ_rptCostSum
            Case "GJY59" : _frm = New GJ_rptCostAnalysis

            Case "GZC" : _frm = New GJ_frmDocumentList
            Case "GJZ05" : _frm = New GJ_frmJournalEntry_ReID

            Case "GCE" : _frm = New GJ_frmClosingEntry


            ' Unmapped IDs go to the dialog path, which writes its own audit entry, and then exit
            ' here.
            Case Else : JS_MenuDlg(_MenuRun, M) : GoTo Exit_
        End Select

        System.Windows.Forms.Application.DoEvents()
        If _frm Is Nothing Then : GoTo Exit_ : End If

        With _frm
            .MenuRun = _MenuRun
            .MenuAllow = M
        End With

        ' When JS_FormLoaded returns True, the new instance is neither docked, shown nor logged.
        If JS_FormLoaded(_frm) Then : GoTo Exit_ : End If
        With _frm
            .MdiParent = Common.AP_MainForm
            .DockPanel = Common.AP_DockPanel
            .DockAreas = Cyvotor.Dock.DockAreas.Document
            .Show()
        End With

        ' The audit entry is written only after a form was actually shown.
        Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)

Exit_:
        ' Every path ends here, so the wait cursor is always reset.
        _frm = Nothing
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.UseWaitCursor = False
    End Sub

    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        ' Err_ is both the error handler and the normal exit. Err.Number tells the two apart.
        On Error GoTo Err_
        System.Windows.Forms.Application.UseWaitCursor = False
        System.Windows.Forms.Application.DoEvents()

        Dim _frm As JS_Form = Nothing
        Select Case _MenuRun.MenuID
            Case "GZP" : _frm = New GJ_frmRePost

        End Select

        System.Windows.Forms.Application.DoEvents()
        ' An ID with no dialog jumps to Err_ with Err.Number still 0, so no message appears.
        If _frm Is Nothing Then : GoTo Err_ : End If

        With _frm
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            CType(_frm, Form).ShowDialog(Common.AP_MainForm)
        End With

        Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)

Err_:
        If Err.Number <> 0 Then Subs.JS_sErrShow(Err.Description, "Thông báo lỗi ...")
        ' ShowDialog does not dispose the form on close, so it is disposed here.
        If _frm IsNot Nothing Then CType(_frm, Form).Dispose()
        _frm = Nothing
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.UseWaitCursor = False
    End Sub

    ''' <summary>
    ''' The context menu keeps this same JS_MenuRun, and its click handler later reads ReportID and
    ''' EntryID from it.
    ''' </summary>
    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)
        Dim Q As New GJ_ContextMenu
        With Q
            .MenuRun = _FR
            .EntryID = _FR.EntryID
            .MenuLoad()
            .Show(_FR.Position)
        End With
    End Sub

End Module
