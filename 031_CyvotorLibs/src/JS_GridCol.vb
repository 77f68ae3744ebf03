' Builds a grid's columns from the rows the stored procedure AP_spGridBar_Get returns for a search
' ID, then applies a saved per-user layout and hides columns for features that the JS_APSetup
' flags switch off. The ID constructor runs these steps in a fixed order: it tags the grid with
' the ID, calls Create to clear and rebuild every column, passes the grid and JS_UserID to
' JS_clsGridSave.Layout, and calls HideColumn last. Grid is untyped, so its members are reached by
' late binding.
Imports System.Windows.Forms
Public Class JS_GridCol
    Public Property SearchID As String = ""
    ''' <summary>
    ''' Untyped, so members such as IsHideZero and ColumnReadOnly are resolved at run time against
    ''' whatever grid object is assigned.
    ''' </summary>
    Public Property Grid
    ''' <summary>
    ''' Read only by Create; the ID constructor calls Create before any caller can set this, so on
    ''' that path it is always False.
    ''' </summary>
    Public Property IsBaseGrid As Boolean = False
    ''' <summary>
    ''' Leaves every property at its default, so a caller must set Grid and SearchID before calling
    ''' Create; the private Layout and HideColumn steps do not run on this path.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal _ID As String, ByVal oGrid As Object)
        SearchID = _ID
        Grid = oGrid
        Grid.Tag = _ID
        Me.Create()
        ' Runs after Create so that the saved layout is applied to the columns just built.
        Layout()
        ' Runs last in the constructor, so the visibility it sets is the final one applied here.
        HideColumn()
    End Sub

    Private Sub Layout()
        Dim H As New JS_clsGridSave()
        H.Grid = Grid
        H.UserID = JS_UserID
        H.Layout()
    End Sub

    Public Sub Create()
        With _Grid
            ' Base grids keep their own AutoColumnsName and IsHideZero settings.
            If Not IsBaseGrid Then
                .AutoColumnsName = True
                .IsHideZero = True
            End If
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        End With

        Dim H As New JS_APSetup
        Dim Column
        Dim mDT As New DataTable
        Dim mPara() = {"@SearchID"}
        Dim mValue() As String = {Funs.JS_fIsNull(SearchID, "")}

        ' Each returned row describes one column, and columns are added in row order; an empty
        ' result leaves the grid with no columns after the Clear below.
        mDT = Data.JS_fReturnDataTable("AP_spGridBar_Get", mPara, mValue, True)
        ' Removes the previous columns, so a repeated call rebuilds the grid rather than appending
        ' to it.
        Me.Grid.Columns.Clear()

        Dim myData
        For i = 0 To mDT.Rows.Count - 1
            myData = mDT.Rows(i)("DataType")
            If myData = JS_DataType.IsImage Then
                Column = New DataGridViewImageColumn
                Column.ImageLayout = DataGridViewImageCellLayout.Zoom
            ElseIf myData = JS_DataType.IsBool Then
                Column = New DataGridViewCheckBoxColumn
            ElseIf myData = JS_DataType.IsDate Then
                Column = New JS_GridColCalendar
            ElseIf myData = JS_DataType.IsDateTime Then
                Column = New JS_GridColDateTime
            ElseIf myData = JS_DataType.IsComboEx Then
                Column = New JS_GridColComboEx
            ElseIf myData = JS_DataType.IsButton Then
                Column = New DataGridViewButtonColumn
            ElseIf myData = JS_DataType.IsNumber Then
                Column = New JS_GridColNumber
                ' GridColFormat picks the decimal places. Q, B, O, U, P and R each take a digit
                ' setting from JS_APSetup, while D1 to D10 give that fixed count (D3 gives 3). Any
                ' other code, an empty one included, gives 0.
                Dim mDec = Funs.JS_fIsNull(mDT.Rows(i)("GridColFormat"), "")
                If mDec = "Q" Then
                    Column.DecimalPlaces = H.DecQty
                ElseIf mDec = "B" Then
                    Column.DecimalPlaces = H.DecBase
                ElseIf mDec = "O" Then
                    Column.DecimalPlaces = H.DecOrgl
                ElseIf mDec = "U" Then
                    Column.DecimalPlaces = H.DecPrice
                ElseIf mDec = "P" Then
                    Column.DecimalPlaces = H.DecPer
                ElseIf mDec = "R" Then
                    Column.DecimalPlaces = H.DecRate
                ElseIf mDec = "D1" Then
                    Column.DecimalPlaces = 1
                ElseIf mDec = "D2" Then
                    Column.DecimalPlaces = 2
                ElseIf mDec = "D3" Then
                    Column.DecimalPlaces = 3
                ElseIf mDec = "D4" Then
                    Column.DecimalPlaces = 4
                ElseIf mDec = "D5" Then
                    Column.DecimalPlaces = 5
                ElseIf mDec = "D6" Then
                    Column.DecimalPlaces = 6
                ElseIf mDec = "D7" Then
                    Column.DecimalPlaces = 7
                ElseIf mDec = "D8" Then
                    Column.DecimalPlaces = 8
                ElseIf mDec = "D9" Then
                    Column.DecimalPlaces = 9
                ElseIf mDec = "D10" Then
                    Column.DecimalPlaces = 10
                Else
                    Column.DecimalPlaces = 0
                End If
                ' A value of -1 in Minimum or Maximum keeps the column's own default bound.
                If mDT.Rows(i)("Minimum") <> -1 Then
                    Column.Minimum = mDT.Rows(i)("Minimum")
                End If
                If mDT.Rows(i)("Maximum") <> -1 Then
                    Column.Maximum = mDT.Rows(i)("Maximum")
                End If
            Else
                Column = New DataGridViewTextBoxColumn
            End If
            With Column
                ' Name and DataPropertyName both come from GridColData; because
                ' AutoGenerateColumns is off, this is what binds the column to the data field of
                ' that name.
                .Name = mDT.Rows(i)("GridColData")
                .HeaderText = mDT.Rows(i)("GridColName")
                .DataPropertyName = mDT.Rows(i)("GridColData")
                .Width = mDT.Rows(i)("GridColWidth")
                .Visible = mDT.Rows(i)("IsVisible")
                .ReadOnly = mDT.Rows(i)("IsReadOnly")
                .Frozen = mDT.Rows(i)("IsFrozen")
                .Tag = Funs.JS_fIsNull(mDT.Rows(i).Item("GridColSearch"), "")
                ' When ToolTipText has no value, the tooltip falls back to the GridColSearch value
                ' already stored in Tag.
                .ToolTipText = Funs.JS_fIsNull(mDT.Rows(i).Item("ToolTipText"), .Tag)
            End With
            Me.Grid.Columns.Add(Column)

            ' Only JS_GridX grids keep a ColumnReadOnly list, and a column flagged IsLockedFind is
            ' added to it by its field name.
            If TypeOf (_Grid) Is JS_GridX AndAlso mDT.Rows(i)("IsLockedFind") Then
                Me.Grid.ColumnReadOnly.Add(mDT.Rows(i)("GridColData"))
            End If
        Next
    End Sub

    Private Sub HideColumn()
        If _Grid.ColumnCount <= 0 Then Exit Sub
        Dim H As New JS_APSetup
        ' Matching uses String.Contains, which is case-sensitive and matches substrings, so a
        ' column named ItemLotNo is caught by ItemLot. Columns are only ever hidden here, never
        ' made visible.
        For i As Integer = 0 To _Grid.ColumnCount - 1
            If _Grid.Columns(i).Name.Contains("ColorID") OrElse _Grid.Columns(i).Name.Contains("ColorName") Then
                If Not H.IsColor Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

            If _Grid.Columns(i).Name.Contains("ItemSize") Then
                If Not H.IsItemSize Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

            If _Grid.Columns(i).Name.Contains("Location") Then
                If Not H.IsLocation Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

            If _Grid.Columns(i).Name.Contains("ItemLot") Then
                If Not H.IsLot Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

            If _Grid.Columns(i).Name.Contains("ItemSeri") Then
                If Not H.IsSeri Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

            ' VolQty, VolCost and VolUnit, and also VolUM and Factor below, all depend on the same
            ' IsVolQty flag.
            If _Grid.Columns(i).Name.Contains("VolQty") OrElse _Grid.Columns(i).Name.Contains("VolCost") OrElse _Grid.Columns(i).Name.Contains("VolUnit") Then
                If Not H.IsVolQty Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

            If _Grid.Columns(i).Name.Contains("VolUM") Then
                If Not H.IsVolQty Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

            If _Grid.Columns(i).Name.Contains("PkgQty") Then
                If Not H.IsPkgQty Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

            ' PkgUM follows the same IsPkgQty flag as PkgQty.
            If _Grid.Columns(i).Name.Contains("PkgUM") Then
                If Not H.IsPkgQty Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

            If _Grid.Columns(i).Name.Contains("Factor") Then
                If Not H.IsVolQty Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

            If _Grid.Columns(i).Name.Contains("ACode") Then
                ' Unlike the checks above, this one depends on AP_Application rather than on a
                ' JS_APSetup flag.
                If AP_Application = 2 Then
                    _Grid.Columns(i).Visible = False
                End If
            End If

        Next
    End Sub
End Class
