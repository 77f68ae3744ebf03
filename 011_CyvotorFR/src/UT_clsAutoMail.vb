' Builds a report for a transaction and emails it as a PDF. DataGet and DataSave read and store
' the per-transaction auto-mail setting and report row. AutoMail picks a report by TransID; that
' report's stored procedure fills temp tables named after JS_OutputName. MenuFR then exports the
' report to PdfFile, which is either shown in an email dialog or attached to one message per
' recipient. MenuRun, Subject and Msg must be set before AutoMail, and RptRowID should come from
' DataGet.
Imports System.Net.Mail
Imports Cyvotor.Libs

Public Class UT_clsAutoMail
    Public Property TransID As String
    Public Property UserID As String
    Public Property IsAuto As Boolean
    Public Property ReportID As String
    Public Property RptRowID As String
    Public Property Subject As String
    Public Property Msg As String
    Public Property PdfFile As String
    ''' <summary>
    ''' MenuRun is written to by the Print functions (module, report row, queries) and supplies the
    ''' recipient list, so it must be assigned before AutoMail.
    ''' </summary>
    Public Property MenuRun As JS_MenuRun

    ''' <summary>
    ''' TransID and UserID stay Nothing here and must be set before DataGet or DataSave.
    ''' </summary>
    Public Sub New()
        IsAuto = False
        ReportID = ""
        RptRowID = ""
        Subject = ""
        Msg = ""
        PdfFile = ""
    End Sub

	''' <summary>
	''' Only the first returned row is used; when there is none, IsAuto is reset but ReportID and
	''' RptRowID keep their previous values.
	''' </summary>
	Public Sub DataGet()
		Dim dt As New DataTable
		Dim FName() As String = {"@TransID", "@UserID"}
        Dim FValue() As String = {TransID, UserID}

		dt = JS_fReturnDataTable("UT_spAutoMail_Get", FName, FValue, True)
		If dt.Rows.Count > 0 Then
			' These columns must be non-null, since CType of a DBNull value throws.
			IsAuto = CType(dt.Rows(0).Item("IsAuto"), Boolean)
			ReportID = CType(dt.Rows(0).Item("ReportID"), String)
			RptRowID = CType(dt.Rows(0).Item("RptRowID"), String)
		Else
			IsAuto = False
		End If
	End Sub

    ''' <summary>
    ''' IsAuto is sent as the text "True" or "False"; the result mirrors the outcome of
    ''' JS_fExecuteNonQuery.
    ''' </summary>
    Public Function DataSave() As Boolean
        Dim FName() As String = {"@TransID", "@UserID", "@RptRowID", "@IsAuto"}
        Dim FValue() As String = {TransID, UserID, RptRowID, CStr(IsAuto)}

        If JS_fExecuteNonQuery("UT_spAutoMail_Save", FName, FValue, True) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A failed report run or export stops here, before any mail. TransID values other than SO, PO
    ''' and OM skip the report step, so PdfFile keeps its current value.
    ''' </summary>
    Public Sub AutoMail(ByVal _IsOpen As Boolean)
        Select Case TransID
            Case "SO"
                If Not PrintSO() Then Exit Sub
            Case "PO"
				If Not PrintPO() Then Exit Sub
            Case "OM"
				If Not PrintOM() Then Exit Sub
        End Select

        ' With _IsOpen the dialog is modal, owned by AP_MainForm, and lets the user edit before
        ' sending; otherwise mail goes out without a prompt.
        If _IsOpen Then
            Dim f As New JS_frmEmailSend
            With f
                .Subject = Subject
                .Body = Msg
                .EmailList = MenuRun.EmailList
                .AttachPath = PdfFile
                .CanPrt = True
                .CanEdit = True
                .ShowDialog(AP_MainForm)
            End With
        Else
            ' Each EmailList entry holds the display name at index 0 and the address at index 1;
            ' an empty list sends nothing.
            For i As Integer = 0 To MenuRun.EmailList.Count - 1
                EmailSend(CStr(MenuRun.EmailList(i).GetValue(0)), CStr(MenuRun.EmailList(i).GetValue(1)))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each call builds a fresh single PDF attachment from PdfFile. Any failure, including a
    ''' missing file, is shown to the user, and the boxed Boolean result is False.
    ''' </summary>
    Private Function EmailSend(ByVal _EmailName As String, ByVal _EmailAddess As String) As Object
        Dim blnTemp As Boolean = False
        Try
            Dim sMail As New JS_SMTP
            Dim eFile As New List(Of System.Net.Mail.Attachment)
            Dim at As Attachment = New Attachment(PdfFile, "application/pdf")
            eFile.Add(at)
            With sMail
                .EmailTo = _EmailAddess
                .EmailName = _EmailName
                .EmailSubj = Subject
                .EmailMsg = Msg
                .EmailFile = eFile
            End With
            sMail.Send()
            blnTemp = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        End Try
        Return blnTemp
    End Function

    ''' <summary>
    ''' The query reads the table the stored procedure just filled; if JS_OutputName is "A1", it
    ''' reads [zA1_CZ_tmpSellingOrder]. RunSO must succeed before the export, because the export
    ''' reads that table.
    ''' </summary>
    Private Function PrintSO() As Boolean
        PrintSO = False
        With MenuRun
            .ModuleID = "CZ"
            .ReportRowID = RptRowID
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpSellingOrder]"
            ' SQL1 reuses the same query, so both report data sources see the same rows.
            .SQL1 = .SQL
        End With
        If RunSO() Then
            PdfFile = MenuFR.JS_ExportFR(MenuRun)
            PrintSO = True
        End If
    End Function

    ''' <summary>
    ''' Year1 and Year2 are passed as the ItemSize parameters. The connection is closed and the
    ''' command disposed whether or not execution fails, and a failure returns False after showing
    ''' the message.
    ''' </summary>
    Private Function RunSO() As Boolean
        RunSO = False
        Dim oCmd As New SqlClient.SqlCommand
        With oCmd
            Dim oCnn As New SqlClient.SqlConnection(AP_Code.CNN)
            Try
                oCnn.Open()
                With oCmd
                    .Connection = oCnn
                    ' A CommandTimeout of 0 makes SqlCommand wait without limit for the procedure.
                    .CommandTimeout = 0
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "CZ_rptSellingOrder"
                    .Parameters.AddWithValue("@SessionID", MenuRun.SessionID)
                    .Parameters.AddWithValue("@ItemSize1", MenuRun.Year1)
                    .Parameters.AddWithValue("@ItemSize2", MenuRun.Year2)
                    .Parameters.AddWithValue("@iOption", MenuRun.iOption)
                    .Parameters.AddWithValue("@OutputName", JS_OutputName)
                    .ExecuteNonQuery()
                End With
                RunSO = True
            Catch ex As Exception
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                oCnn.Close()
                oCnn.Dispose()
                .Dispose()
            End Try
        End With
    End Function

    ''' <summary>
    ''' Only SQL and SQL3 are set, so SQL1 and SQL2 keep whatever MenuRun already holds.
    ''' </summary>
    Private Function PrintPO() As Boolean
        PrintPO = False
        With MenuRun
            .ModuleID = "CZ"
            .ReportRowID = RptRowID
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpPurchasingOrder]"
			.SQL3 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpPurchasingOrderText]"
		End With
        If RunPO() Then
            PdfFile = MenuFR.JS_ExportFR(MenuRun)
            PrintPO = True
        End If
    End Function

    Private Function RunPO() As Boolean
        RunPO = False
        Dim oCmd As New SqlClient.SqlCommand
        With oCmd
            Dim oCnn As New SqlClient.SqlConnection(AP_Code.CNN)
            Try
                oCnn.Open()
                With oCmd
                    .Connection = oCnn
                    .CommandTimeout = 0
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "CZ_rptSellingOrder"
                    ' The later assignment is the one executed.
                    .CommandText = "CZ_rptPurchasingOrder"
                    .Parameters.AddWithValue("@SessionID", MenuRun.SessionID)
                    .Parameters.AddWithValue("@OutputName", JS_OutputName)
                    .ExecuteNonQuery()
                End With
                RunPO = True
            Catch ex As Exception
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                oCnn.Close()
                oCnn.Dispose()
                .Dispose()
            End Try
        End With
    End Function

    ''' <summary>
    ''' Four queries are set, one per temp table that RunOM fills for this output name.
    ''' </summary>
    Private Function PrintOM() As Boolean
        PrintOM = False
        With MenuRun
            .ModuleID = "CZ"
            .ReportRowID = RptRowID
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpProductionOrder]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpProductionOrder1]"
            .SQL2 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpProductionOrder2]"
			.SQL3 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpProductionOrderText]"
		End With
        If RunOM() Then
            PdfFile = MenuFR.JS_ExportFR(MenuRun)
            PrintOM = True
        End If
    End Function

    ''' <summary>
    ''' The report is keyed by MenuRun.EntryID; IsFDetail is fixed at 0 and IsMDetail follows
    ''' MenuRun.IsChecked.
    ''' </summary>
    Private Function RunOM() As Boolean
        RunOM = False
        Dim oCmd As New SqlClient.SqlCommand
        With oCmd
            Dim oCnn As New SqlClient.SqlConnection(AP_Code.CNN)
            Try
                oCnn.Open()
                With oCmd
                    .Connection = oCnn
                    .CommandTimeout = 0
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "CZ_rptProductionOrder"
                    .Parameters.AddWithValue("@MRowID", MenuRun.EntryID)
                    .Parameters.AddWithValue("@IsFDetail", 0)
                    .Parameters.AddWithValue("@IsMDetail", MenuRun.IsChecked)
                    .Parameters.AddWithValue("@OutputName", JS_OutputName)
                    .ExecuteNonQuery()
                End With
                RunOM = True
            Catch ex As Exception
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                oCnn.Close()
                oCnn.Dispose()
                .Dispose()
            End Try
        End With
    End Function

End Class
