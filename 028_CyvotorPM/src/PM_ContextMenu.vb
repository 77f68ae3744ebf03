Imports System.Data.SqlClient
Imports Cyvotor.Libs

''' <summary>
''' Context menu of a production order (PM), and the procedures of the production reports that the
''' report screens and the menus of the plans (PP, PB) run: a menu item named after a document opens it,
''' the others run their report for the document the menu was opened on.
''' </summary>
<System.ComponentModel.ToolboxItem(False)>
Public Class PM_ContextMenu
    Inherits JS_ContextMenu

    ''' <summary>The report (menu) each item prints.</summary>
    Private Shared ReadOnly ReportIDs As New Dictionary(Of String, String) From {
        {"PBS", "PMYB1"}, {"PBO", "PMYB2"}, {"PMM", "PMY16"}, {"PMS", "PMY22"}, {"PMR", "PMY29"},
        {"PPP", "PMY21"}, {"PPM", "PMY15"}, {"PPR", "PMY28"}}

    ''' <summary>
    ''' The clicked item's Tag decides the action. A tag missing from ReportIDs opens that document
    ''' through JS_TransOpen. Any other tag runs its report procedure, and the report opens only if
    ''' the procedure ran. Each click gets a new SessionID. The fixed span from 2000-01-01 to
    ''' 2099-12-31 keeps the dates from limiting the run, so EntryID alone narrows it to the
    ''' document the menu was opened on.
    ''' </summary>
    Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MenuClick
        Dim _Tag As String = CStr(sender.Tag)
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "PM"
            .MenuID = _Tag
            .SessionID = Funs.JS_NewID()
            .RowID = MenuRun.RowID
            .EntryID = MenuRun.EntryID
            .Date1 = New Date(2000, 1, 1)
            .Date2 = New Date(2099, 12, 31)
            .CanPrt = MenuRun.CanPrt
            .OptionText = MenuRun.EntryID
        End With
        ' This check comes before the ReportIDs(_Tag) lookup because indexing a missing key
        ' throws.
        If Not ReportIDs.ContainsKey(_Tag) Then
            ALL.MenuAll.JS_TransOpen(_FR)
            Exit Sub
        End If
        _FR.ReportID = ReportIDs(_Tag)
        Dim _Done As Boolean
        Select Case _Tag
            Case "PBS" : _Done = RunPBS(_FR)
            Case "PBO" : _Done = RunPBO(_FR)
            Case "PMM" : _Done = RunPMM(_FR)
            Case "PMS" : _Done = RunPMS(_FR)
            Case "PMR" : _Done = RunPMR(_FR)
            Case "PPP" : _Done = RunPPP(_FR)
            Case "PPM" : _Done = RunPPM(_FR)
            ' Case Else is reached only for "PPR": the tag is a key of ReportIDs and the other
            ' seven keys are listed above.
            Case Else : _Done = RunPPR(_FR)
        End Select
        If _Done Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Public Function RunPBS(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "PM_rptProductionMaterialPBS")
    End Function

    Public Function RunPBO(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "PM_rptProductionMaterialPBO")
    End Function

    Public Function RunPMM(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "PM_rptProductionOrderPMM")
    End Function

    ''' <summary>
    ''' The default name derived from the procedure would be [z…_PM_tmpProductionOrderPMS]. This
    ''' report reads [z…_PM_tmpProductionPMS], so it sets its own name unless the caller already
    ''' gave one.
    ''' </summary>
    Public Function RunPMS(ByVal _FR As JS_MenuRun) As Boolean
        If String.IsNullOrEmpty(_FR.SQL) Then _FR.SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_PM_tmpProductionPMS]"
        Return RunSP(_FR, "PM_rptProductionOrderPMS")
    End Function

    Public Function RunPMR(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "PM_rptProductionOrderPMR")
    End Function

    Public Function RunPPP(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "PM_rptProductionPlanPPP")
    End Function

    Public Function RunPPM(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "PM_rptProductionPlanPPM")
    End Function

    Public Function RunPPR(ByVal _FR As JS_MenuRun) As Boolean
        Return RunSP(_FR, "PM_rptProductionPlanPPR")
    End Function

    ''' <summary>
    ''' Runs the report procedure _SP, which fills [z(OutputName)_PM_tmp...] (named after _SP unless the
    ''' screen named its table in _FR.SQL) for the selection in _FR; EntryID limits it to one document.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun, ByVal _SP As String) As Boolean
        ' Mid from position 7 drops the six characters "PM_rpt". For example,
        ' "PM_rptProductionPlanPPM" gives [z<OutputName>_PM_tmpProductionPlanPPM]. A table already
        ' named in _FR.SQL by the caller takes precedence.
        If String.IsNullOrEmpty(_FR.SQL) Then _FR.SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_PM_tmp" & Mid(_SP, 7) & "]"
        RunSP = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of zero means no time limit, so a long report holds the caller until
                ' it ends.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = _SP
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                ' The text selections go through If(…, "") so a Nothing value is sent as an empty
                ' string; a parameter whose value is Nothing would count as not supplied.
                .Parameters.AddWithValue("@EntryID", If(_FR.EntryID, ""))
                .Parameters.AddWithValue("@ObjectID", If(_FR.ObjectID, ""))
                .Parameters.AddWithValue("@ExecutorID", If(_FR.ExecutorID, ""))
                .Parameters.AddWithValue("@CreatorID", If(_FR.CreatorID, ""))
                .Parameters.AddWithValue("@ItemID", If(_FR.ItemID, ""))
                .Parameters.AddWithValue("@IsChecked", _FR.IsChecked)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                ' The procedure's @iDetail is filled from the selection's Year2.
                .Parameters.AddWithValue("@iDetail", _FR.Year2)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function

End Class
