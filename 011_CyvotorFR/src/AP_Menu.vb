Imports Microsoft.Win32
Imports System.Data
Imports System.Data.SqlClient
Imports FastReport
Imports FastReport.Utils
Imports FastReport.Preview
Imports FastReport.Export
Imports FastReport.Export.Pdf
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Const
Imports Cyvotor.Libs.JS_Enum
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.JS_MenuRun
Public Module MenuFR

#Region "Public Menu"


    ''' <summary>
    ''' Opens the report in a new viewer document docked inside the main MDI window, passing the
    ''' whole menu entry through FR_Info; the entry's Save is called only after the form has been
    ''' shown, activated and focused.
    ''' </summary>
    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)

        Dim NewForm As New FR_frmFRViewer
        With NewForm
            .FR_Info = _FR
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            .DockAreas = Cyvotor.Dock.DockAreas.Document
            .IsExpand = True
            .Show()
            .Activate()
            .Focus()
        End With
        _FR.Save()

    End Sub

    ''' <summary>
    ''' Builds a PDF without showing any form and returns its path, or an empty string when no
    ''' report row is found or preparation fails. Without a ReportRowID the row is looked up through
    ''' the stored procedure for the current user, and only the first returned row is used.
    ''' </summary>
    Public Function JS_ExportFR(ByVal _FR As JS_MenuRun) As String

        If _FR.ReportRowID.Equals("") Then

            Dim DT As New DataTable
            Dim Campos() As String = {"@ReportID", "@UserID", "@IsWelvoTro"}
            Dim Valores() As Object = {_FR.ReportID, JS_UserID, 0}
            DT = JS_fReturnDataTable("AP_spFastReportList_Get", Campos, Valores, True)
            If DT.Rows.Count > 0 Then
                Dim XFR As New FastReport.Report
                Dim oFR As New PrintFR
                With oFR
                    .FR = _FR
                    .ReportFR = XFR
                    .RowID = DT.Rows(0).Item("RowID")
                    .ExportPdf()
                End With
                ' The report is disposed once the PDF is written while oFR still references it, so
                ' that PrintFR instance must not be reused for printing or another export.
                XFR.Dispose()
                Return oFR.ExportFile

            Else
                Return ""

            End If
        Else
            ' Same export steps, but the known row ID skips the lookup.
            Dim xFR As New FastReport.Report
            Dim oFR As New PrintFR
            With oFR
                .FR = _FR
                .ReportFR = xFR
                .RowID = _FR.ReportRowID
                .ExportPdf()
            End With
            xFR.Dispose()
            Return oFR.ExportFile
        End If


    End Function

#End Region


End Module

