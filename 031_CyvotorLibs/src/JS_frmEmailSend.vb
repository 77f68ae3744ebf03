' Lets the user review and send an email to a list of recipients. The caller sets Subject, Body,
' AttachPath and EmailList before the form loads, and Me_Load copies them into the text boxes and
' two grids. The action bar's Edit button does the sending. It first checks that some grid row has
' both a name and an address. It then builds one attachment list from the file grid and mails each
' complete recipient row separately through JS_SMTP, with the same subject, body and attachments,
' after which the form closes itself.
Imports System.IO
Imports System.Net.Mail

Public Class JS_frmEmailSend
    Inherits Cyvotor.Libs.JS_Form

#Region " Khai báo biến "
    Private _dtAttach As New DataTable
    Private _dtEmail As New DataTable
    
    Public Property Subject As String
    Public Property Body As String
    Public Property AttachPath As String
    ''' <summary>
    ''' For each item, element 0 is read as the recipient name and element 1 as the address. Nothing
    ''' or an empty list leaves the email grid with only its single blank row.
    ''' </summary>
    Public Property EmailList As List(Of Array)

#End Region

#Region " Grid "

    Private Sub GridFile()
        Dim colFileName As New JS_GridCol("Attach", dgvAttach)
        With dgvAttach
            .AutoColumnsName = True
            .AutoGenerateColumns = False
            .AllowUserToDeleteRows = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = True
        End With

        ' A SELECT with no FROM returns exactly one row of empty strings, so Rows(0) below exists
        ' and the grid starts with one blank line that the attachment path fills.
        _dtAttach = Data.JS_fReturnDataTable("SELECT CONVERT(VARCHAR(100),'') AS [FileName], CONVERT(VARCHAR(1000),'') AS [FilePath]", False)
        dgvAttach.DataSource = _dtAttach

        If AttachPath.Equals("") Then Exit Sub

        Dim fi As New FileInfo(AttachPath)
        With _dtAttach
            .Rows(0)("FileName") = fi.Name
            .Rows(0)("FilePath") = fi.FullName
        End With
    End Sub

    Private Sub GridEmail()
        Dim colEmail As New JS_GridCol("Email", dgvEmail)
        With dgvEmail
            .AutoColumnsName = True
            .AutoGenerateColumns = False
            .AllowUserToDeleteRows = True
            .AllowUserToAddRows = False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = False
        End With

        _dtEmail = Data.JS_fReturnDataTable("SELECT CONVERT(NVARCHAR(100),'') AS EmailName, CONVERT(VARCHAR(100),'') AS EmailAddress", False)
        dgvEmail.DataSource = _dtEmail
        If EmailList Is Nothing Then Exit Sub
        If EmailList.Count <= 0 Then Exit Sub
        With _dtEmail
            For i As Integer = 0 To EmailList.Count - 1
                ' The query already supplies row 0, so rows are only added from the second entry
                ' on. For example, three entries fill row 0 and add rows 1 and 2.
                If i >= .Rows.Count Then .Rows.Add(.NewRow())
                .Rows(i)("EmailName") = EmailList(i).GetValue(0)
                .Rows(i)("EmailAddress") = EmailList(i).GetValue(1)
            Next
        End With
    End Sub

#End Region

#Region " Send Email "

    Private Function BefSend() As Boolean
        ' Only rows with both a name and an address count here, matching what Send uses.
        If Not dgvEmail.Rows.Cast(Of DataGridViewRow)().Any(Function(r) Not Funs.JS_fIsNull(r.Cells("EmailName").Value, "").Equals("") AndAlso Not Funs.JS_fIsNull(r.Cells("EmailAddress").Value, "").Equals("")) Then
            Subs.JS_sShowAlert("Anh/Chị chưa nhập danh sách địa chỉ email người nhận", "Thông báo")
            ' The Edit handler has just selected tab 0, so this switches to tab index 1 to show
            ' the user the grid that needs entries.
            SuperTabControl1.SelectedTabIndex = 1
            Return False
        End If
        Return True
    End Function

    Private Sub Send()
        Dim objMail As New JS_SMTP
        Dim emailAttach As New List(Of Attachment)

        With dgvAttach
            For i As Integer = 0 To .RowCount - 1
                If Funs.JS_fIsNull(.Item("FilePath", i).Value, "").Equals("") Then Continue For
                ' Every file is attached with the application/pdf media type, whatever its
                ' extension.
                Dim mailAttach As New Attachment(.Item("FilePath", i).Value.ToString, "application/pdf")
                emailAttach.Add(mailAttach)
            Next
        End With

        With dgvEmail
            For i As Integer = 0 To .RowCount - 1
                If Funs.JS_fIsNull(.Item("EmailName", i).Value, "").Equals("") Then Continue For
                If Funs.JS_fIsNull(.Item("EmailAddress", i).Value, "").Equals("") Then Continue For
                With objMail
                    .EmailTo = dgvEmail("EmailAddress", i).Value
                    .EmailName = dgvEmail("EmailName", i).Value
                    .EmailSubj = txtSubject.Text
                    .EmailMsg = txtBody.Text
                    ' The same list of Attachment objects is reused for every recipient. Send runs
                    ' once per complete row, so each recipient gets a separate message.
                    .EmailFile = emailAttach
                End With
                objMail.Send()
            Next
        End With
    End Sub

#End Region

#Region " Event Form "

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtBody.Text = Body
        txtSubject.Text = Subject

        GridFile()
        GridEmail()

        Status = 1

        ' Edit acts as the send button and is enabled only when the inherited CanPrt allows it.
        JS_ActionBar1.EditEnable = CanPrt
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 0
        If Not BefSend() Then Exit Sub
        JS_ActionBar1.EditEnable = False
        JS_ActionBar1.CloseEnable = False
        SuperTabControl1.Enabled = False
        JS_ActionBar1.Wait(True)
        ' Controls are disabled and messages pumped so the wait state paints before Send blocks
        ' the UI thread for the whole batch.
        Application.DoEvents()

        Send()

        Application.DoEvents()
        Me.Close()
    End Sub

    Private Sub dgvEmail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEmail.CellValidated
        With dgvEmail
            ' _dtEmail is passed to JS_sDataAddRow only when the validated cell is in the grid's
            ' last row and that row's first column holds a value. This matters because
            ' AllowUserToAddRows is off, so the grid offers no new-row line of its own.
            If e.RowIndex < (.RowCount - 1) Then Exit Sub
            If Funs.JS_fIsNull(.Item(0, e.RowIndex).Value, "").Equals("") Then Exit Sub
            Subs.JS_sDataAddRow(_dtEmail)
        End With
    End Sub

#End Region

End Class
