' Exports a JS_Grid to a new Excel workbook through late-bound COM automation. Export calls
' CreateExcel, which starts Excel and sets an Arial 10 font on the whole sheet. Header then writes
' the header row and a number format for each column, and Row writes each grid row below it.
' Export adds AutoFilter and only then shows Excel. A grid must be assigned, through the
' constructor or the Grid property, before Export runs.
Imports Microsoft.VisualBasic
Imports System

Public Class JS_Export2Excel
    Private _DefaultFolder As String
    Private _Grid As JS_Grid
    Private _ExportPath As String
    Public WriteOnly Property Grid() As JS_Grid
        Set(ByVal Value As JS_Grid)
            _Grid = Value
        End Set
    End Property
    Public WriteOnly Property ExportPath() As String
        Set(ByVal Value As String)
            _ExportPath = Value
        End Set
    End Property
    Public Sub New()
        _DefaultFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    End Sub
    Public Sub New(ByVal _DataGrid As JS_Grid)
        _DefaultFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        _Grid = _DataGrid
        ' A grid named Orders gives Orders.xls in the user's Documents folder.
        _ExportPath = _DefaultFolder & "\" & _Grid.Name & ".xls"
    End Sub
    Public Sub Export()
        Dim oExcel As Object = Nothing
        Try
            oExcel = CreateExcel()
            With oExcel
                ' Excel stays hidden while the cells are filled, so the user only sees the
                ' finished sheet.
                .Visible = False
                .WindowState = -4137
                .Sheets(1).Select()
                Header(oExcel)
                Dim i As Integer
                ' Grid row i goes to sheet row i + 2, because sheet row 1 holds the headers.
                For i = 0 To _Grid.RowCount - 1
                    Call Row(oExcel, i)
                Next
                .Range("A1").Select()
                .Selection.AutoFilter()
                .Visible = True
            End With
            oExcel = Nothing
            Exit Sub
        Catch ex As Exception
            ' Quitting with alerts off stops a save prompt from blocking. Errors from the cleanup
            ' are swallowed so that the original message is still shown.
            If oExcel IsNot Nothing Then
                Try
                    oExcel.DisplayAlerts = False
                    oExcel.Quit()
                Catch
                End Try
                oExcel = Nothing
            End If
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Finally also runs after Exit Sub, so the wait cursor is reset whether the export
            ' succeeds or fails.
            System.Windows.Forms.Application.UseWaitCursor = False
        End Try
    End Sub
    Private Sub Header(ByVal oExcel As Object)
        Dim COL_0, COL_1 As Integer
        COL_1 = _Grid.ColumnCount
        With oExcel
            For COL_0 = 0 To COL_1 - 1
                .Cells(1, COL_0 + 1) = _Grid.Columns.Item(COL_0).HeaderText
                ' The pixel width is divided by 6, so a 120-pixel grid column becomes width 20.
                .Columns(COL_0 + 1).ColumnWidth = _Grid.Columns.Item(COL_0).Width / 6
                .Columns(COL_0 + 1).Select()
                .Selection.EntireColumn.Hidden = Not CBool(_Grid.Columns.Item(COL_0).Visible)
                ' The format is applied to the whole selected column before Row writes any data,
                ' so the data cells take this format. "@" makes the remaining columns text.
                If TypeOf _Grid.Columns.Item(COL_0) Is JS_GridColNumber Then
                    .Selection.NumberFormat = "#,##0.00;(#,##0.00)"
                ElseIf TypeOf _Grid.Columns.Item(COL_0) Is JS_GridColCalendar Then
                    .Selection.NumberFormat = "dd/MM/yyyy"
                ElseIf TypeOf _Grid.Columns.Item(COL_0) Is DataGridViewCheckBoxColumn Then
                    .Selection.NumberFormat = "0"
                Else
                    .Selection.NumberFormat = "@"
                End If

            Next
            ' Only the header row, columns 1 through ColumnCount, gets the solid fill and bold
            ' white font.
            .Range(.Cells(1, 1), .Cells(1, COL_1)).Select()
            With .Selection.Interior
                .Pattern = 1
                .PatternColorIndex = 33
                .Color = &HC07000
            End With
            With .Selection.Font
                .Bold = True
                .Color = &HFFFFFF
            End With
        End With
    End Sub
    Private Sub Row(ByVal oExcel As Object, ByVal _Row As Integer)
        Dim COL_0, COL_1 As Integer
        COL_1 = _Grid.ColumnCount
        With oExcel
            For COL_0 = 0 To COL_1 - 1
                If TypeOf _Grid.Columns.Item(COL_0) Is DataGridViewCheckBoxColumn Then
                    ' Checkbox values go through Funs.JS_fC01 instead of being written raw, to
                    ' suit the "0" format that Header gives these columns.
                    .Cells(_Row + 2, COL_0 + 1) = Funs.JS_fC01(_Grid(COL_0, _Row).Value)
                Else
                    .Cells(_Row + 2, COL_0 + 1) = _Grid(COL_0, _Row).Value
                End If
            Next
        End With
    End Sub
    Private Function CreateExcel() As Object
        Dim oExcel As Object
        oExcel = CreateObject("Excel.Application")
        With oExcel
            .Workbooks.Add()
            ' This makes sure Sheets(1) exists before it is selected.
            If .Sheets.Count <= 0 Then .Sheets.Add()
            .Sheets(1).Select()
            .Cells.Select()
            With .Selection.Font
                .Name = "Arial"
                .Size = 10
                .Strikethrough = False
                .Superscript = False
                .Subscript = False
                .OutlineFont = False
                .Shadow = False
                .Underline = -4142
            End With
        End With
        Return oExcel
    End Function
End Class
