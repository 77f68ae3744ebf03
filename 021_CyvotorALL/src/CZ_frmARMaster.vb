' Builds and shows a report when the form loads. It picks a report class from MenuID and the
' setup's CZID, copies the form's run parameters onto it, and binds an AR_DataSource that carries
' the same SQL. It then optionally swaps in a saved layout, runs the report and hands the
' resulting document to Viewer1.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.DataEnum
Imports DevComponents.DotNetBar

Partial Public Class CZ_frmARMaster
    Private _AP As New JS_APSetup

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim RSC As New AR_DataSource
        RSC.SQL = SQL

        ' Only MenuID "BILL" assigns rpt here; for any other menu rpt keeps its earlier value, and
        ' if that is Nothing the handler returns with nothing shown.
        Select Case MenuID
            Case "BILL"
                ' Any CZID other than DRAVAREL, including an unknown one, gets the HPH layout.
                Select Case _AP.CZID
                    Case "DRAVAREL"
                        rpt = New RM_rptRetailBill_DRAVAREL
                    Case Else
                        rpt = New RM_rptRetailBill_HPH
                End Select
        End Select

        If rpt Is Nothing Then
            Return
        End If


        Dim _RunID As String
        _RunID = Me.MenuID

        With rpt.Document.Printer
            .PrinterName = ""
            .PaperKind = System.Drawing.Printing.PaperKind.A4
        End With

        ' For a report named X this gives the application folder plus \Report\X.rpx.
        Dim FileName As String = My.Application.Info.DirectoryPath & "\Report\" & rpt.Name & ".rpx"

        With rpt
            .SetLicense(ARLic)
            .SQL = SQL
            .Tag = EntryID
            .RunID = MenuID
            .FromDate = FromDate
            .ToDate = ToDate
            .FromPeriodID = FromPeriodID
            .ToPeriodID = ToPeriodID
            .LangValue = LangValue
            .CurrencyValue = CurrencyValue
            .GroupValue = GroupValue
            .IsHideG1 = IsHideG1
            .IsHideG2 = IsHideG2
            .IsHideG3 = IsHideG3
            .IsHideG4 = IsHideG4
            .GroupText = GroupText
            .DataSource = RSC

            ' The layout loads only when that file exists, after the parameters are set but before
            ' Run, so the run uses it.
            If JS_fFileExists(FileName) = True Then
                .LoadLayout(FileName)
            End If

            .Run(True)
        End With

        Me.Viewer1.Document = rpt.Document
        Me.Viewer1.Document.Name = rpt.Name
        Me.Focus()
    End Sub

End Class
