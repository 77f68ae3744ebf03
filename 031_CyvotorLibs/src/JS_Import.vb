''' <summary>
''' Builds an empty Excel import template from column definitions fetched for an import ID. Excel
''' loads the definitions into the shared _Data table, starts a hidden Excel instance through
''' CreateExcel, lets Header write one column per definition row, then names the sheet, adds an
''' AutoFilter and shows the window. Data must run before Header, because Header reads only _Data.
''' Any failure quits the Excel instance and shows the error message.
''' </summary>
Public Class JS_Import
    ''' <summary>
    ''' One row per template column, in the order returned; each row supplies ColumnID, Remarks,
    ''' ColumnWidth, iType and SheetName.
    ''' </summary>
    Private _Data As New DataTable
    '-----------------------------------------------------------------------------------
    Private Sub Data(ByVal _ImpID As String)
        ' _Data is replaced on every call, so a later Excel call never mixes in columns from an
        ' earlier import ID.
        _Data = JS_fReturnDataTable("AP_spImport_Get", _
            New String() {"@ImportID"}, New Object() {_ImpID}, True)
    End Sub

#Region "Excel"

    Sub Excel(ByVal _ImpID As String)
        Data(_ImpID)

        If _Data Is Nothing Then Exit Sub
        ' With no definition rows there is nothing to write, so no Excel instance is started.
        If _Data.Rows.Count <= 0 Then Exit Sub

        Dim oExcel As Object = Nothing
        Try
            oExcel = CreateExcel()

            With oExcel
                .Visible = False
                .WindowState = -4137
                .Sheets(1).Select()
                Header(oExcel)
                ' The sheet name comes from the first definition row only.
                .Sheets(1).Name = _Data.Rows(0).Item("SheetName")
                .Range("A1").Select()
                .Selection.AutoFilter()
                .Visible = True
            End With

        Catch ex As Exception
            If oExcel IsNot Nothing Then
                Try
                    ' Alerts are turned off so Quit does not wait on a save prompt, and errors
                    ' from this cleanup are swallowed so the original message is still shown.
                    oExcel.DisplayAlerts = False
                    oExcel.Quit()
                Catch
                End Try
                oExcel = Nothing
            End If
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            System.Windows.Forms.Application.UseWaitCursor = False
        End Try
    End Sub

    Private Sub Header(ByVal oExcel)
        ' c is the 1-based Excel column, so definition row i lands in column i+1; after the loop c
        ' equals the row count and bounds both header ranges.
        Dim c As Integer = 0
        Dim d As Integer = _Data.Rows.Count

        With oExcel
            For i As Integer = 0 To d - 1
                c += 1
                .Cells(1, c) = _Data.Rows(i).Item("ColumnID")
                .Cells(2, c) = JS_fIsNull(_Data.Rows(i).Item("Remarks"), "")
                .Columns(c).ColumnWidth = _Data.Rows(i).Item("ColumnWidth")
                .Columns(c).Select()

                ' The format covers the whole column, so values typed later take it; for example
                ' iType 3 shows -1234.5 as (1,234.50), and any unlisted iType makes the column
                ' text.
                Select Case _Data.Rows(i).Item("iType")
                    Case 4
                        .Selection.NumberFormat = "0"
                    Case 3
                        .Selection.NumberFormat = "#,##0.00;(#,##0.00)"
                    Case 2
                        .Selection.NumberFormat = "dd/MM/yyyy"
                    Case 8
                        .Selection.NumberFormat = "dd/MM/yyyy HH:mm"
                    Case Else
                        .Selection.NumberFormat = "@"
                End Select
            Next

            .Range(.Cells(1, 1), .Cells(1, c)).Select()
            With .Selection.Interior
                .Pattern = 1
                .PatternColorIndex = 33
                .Color = 12611584
            End With
            With .Selection.Font
                .Bold = True
                .Color = 16777215
            End With

            .Range(.Cells(2, 1), .Cells(2, c)).Select()
            With .Selection
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .WrapText = True
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = -5002
                .MergeCells = False
            End With
        End With
    End Sub

    Private Function CreateExcel()
        ' The object is late-bound, so every Excel call on it is resolved at run time.
        CreateExcel = CreateObject("Excel.Application", "")

        With CreateExcel
            '-------------------------
            .Workbooks.Add()

            If .Sheets.Count <= 0 Then .Sheets.Add()

            .Sheets(1).Select()

            ' Setting the font on all cells makes Arial 10 the base for the whole sheet before
            ' Header applies the column formats.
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
    End Function

#End Region

End Class
