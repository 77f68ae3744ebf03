''' <summary>
''' Two-step import dialog driven by the action bar's Edit button. On the first tab the user picks
''' an Excel or Access file, and the first Edit click fills the grid with that file's sheets or
''' tables. On the second tab the user ticks rows, and the next Edit click imports each ticked one
''' through IELib. The dialog then closes with DialogResult.OK. optExcel decides the file filter,
''' the listing call and the import call, so it must not change between the two steps.
''' </summary>
Public Class JS_frmImport
    Inherits JS_Form
    ''' <summary>
    ''' The given ID is kept only for btnExcel, which does nothing while it is empty.
    ''' </summary>
    Public Sub New(ByVal _ImpID As String)
        ' This call is required by Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the Initialize Component() call.
        ImportID = _ImpID
    End Sub

    ''' <summary>
    ''' Holds the sheet/table list bound to dgvList, so Import must run before BefOK or Imported.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Gathers the target table name of every ticked row across Imported calls; nothing here clears
    ''' it.
    ''' </summary>
    Private Property TableName As New ArrayList
    Property ImportID As String = ""
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim OpenFileDialog As New OpenFileDialog
        With OpenFileDialog
            If optExcel.Checked = True Then
                .Title = "Chọn 1 file Excel 2000-2013 cần Import"
                .Filter = "Excel File: *.xls, *.xlsx, *.xlsm, *.xltx|*.xls; *.xlsx; *.xlsm; *.xltx"
            Else
                .Title = "Chọn 1 file Access 2000-2013 cần Import"
                .Filter = "Access File: *.mdb, *.accdb, *.accde|*.mdb; *.accdb; *.accde"
            End If
            ' txtPath changes only when the user confirms with OK, so Cancel keeps the previous
            ' path.
            If .ShowDialog() = DialogResult.OK Then txtPath.Text = .FileName
            .Dispose()
        End With
    End Sub
    Private Sub IniList()
        Dim chkColumn As New DataGridViewCheckBoxColumn
        With chkColumn
            .DataPropertyName = "Selected"
            .HeaderText = "Chọn"
            .Width = 50
            .ReadOnly = False
        End With
        Dim txtColumn As New DataGridViewTextBoxColumn
        With txtColumn
            .DataPropertyName = "Table_Name"
            .HeaderText = "Bảng/Sheet"
            .Width = 200
            .ReadOnly = True
        End With
        With dgvList
            ' With automatic columns off, the grid shows only these two columns, bound by
            ' DataPropertyName to the table's Selected and Table_Name fields.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .Columns.AddRange(New DataGridViewColumn() {chkColumn, txtColumn})
        End With

    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        IniList()
        JS_ActionBar1.Status = JS_Enum.JSStatus.Edit
        JS_ActionBar1.EditEnable = True
        ' Edit locks Close and the form's close (and Esc) as for a document; the dialog can be left before its import.
        JS_ActionBar1.CloseEnable = True
        CloseButton = True
        ' The dialog always opens on the file-selection step; EditClick uses tab1.Visible to tell
        ' which step it is on.
        tab1.Visible = True
        tab2.Visible = False
    End Sub
    Private Function Import() As Boolean
        Import = False
        ' An empty path stops the step with a warning, before any file is opened.
        If txtPath.Text = "" Then
            JS_fMsgBox("Anh/Chị cần chọn file để Import", MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Warning, JS_Enum.JS_MsgButton.OKOnly)
            Return False
        End If
        Try
            If optExcel.Checked = True Then
                _dt = IELib.JS_fExcelSheets(txtPath.Text)
            Else
                _dt = IELib.JS_fAccessTables(txtPath.Text)
            End If
            dgvList.DataSource = _dt
            Import = True
        Catch ex As Exception
        End Try
    End Function
    Private Function BefOK() As Boolean
        ' Ending the edit first commits a just-clicked checkbox, so the scan below sees it.
        dgvList.EndEdit()
        _dt.AcceptChanges()
        ' An empty list counts as nothing selected.
        If dgvList.RowCount <= 0 Then
            BefOK = False
        Else
            For i = 0 To dgvList.RowCount - 1
                If JS_fIsNull(dgvList.Item("Selected", i).Value, False) Then
                    BefOK = True
                    Exit Function
                End If
            Next
            BefOK = False
        End If
    End Function
    Private Function Imported() As Boolean
        If Not BefOK() Then
            JS_fMsgBox("Anh/Chị cần Sheet/Table để Import", MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Warning, JS_Enum.JS_MsgButton.OKOnly)
            Return False
        End If

        Imported = False
        ' Rows are imported in grid order, and a failing row stops the loop. Rows before it are
        ' already imported, and its own name is already in TableName.
        For i = 0 To dgvList.RowCount - 1
            If JS_fIsNull(dgvList.Item("Selected", i).Value, False) Then
                ' Column 1 is the Table_Name text column added second in IniList.
                Dim Sheet = dgvList.Item(1, i).Value.ToString
                Dim Table As String = Sheet
                ' The target table drops one trailing "$", for example "Sheet1$" becomes "Sheet1",
                ' while the source keeps the full name.
                If Strings.Right(Sheet, 1) = "$" Then Table = Table.Substring(0, Table.Length - 1)
                If _TableName Is Nothing Then _TableName = New ArrayList
                _TableName.Add(Table)
                Try
                    If optExcel.Checked = True Then
                        IELib.JS_sDataImportFromExcel(txtPath.Text, Sheet, Table)
                    Else
                        IELib.JS_sDataImportFromAccess(txtPath.Text, Sheet, Table)
                    End If
                Catch ex As Exception
                    Imported = False
                    Exit Function
                End Try
            End If
        Next
        Imported = True
    End Function
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' tab1 is visible only before a successful listing, so the same button first lists and
        ' then imports.
        If tab1.Visible = True Then
            If Not Import() Then Exit Sub
            tab1.Visible = False
            tab2.Visible = True
        Else
            If Not Imported() Then Exit Sub
            ' The import is done: out of Edit, the form no longer refuses the close below as a user's close.
            JS_ActionBar1.Status = JS_Enum.JSStatus.View
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Without an ImportID there is nothing to pass to JS_Import.Excel.
        If ImportID.Equals("") Then Exit Sub

        With New Cyvotor.Libs.JS_Import()
            .Excel(ImportID) ' Lấy mẫu Excel 
        End With
    End Sub
End Class
