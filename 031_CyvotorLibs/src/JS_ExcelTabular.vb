' Exports a DataTable to a new late-bound Excel workbook, as one header row followed by one sheet
' row per data row. Export loads Data from SQL when none was set, then drives CreateExcel, Header
' and Row on a single Excel object. Each Field row whose Selected flag is true becomes the next
' sheet column, so Header and Row must skip the same rows to stay aligned. Any error during the
' fill closes Excel and is shown to the user.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Windows.Forms
Public Class JS_ExcelTabular
    Public Property Data As DataTable
    Public Property Field As DataTable
    Public Property SQL As String = ""
    Public Sub Export()
        ' With no preset table, Data comes from SQL; if SQL is empty, Data stays Nothing and the
        ' export ends silently.
        If Me.Data Is Nothing Then
            Me.DataLoad()
        End If
        If Me.Data Is Nothing Then Exit Sub
        Dim mExcel As Object = Nothing
        Try
            mExcel = Me.CreateExcel
            With mExcel
                ' Excel stays hidden while the cells are filled and is shown only at the end,
                ' after the AutoFilter is set from the header row.
                .Visible = False
                .WindowState = -4137
                .Sheets(1).Select()
                Me.Header(mExcel)
                For i As Integer = 0 To Me.Data.Rows.Count - 1
                    Me.Row(mExcel, i)
                Next
                .Range("A1").Select()
                .Selection.AutoFilter()
                .Visible = True
            End With
        Catch ex As Exception
            ' Any failure lands here, such as a ColName that is missing from Data; alerts are
            ' turned off so Quit closes the unsaved workbook without a prompt, and a failing Quit
            ' is ignored.
            If mExcel IsNot Nothing Then
                Try
                    mExcel.DisplayAlerts = False
                    mExcel.Quit()
                Catch
                End Try
            End If
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Application.UseWaitCursor = False
        End Try
    End Sub
    Private Sub DataLoad()
        If SQL.Equals("") Then
            Exit Sub
        End If
        If Me.Data Is Nothing Then
            Me.Data = New DataTable
        End If
        Me.Data = JS_fReturnDataTable(SQL, False)
    End Sub
    Private Sub Header(ByVal oExcel As Object)
        Dim iCurCol As Integer = 0
        ' Columns are numbered by selected Field rows only, so with Field rows 1 and 3 selected
        ' they land in sheet columns 1 and 2.
        Dim iCount As Integer = Me.Field.Rows.Count
        For i As Integer = 0 To iCount - 1
            If Not CBool(Me.Field.Rows(i)("Selected")) Then
                Continue For
            End If
            iCurCol = iCurCol + 1
            With oExcel
                .Cells(1, iCurCol) = Funs.JS_fIsNull(Me.Field.Rows(i)("ColNameVN"), Me.Field.Rows(i)("ColName"))
                .Columns(iCurCol).ColumnWidth = Me.Field.Rows(i)("ColWith")
                .Columns(iCurCol).Select()
                ' The number format is set on the whole column, so every data cell that Row writes
                ' later inherits it; any type not listed is formatted as text.
                Select Case Me.Data.Columns(Me.Field.Rows(i)("ColName")).DataType.Name
                    Case "Boolean"
                        .Selection.NumberFormat = "0"
                    Case "Double", "Decimal"
                        .Selection.NumberFormat = "#,##0.00;(#,##0.00)"
                    Case "Integer", "Int16", "Int32", "Int64", "SByte", "Single"
                        .Selection.NumberFormat = "#,##0;(#,##0)"
                    Case "DateTime"
                        .Selection.NumberFormat = "dd/MM/yyyy"
                    Case Else
                        .Selection.NumberFormat = "@"
                End Select
            End With
        Next
        With oExcel
            ' The header styling covers column 1 through the last selected column.
            .Range(.Cells(1, 1), .Cells(1, iCurCol)).Select()
            With .Selection.Interior
                .Pattern = 1
                .PatternColorIndex = 33
                .Color = 12611584
            End With
            With .Selection.Font
                .Bold = True
                .Color = 16777215
            End With
        End With
    End Sub
    Private Sub Row(ByVal oExcel As Object, ByVal _Row As Integer)
        Dim iCount As Integer = Me.Field.Rows.Count
        Dim iCurCol As Integer = 0
        For i As Integer = 0 To iCount - 1
            If Not CBool(Me.Field.Rows(i)("Selected")) Then
                Continue For
            End If
            iCurCol = iCurCol + 1
            With oExcel
                ' Data row index _Row is written to sheet row _Row + 2, below the header, so data
                ' row 0 lands on row 2; Boolean values pass through Funs.JS_fC01 before they are
                ' written.
                If Me.Data.Columns(Me.Field.Rows(i)("ColName")).DataType.Name().Equals("Boolean") Then
                    .Cells(_Row + 2, iCurCol) = Funs.JS_fC01(Me.Data.Rows(_Row)(Me.Field.Rows(i)("ColName")))
                Else
                    .Cells(_Row + 2, iCurCol) = Me.Data.Rows(_Row)(Me.Field.Rows(i)("ColName"))
                End If
            End With
        Next
    End Sub
    Private Function CreateExcel() As Object
        Dim mExcel As Object
        ' Late binding through the ProgID requires Excel to be installed; the object goes back to
        ' Export, which controls its visibility and any Quit.
        mExcel = CreateObject("Excel.Application")
        With mExcel
            .Workbooks.Add()
            If .Sheets.Count <= 0 Then .Sheets.Add()
            .Sheets(1).Select()
            ' The font is set on all cells before any data is written, so the headers and rows
            ' share it.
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
        Return mExcel
    End Function
End Class
