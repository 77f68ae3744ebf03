' Handles editing in the production-norm form's detail grids, builds its bill-of-materials tree
' and runs the copy, approval, reorder and material-import buttons. Every grid handler returns at
' once while Status is 1 or less, so edits and automatic rows happen only above that state. The
' scrap and cost grids add an empty trailing row when the last row gets its key, or when an empty
' grid is clicked or entered and BefDetail agrees. ParentNode builds the root from
' PM_spProductionNorm_Tree and ChildNode recurses through the same procedure; clicking a node
' reloads the form through LoadMaster using that node's stored id and its size and color cells.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports DevComponents.DotNetBar
Imports Cyvotor.ALL
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports DevComponents.AdvTree

Partial Public Class PM_frmProductionNorm
    Inherits Cyvotor.Libs.JS_Form

#Region "Khai bao bien dung chung"

#End Region

#Region "form_Masterial "

    ''' <summary>
    ''' Recomputes a material row's amount from the column just edited, then hands the same column
    ''' name to UnitCalcM. For example, InvQty 4 and InvCost 2.5 give AmtCost 10.
    ''' </summary>
    Private Sub AmtCalcM(ByVal _ColName As String, ByVal _iRow As Integer)

        With Me.dgvMaterial
            Select Case _ColName
                Case "InvCost"

                    .Item("AmtCost", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    Call UnitCalcM("InvCost", _iRow)

                Case "VolCost"

                    .Item("AmtCost", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    Call UnitCalcM("VolCost", _iRow)

                ' When the amount itself was typed in, it is kept as entered and only UnitCalcM
                ' runs.
                Case "AmtCost"


                    Call UnitCalcM("AmtCost", _iRow)


            End Select
        End With

    End Sub

    ''' <summary>
    ''' When a finished good is picked in the FItemID combo, copies that item's name, both units of
    ''' measure and its IsColor/IsSize flags into the same row. Header cells (column index below
    ''' zero) and combos with no selection are ignored.
    ''' </summary>
    Private Sub dgvScrap_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvScrap.CellValueChanged

        If e.ColumnIndex < 0 Then Exit Sub
        If Me.Status <= 1 Then Exit Sub

        With Me.dgvScrap
            If .CurrentCell Is Nothing Then Exit Sub
            Dim myCol As String = .Columns(e.ColumnIndex).Name
            Select Case myCol
                Case "FItemID"
                    Dim _Col As JS_GridColComboEx = CType(.Columns(e.ColumnIndex), JS_GridColComboEx)
                    If _Col.SelectedIndex < 0 Then Exit Select

                    .Item("FItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _Col.ColValue("VolUMID")
                    .Item("IsColor", e.RowIndex).Value = _Col.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _Col.ColValue("IsSize")


            End Select

        End With

    End Sub

    ''' <summary>
    ''' Appends a new row only when the validated cell is in the last row and that row's FItemID is
    ''' neither DBNull nor empty. For example, with 3 rows, RowCount - 1 is 2, so only row 2 can add
    ''' row 3.
    ''' </summary>
    Private Sub dgvScrap_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvScrap.CellValidated
        If Me.Status <= 1 Then Exit Sub
        With Me.dgvScrap
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If .Item("FItemID", e.RowIndex).Value IsNot DBNull.Value AndAlso .Item("FItemID", e.RowIndex).Value <> "" Then
            Else
                Exit Sub
            End If

            Call DataAddRowS()

        End With


    End Sub

    ''' <summary>
    ''' An empty scrap grid gets its first row on click, but only if BefDetail returns True. The
    ''' Enter handler below repeats this so keyboard focus behaves the same way.
    ''' </summary>
    Private Sub dgvScrap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvScrap.Click
        If Me.Status <= 1 Then Exit Sub
        If Me.dgvScrap.RowCount < 1 Then
            If Not BefDetail() Then Exit Sub
            Call DataAddRowS()
        End If
    End Sub

    Private Sub dgvScrap_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvScrap.Enter
        If Me.Status <= 1 Then Exit Sub
        If Me.dgvScrap.RowCount < 1 Then
            If Not BefDetail() Then Exit Sub
            Call DataAddRowS()
        End If
    End Sub

#End Region

#Region "Cost"

    ''' <summary>
    ''' Keeps each cost row consistent: a stage choice copies its StageName, and quantity, unit or
    ''' amount edits go to CostCalc.
    ''' </summary>
    Private Sub dgvCost_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCost.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Me.Status <= 1 Then Exit Sub

        With Me.dgvCost
            If .CurrentCell Is Nothing Then Exit Sub
            Dim myCol As String = .Columns(e.ColumnIndex).Name
            Select Case myCol
                Case "StageID"
                    Dim _Col As JS_GridColComboEx = CType(.Columns(e.ColumnIndex), JS_GridColComboEx)
                    If _Col.SelectedIndex < 0 Then Exit Select
                    .Item("StageName", e.RowIndex).Value = _Col.ColValue("StageName")

                Case "InvQty", "InvUnit", "Amount"
                    ' CostCalc writes into Amount or InvUnit, which raises this event again. The
                    ' flag makes that nested event return, so the two columns don't keep
                    ' recalculating each other. The Finally clears the flag even if the
                    ' calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        CostCalc(myCol, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Same trailing-row rule as the scrap grid, keyed on StageID instead of FItemID.
    ''' </summary>
    Private Sub dgvCost_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCost.CellValidated
        If Me.Status <= 1 Then Exit Sub
        With Me.dgvCost
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If .Item("StageID", e.RowIndex).Value IsNot DBNull.Value AndAlso .Item("StageID", e.RowIndex).Value <> "" Then
            Else
                Exit Sub
            End If

            Call DataAddRowC()

        End With


    End Sub

    Private Sub dgvCost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCost.Click
        If Me.Status <= 1 Then Exit Sub
        If Me.dgvCost.RowCount < 1 Then
            If Not BefDetail() Then Exit Sub
            Call DataAddRowC()
        End If
    End Sub

    Private Sub dgvCost_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCost.Enter
        If Me.Status <= 1 Then Exit Sub
        If Me.dgvCost.RowCount < 1 Then
            If Not BefDetail() Then Exit Sub
            Call DataAddRowC()
        End If
    End Sub

    ''' <summary>
    ''' Amount is quantity times unit price, rounded to whole units with Decimal.Round, which rounds
    ''' halves to even: 5 × 0.5 = 2.5 gives 2. Editing Amount instead derives the unit price without
    ''' rounding, for example 3752 / 3 ≈ 1250.6667.
    ''' </summary>
    Private Sub CostCalc(ByVal _ColName As String, ByVal _Row As Integer)
        With Me.dgvCost
            Select Case _ColName
                Case "InvQty", "InvUnit"
                    .Item("Amount", _Row).Value = Decimal.Round(.Item("InvQty", _Row).Value * .Item("InvUnit", _Row).Value, 0)

                Case "Amount"
                    If .Item("InvQty", _Row).Value <> 0 Then
                        .Item("InvUnit", _Row).Value = .Item("Amount", _Row).Value / .Item("InvQty", _Row).Value
                    Else
                        .Item("InvQty", _Row).Value = 0
                    End If

            End Select
        End With

    End Sub

#End Region

#Region " Form: Master - Detail "

    ''' <summary>
    ''' Defines the tree's five columns in a fixed order. ParentNode and ChildNode add cells in that
    ''' same order, and tvPN_NodeClick reads Cells(3) as size and Cells(4) as color, so the order
    ''' must stay aligned. The size and color columns are hidden but still hold the values that node
    ''' clicks need.
    ''' </summary>
    Private Sub IniTree()

        Dim myColItem As New ColumnHeader

        With myColItem
            .Name = "ItemID"
            .Text = "Mã Sản Phẩm"
            .Width.Absolute = 200
            .Width.AutoSize = True
        End With


        Dim myColItemName As New ColumnHeader

        With myColItemName
            .Name = "ItemName"
            .Text = "Tên Sản Phẩm"
            .Width.Absolute = 200
            .Width.AutoSize = True
        End With

        Dim myColInvQty As New ColumnHeader

        With myColInvQty
            .Name = "InvQty"
            .Text = "ĐM"
            .EditorType = eCellEditorType.NumericInteger
            .Width.Absolute = 50
            .Width.AutoSize = False
        End With


        Dim myColSize As New ColumnHeader

        With myColSize
            .Name = "FItemSize"
            .Text = "Size"
            .EditorType = eCellEditorType.NumericInteger
            .Width.Absolute = 30
            .Width.AutoSize = False
            .Visible = False
        End With

        Dim myColColor As New ColumnHeader

        With myColColor
            .Name = "FColorID"
            .Text = "Màu"
            .Width.Absolute = 100
            .Width.AutoSize = False
            .Visible = False
        End With

        With Me.tvPN
            .Columns.Add(myColItem)
            .Columns.Add(myColItemName)
            .Columns.Add(myColInvQty)
            .Columns.Add(myColSize)
            .Columns.Add(myColColor)


            .ExpandButtonType = eExpandButtonType.Rectangle
        End With

        ' The shared style that right-aligns the quantity cell of every node.
        With Me._RightAlignFileSizeStyle
            .TextAlignment = eStyleTextAlignment.Far
        End With

    End Sub

    Private Sub ParentNode(ByVal _MRowID As String)

        iLevel = 0

        Dim Key() As String = New String() {"@MRowID", "@IsMaster"}
        Dim Value() As Object = New Object() {_MRowID, 1}
        Dim myTB As New DataTable
        myTB = JS_fReturnDataTable("PM_spProductionNorm_Tree", Key, Value, True)

        With Me.tvPN
            .Nodes.Clear()
            .BeginUpdate()


            If myTB.Rows.Count > 0 Then
                Dim myNode As New Node


                With myNode
                    .Name = myTB.Rows(0).Item("ItemID")
                    .Text = myTB.Rows(0).Item("ItemID")
                    .Cells.Add(New Cell(myTB.Rows(0).Item("ItemName")))
                    ' The root's TagString is the norm id itself, so clicking the root reloads the
                    ' same norm.
                    .TagString = _MRowID

                    ' The root always shows a quantity of 1.0000, since it is the product the norm
                    ' describes.
                    Dim _Cell3 As New Cell("1.0000")
                    _Cell3.StyleNormal = Me._RightAlignFileSizeStyle
                    .Cells.Add(_Cell3)


                    .Cells.Add(New Cell(myTB.Rows(0).Item("FItemSize")))
                    .Cells.Add(New Cell(JS_fIsNull(myTB.Rows(0).Item("FColorID"), "")))
                End With

                Me.tvPN.Nodes.Add(myNode)

                Call ChildNode(myNode, _MRowID)

                ' The style is chosen after ChildNode runs, so HasChildNodes reflects the rows
                ' actually loaded.
                If myNode.HasChildNodes = True Then
                    myNode.Style = Me.stlParent
                    myNode.ExpandVisibility = eNodeExpandVisibility.Visible
                    myNode.Image = Me.ImageList1.Images(0)

                Else
                    myNode.Style = Me.stlChild
                    myNode.ExpandVisibility = eNodeExpandVisibility.Hidden
                    myNode.Image = Me.ImageList1.Images(1)
                End If

            End If

            .EndUpdate()
            .ExpandAll()
            ' The tree's Tag records which norm it was built for. It is set even when the query
            ' returned no rows and the tree is left empty.
            CType(Me.tvPN, Control).Tag = _MRowID

        End With

    End Sub

    Private Sub ChildNode(ByVal _PNode As Node, ByVal _MRowID As String)

        ' iLevel is only incremented here and reset in ParentNode, so it counts every call during
        ' one build, not the depth. It stops loading after about 500 calls, which also ends any
        ' cycle in the data.
        If iLevel > 500 Then Exit Sub
        iLevel += 1

        Dim sFomart As String


        Dim Key() As String = New String() {"@MRowID", "@IsMaster"}
        Dim Value() As Object = New Object() {_MRowID, 0}
        Dim myTB As New DataTable


        myTB = JS_fReturnDataTable("PM_spProductionNorm_Tree", Key, Value, True)

        If myTB.Rows.Count > 0 Then
            Me.tvPN.BeginUpdate()

            For i As Integer = 0 To myTB.Rows.Count - 1
                Dim myNode As New Node

                With myNode
                    .Name = myTB.Rows(i).Item("ItemID")
                    .Text = myTB.Rows(i).Item("ItemID")
                    ' PNMRowID identifies the component's own norm. It is used both for recursion
                    ' and by tvPN_NodeClick.
                    .TagString = myTB.Rows(i).Item("PNMRowID")
                    .Cells.Add(New Cell(myTB.Rows(i).Item("ItemName")))

                    ' The quantity is converted to Double and shown with thousands separators and
                    ' four decimals: 1234.5 becomes "1,234.5000".
                    Dim dbl As Double = myTB.Rows(i).Item("InvQty")
                    sFomart = dbl.ToString("#,##0.0000")
                    Dim _Cell3 As New Cell(sFomart)
                    _Cell3.StyleNormal = Me._RightAlignFileSizeStyle
                    .Cells.Add(_Cell3)

                    .Cells.Add(New Cell(myTB.Rows(i).Item("MItemSize")))

                    .Cells.Add(New Cell(JS_fIsNull(myTB.Rows(i).Item("MColorID"), "")))

                End With

                _PNode.Nodes.Add(myNode)

                ' Recurses only when iFLevel is above zero, so leaf materials cost no extra query.
                If myTB.Rows(i).Item("iFLevel") > 0 Then
                    Call ChildNode(myNode, myTB.Rows(i).Item("PNMRowID"))
                End If


                If myNode.HasChildNodes = True Then
                    myNode.Style = Me.stlParent
                    myNode.ExpandVisibility = eNodeExpandVisibility.Visible
                    myNode.Image = Me.ImageList1.Images(0)

                Else
                    myNode.Style = Me.stlChild
                    myNode.ExpandVisibility = eNodeExpandVisibility.Hidden
                    myNode.Image = Me.ImageList1.Images(1)
                End If


            Next

            Me.tvPN.EndUpdate()
        End If

    End Sub

    Private Sub tvPN_NodeClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvPN.NodeClick
        ' Opens the norm behind the clicked node. Cells(4) is passed as the color and Cells(3),
        ' converted with CInt, as the size, matching the column order set in IniTree.
        Call LoadMaster(e.Node.TagString, e.Node.Name, e.Node.Cells(4).Text, CInt(e.Node.Cells(3).Text))
    End Sub


    ''' <summary>
    ''' Opens the copy dialog with the current item and permissions. Only an OK result loads the
    ''' chosen norm's detail, through the RowID the dialog exposes.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim _Menu As New PM_frmProductionNormCopy1

        With _Menu
            .MenuAllow = Me.MenuAllow
            .FItemID = Me.txtFItemID.Text
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

            Call LoadDetail(_Menu.RowID)

        End With
    End Sub

    ''' <summary>
    ''' Passes the loaded norm's id, item, color and size to the second copy dialog. Its result is
    ''' not used here.
    ''' </summary>
    Private Sub btnCopySize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopySize.Click

        Dim _Menu As New PM_frmProductionNormCopy2

        With _Menu
            .MenuAllow = Me.MenuAllow
            .RowID = Me.lblMRowID.Text
            .FItemID = txtFItemID.Text
            .FColorID = cmbFColorID.Text
            .FItemSize = nudFItemSize.Value
            .ShowDialog(Me)
        End With

    End Sub

    ''' <summary>
    ''' Approves only this norm. The combo and locked entry change only when _Entry.Update succeeds.
    ''' </summary>
    Private Sub btnAR1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAR1.Click
        If Not _Entry.Update(1, 2) Then Exit Sub
        cmbiApp.SelectedValue = 2
        LockEntry()
        JS_sShowAlert("Đã duyệt định mức thành công", "Thông báo")

    End Sub

    ''' <summary>
    ''' Approves the whole tree through AR2. On success it sets the approval combo to 2, writes an
    ''' audit entry keyed by item and color with the size, and locks the entry.
    ''' </summary>
    Private Sub btnAR2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAR2.Click
        If Not AR2() Then Exit Sub
        cmbiApp.SelectedValue = 2
        JS_sAuditLog(MenuID, "Approval Tree", txtFItemID.Text & "_" & cmbFColorID.Text, nudFItemSize.Value)
        LockEntry()
        JS_sShowAlert("Đã duyệt định mức ""nguyên cây"" thành công", "Thông báo")

    End Sub

    ''' <summary>
    ''' Runs PM_spProductionNorm_AllAR for the loaded norm inside one transaction and returns True
    ''' only after the commit and bds.EndEdit both succeed. CommandTimeout 0 lets the procedure run
    ''' with no time limit.
    ''' </summary>
    Private Function AR2() As Boolean
        AR2 = False
        Dim objCMD As New SqlClient.SqlCommand
        Dim objCNN As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim objTRAN As SqlClient.SqlTransaction
        Try
            objCNN.Open()
            objTRAN = objCNN.BeginTransaction("A")
            With objCMD
                .Connection = objCNN
                .CommandTimeout = 0
                .Transaction = objTRAN
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionNorm_AllAR"
                .Parameters.AddWithValue("@MRowID", Me.lblMRowID.Text)
                .ExecuteNonQuery()
            End With

            objTRAN.Commit()
            bds.EndEdit()
            AR2 = True

        Catch ex As Exception
            ' Rollback has its own Try because objTRAN is still Nothing if Open or
            ' BeginTransaction failed. The original exception's message is what gets shown.
            Try
                objTRAN.Rollback()
            Catch ex2 As Exception
            End Try

            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            objCNN.Close()
            objCNN.Dispose()
            Call objCMD.Dispose()
        End Try

    End Function

#End Region

#Region " Material "

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ' Reordering applies only to the material grid, so it is ignored unless the first tab is
        ' selected.
        If Me.sptM.SelectedTabIndex > 0 Then Exit Sub
        Me.dgvMaterial.MoveUp()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If Me.sptM.SelectedTabIndex > 0 Then Exit Sub
        Me.dgvMaterial.MoveDown()
    End Sub

#End Region


#Region " Third: CFI "

    ''' <summary>
    ''' Switches to the material tab first so the imported rows are visible. The import runs only
    ''' when the item selector returns OK.
    ''' </summary>
    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        Me.sptM.SelectedTabIndex = 0
        Dim _menu As New AL_frmItemSelected

        With _menu
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            Call CFILoad(_menu.RowID)


        End With
    End Sub

    ''' <summary>
    ''' Fetches material rows for the selection session and merges them into _dtMaterial.
    ''' MissingSchemaAction.Ignore drops any returned column the table lacks instead of adding it.
    ''' An empty or missing result leaves the grid untouched.
    ''' </summary>
    Private Sub CFILoad(ByVal _SessionID As String)

        Dim myTB As New DataTable

        Dim stp As String = "PM_spProductionNormMaterial_CFI"
        Dim Key() As String = New String() {"@SessionID"}
        Dim Value() As Object = New Object() {_SessionID}
        myTB = JS_fReturnDataTable(stp, Key, Value, True)

        If myTB Is Nothing OrElse myTB.Rows.Count <= 0 Then Exit Sub
        _dtMaterial.Merge(myTB, False, MissingSchemaAction.Ignore)


        ' Rebinds the grid to the merged table and sets Enter to move to the next cell before
        ' JS_sDelNone runs on the MItemID column.
        Me.dgvMaterial.DataSource = _dtMaterial
        Me.dgvMaterial.EnterMode = JS_Grid.EnterModeValue.MoveNext

        Call JS_sDelNone(_dtMaterial, "MItemID")

    End Sub

#End Region

End Class