''' <summary>
''' Loads one report definition row, turns it into a FastReport file path and SQL texts, binds the
''' query results and renders them to a preview control or a PDF. FR and ReportFR must be set before
''' Print or ExportPdf; Preview is needed only by Print.
''' </summary>
Public Class PrintFR

#Region "Properties"


    Dim _AP As New Cyvotor.Libs.JS_APSetup
    ''' <summary>
    ''' VB auto-properties are backed by fields named _FR and _ReportFR, which the methods below
    ''' read directly.
    ''' </summary>
    Public Property FR As JS_MenuRun
    Public Property ReportFR As FastReport.Report
    Public Property Preview As FastReport.Preview.PreviewControl

    Public Property RowID As String
    Public Property ReportFile As String
    Public Property ReportTitle As String
    Public Property ReportName As String
    Public Property FolderName As String
    Public Property ExportFile As String

    Public Property SQL As String
    Public Property SQL1 As String
    Public Property SQL2 As String
    Public Property SQL3 As String

    Public Property LangID As String

#End Region

    Public Sub New()

        SQL = ""
        SQL1 = ""
        SQL2 = ""
        SQL3 = ""

        ' Taken from the global language setting at construction; Prepare hands it to LangFR.
        LangID = JS_Lang
    End Sub

    ''' <summary>
    ''' Fills the file path, titles and the four SQL texts from the report list row matching RowID;
    ''' with no match everything is cleared and ReportFile stays empty, which makes Prepare give up.
    ''' </summary>
    Friend Sub LoadInfo()

        Dim Src As String = "SELECT * FROM dbo.AP_tblFastReportList WHERE (RowID=@RowID)"
        Dim DT As New DataTable
        DT = JS_fReturnDataTable(Src, {"@RowID"}, {RowID}, False)

        If DT.Rows.Count > 0 Then

            Dim _TempRpX As String = DT.Rows(0).Item("ReportFile")
            ' ReportName takes the file name column and ReportTitle the name column; ExportPdf
            ' derives the PDF name from ReportName.
            ReportName = DT.Rows(0).Item("ReportFile")
            ReportTitle = DT.Rows(0).Item("ReportName")
            FolderName = JS_fIsNull(DT.Rows(0).Item("FolderName"), "")

            SQL = JS_fIsNull(DT.Rows(0).Item("SQL"), "")
            SQL1 = JS_fIsNull(DT.Rows(0).Item("SQL1"), "")
            SQL2 = JS_fIsNull(DT.Rows(0).Item("SQL2"), "")
            SQL3 = JS_fIsNull(DT.Rows(0).Item("SQL3"), "")

            ' Example: FolderName Sales and file Daily.frx give <app
            ' folder>\Report\Sales\Daily.frx; an empty folder drops the Sales\ segment.
            ReportFile = My.Application.Info.DirectoryPath & "\Report\" & IIf(FolderName = "", "", FolderName & "\") & _TempRpX


            ' When IsSource is set, the row's FileSource bytes are handed to JS_Byte2File with
            ' this same path, which is the one Prepare checks and loads.
            If DT.Rows(0).Item("IsSource") Then

                Dim bytes() As Byte = Nothing
                bytes = DT.Rows(0).Item("FileSource")
                JS_Byte2File(bytes, ReportFile)
            End If

        Else
            ReportFile = ""
            ReportTitle = ""
            FolderName = "Report"
            ReportName = ""

            SQL = ""
            SQL1 = ""
            SQL2 = ""
            SQL3 = ""

            Exit Sub
        End If


        ' Placeholders are replaced as plain text, not bound as parameters, so every occurrence of
        ' a token becomes the value's text; with PeriodID1 equal to 3, @PeriodID1 becomes 3. The
        ' same five substitutions repeat for SQL1 to SQL3.
        SQL = Replace(SQL, "@WorkStationID", JS_OutputName)

        SQL = Replace(SQL, "@Date1", JS_fCDate(_FR.Date1))
        SQL = Replace(SQL, "@Date2", JS_fCDate(_FR.Date2))
        SQL = Replace(SQL, "@PeriodID1", _FR.PeriodID1)
        SQL = Replace(SQL, "@PeriodID2", _FR.PeriodID2)


        SQL1 = Replace(SQL1, "@WorkStationID", JS_OutputName)

        SQL1 = Replace(SQL1, "@Date1", JS_fCDate(_FR.Date1))
        SQL1 = Replace(SQL1, "@Date2", JS_fCDate(_FR.Date2))
        SQL1 = Replace(SQL1, "@PeriodID1", _FR.PeriodID1)
        SQL1 = Replace(SQL1, "@PeriodID2", _FR.PeriodID2)

        SQL2 = Replace(SQL2, "@WorkStationID", JS_OutputName)

        SQL2 = Replace(SQL2, "@Date1", JS_fCDate(_FR.Date1))
        SQL2 = Replace(SQL2, "@Date2", JS_fCDate(_FR.Date2))
        SQL2 = Replace(SQL2, "@PeriodID1", _FR.PeriodID1)
        SQL2 = Replace(SQL2, "@PeriodID2", _FR.PeriodID2)

        SQL3 = Replace(SQL3, "@WorkStationID", JS_OutputName)

        SQL3 = Replace(SQL3, "@Date1", JS_fCDate(_FR.Date1))
        SQL3 = Replace(SQL3, "@Date2", JS_fCDate(_FR.Date2))
        SQL3 = Replace(SQL3, "@PeriodID1", _FR.PeriodID1)
        SQL3 = Replace(SQL3, "@PeriodID2", _FR.PeriodID2)

        If JS_fIsNull(SQL, "").Equals("") Then SQL = ""
        If JS_fIsNull(SQL1, "").Equals("") Then SQL1 = ""
        If JS_fIsNull(SQL2, "").Equals("") Then SQL2 = ""
        If JS_fIsNull(SQL3, "").Equals("") Then SQL3 = ""

    End Sub

    ''' <summary>
    ''' Returns True only when FastReport's own Prepare succeeds; a running report, a missing row or
    ''' file, or any exception leaves the default False.
    ''' </summary>
    Private Function Prepare() As Boolean


        If _ReportFR.IsRunning Then Exit Function

        Try

            LoadInfo()

            If ReportFile.Equals("") Then Exit Function

            If Not JS_fFileExists(ReportFile) Then Exit Function

            Dim oLang As New LangFR


            'Load SQL nếu rỗng Thì lấy ở Menu
            If SQL.Equals("") Then SQL = _FR.SQL
            ' As with SQL, each fallback to the menu entry's text comes after LoadInfo's
            ' substitutions, so menu SQL is used exactly as the menu supplies it.
            If SQL1.Equals("") Then SQL1 = _FR.SQL1
            If SQL2.Equals("") Then SQL2 = _FR.SQL2
            If SQL3.Equals("") Then SQL3 = _FR.SQL3


            With _ReportFR
                .Load(ReportFile)
                .SetName(ReportName)
                ' Blanking the first connection string leaves the data to the tables registered
                ' below; a report with no connection throws here and ends in the error box.
                .Dictionary.Connections(0).ConnectionString = ""

                With oLang
                    .FR = Me.FR
                    .FRRowID = RowID
                    .ReportFR = _ReportFR
                    .LangID = LangID
                    ' FR_LangLoad runs first, before the format, text, parameter and company
                    ' steps.
                    .FR_LangLoad()

                    .FR_Format()
                    .FR_Text()
                    .FR_Parameter()
                    .FR_Company()
                End With


                ' CYVOTOR is filled whenever the report defines it, even from empty SQL; DT1 to
                ' DT3 also need non-empty SQL, otherwise their sources stay as loaded from the
                ' file.
                If Not .Dictionary.FindByAlias("CYVOTOR") Is Nothing Then
                    Dim dt0 As New DataTable
                    dt0 = JS_fReturnDataTable(SQL, False)
                    .RegisterData(dt0, "CYVOTOR")
                End If

                If Not .Dictionary.FindByAlias("DT1") Is Nothing AndAlso SQL1 <> "" Then
                    Dim dt1 As New DataTable
                    dt1 = JS_fReturnDataTable(SQL1, False)
                    .RegisterData(dt1, "DT1")
                End If

                If Not .Dictionary.FindByAlias("DT2") Is Nothing AndAlso SQL2 <> "" Then
                    Dim dt2 As New DataTable
                    dt2 = JS_fReturnDataTable(SQL2, False)
                    .RegisterData(dt2, "DT2")
                End If

                If Not .Dictionary.FindByAlias("DT3") Is Nothing AndAlso SQL3 <> "" Then
                    Dim dt3 As New DataTable
                    dt3 = JS_fReturnDataTable(SQL3, False)
                    .RegisterData(dt3, "DT3")
                End If

                Prepare = .Prepare()
            End With

        Catch ex As Exception
            ' The error is shown to the user and swallowed; callers see only False.
            JS_fMsgBox(ex.Message, MsgBoxStyle.OkOnly, JS_MsgImage.Critical, JS_MsgButton.OK)

        Finally

        End Try
    End Function

    ''' <summary>
    ''' Ignores Prepare's result and shows whatever the report holds in Preview, which must be set
    ''' beforehand.
    ''' </summary>
    Public Sub Print()
        Prepare()

        With _ReportFR
            .Preview = Preview
            .ShowPrepared()
        End With

        Preview.OutlineVisible = False

    End Sub

    Public Sub ExportPdf()
        ' A failed prepare leaves ExportFile empty, which JS_ExportFR returns as its result.
        If Not Prepare() Then
            ExportFile = ""
            Exit Sub
        End If

        If _FR.ExportName = "" Then
            ' Example: ReportName Daily.frx gives %TEMP%\Daily.pdf; Replace is case-sensitive
            ' here, so Daily.FRX gives Daily.FRX.pdf. A non-empty ExportName is used as the base
            ' name instead.
            ExportFile = Environ("temp") & "\" & Replace(ReportName, ".frx", "") & ".pdf"
        Else
            ExportFile = Environ("temp") & "\" & _FR.ExportName & ".pdf"

        End If

        Dim pdf As New PDFExport

        ' ReportFR is the same object Prepare loaded and prepared through _ReportFR.
        ReportFR.Export(pdf, ExportFile)
        pdf.Dispose()


    End Sub

End Class
