Imports Cyvotor.Libs

''' <summary>
''' Docked preview of one report run: MenuFR.JS_MenuFR sets FR_Info, PrintFR loads the layout of
''' the report row, registers its data and shows the prepared report in PreviewControl1.
''' </summary>
Public Class FR_frmFRViewer
    Public Property FR_Info As JS_MenuRun
    Public Property IsExpand As Boolean

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oFR As New PrintFR
        With oFR
            .FR = FR_Info
            .ReportFR = New FastReport.Report
            .Preview = PreviewControl1
            .RowID = ReportRowID()
            .Print()
            If .ReportTitle <> "" Then Me.Text = .ReportTitle
        End With
        Me.TabText = Me.Text
        If IsExpand Then Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' The row the caller names, else the first layout AP_spFastReportList_Get gives for the
    ''' report, as MenuFR.JS_ExportFR takes it.
    ''' </summary>
    Private Function ReportRowID() As String
        If JS_fIsNull(FR_Info.ReportRowID, "") <> "" Then Return FR_Info.ReportRowID
        Dim DT As DataTable = JS_fReturnDataTable("AP_spFastReportList_Get", {"@ReportID", "@UserID", "@IsWelvoTro"}, {FR_Info.ReportID, JS_UserID, 0}, True)
        If DT.Rows.Count > 0 Then Return DT.Rows(0).Item("RowID").ToString
        Return ""
    End Function
End Class
