' Calculates fabric for a production plan in two stages: order fabric (CalcP), then purchase
' fabric (CalcM). Both stages load rows from stored procedures keyed by the session ID in RowID.
' Each stage then recomputes quantities and read-only state row by row, with _IsCalculating raised
' so cell-change handling treats these as program edits.
Imports Cyvotor.Libs, Cyvotor.Libs.Util
Imports DevComponents.DotNetBar

Partial Public Class PM_frmProductionPlan
    Inherits Cyvotor.Libs.JS_Form

    '用于区别单元格改变是用户输入的还是程序计算的。
#Region "按定单计算面料"
    Private Sub CalcP()
        ' If saving fails, nothing is recalculated and dgvP keeps its old rows.
        If Not SaveF() Then Return
        _dtP = Data.JS_fReturnDataTable("PM_spProductionPlanP_Calc",
                                        New String() {"@SessionID", "@MRowID"},
                                        New Object() {RowID, lblMRowID.Text}, _
                                        True)
        dgvP.DataSource = _dtP
        '计算合计需求量、合计分配量
        InvQtyAVP() '定单合计需求量
        InvQtyRSP()  '定单合计分配量
        '需计算本行分配量(定单合计分配量需要部份面料补齐)
        Dim i As Integer
        For i = 0 To dgvP.RowCount - 1
            '取消单元格监视计算
            _IsCalculating = True
            QtyCalcP("InvQtyRQ", i) '计算需求量
            QtyCalcP("InvQtyRS", i) '计算分配量
            LockCellP(i) '行是否为只读
            _IsCalculating = False
        Next
    End Sub

    Private Sub btnCalcM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcM.Click
        ' Each click gets a fresh session ID, so the saved order fabric and the purchase query in
        ' CalcM share one key.
        RowID = Funs.JS_NewID()
        If BefDetail() Then
            CalcM()
            _IsPChange = False
            ' Index 2 is the third tab.
            Me.tabDetail.SelectedTabIndex = 2
        End If
    End Sub
    Private Sub CalcM()
        InvQtyRSP()
        '计算分配量
        Dim i As Integer
        For i = 0 To dgvP.RowCount - 1
            '取消单元格监视计算
            _IsCalculating = True
            QtyCalcP("InvQtyRS", i) '计算分配量
            LockCellP(i) '行是否为只读
            _IsCalculating = False
        Next
        dgvP.Summary()
        '保存定单面料
        If Not SaveP() Then Return
        '计算采购面料
        _dtM = Data.JS_fReturnDataTable("PM_spProductionPlanM_Calc", _
                                         New String() {"@SessionID"},
                                         New Object() {RowID}, _
                                         True)
        dgvM.DataSource = _dtM
        '取需数( = 需求量-已确认 )
        For i = 0 To dgvM.RowCount - 1
            '取消单元格监视计算
            _IsCalculating = True
            QtyCalcM("InvQty", i)
            LockCellM(i)
            _IsCalculating = False
        Next
        ' Totals are refreshed only after every row is recomputed.
        dgvM.Summary()
    End Sub

#End Region
End Class
