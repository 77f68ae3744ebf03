' Works out how much of each material row's demand can be covered by available stock, then
' recalculates the material grid. InvQtyAVM copies each row's item, color, size and demand
' quantity into a batch keyed by RowID and saves it. It then asks PM_spProductionMaterialM_BA for
' the available quantity per item and spreads that quantity over the matching rows of _dtM as
' InvQtyBA. Finally it recomputes and relocks every row. CalcM saves first, then reloads _dtM from
' PM_spProductionMaterialM_Calc and rebinds it to both the grid and its bar.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.UI
Imports Cyvotor.ALL
Imports Cyvotor.CZ
Imports Cyvotor.CZ.Data
Imports Cyvotor.CZ.Funs
Imports System.Windows.Forms
Imports DevComponents.DotNetBar

Imports DevComponents.DotNetBar.Controls


Partial Public Class PM_frmProductionMaterial
    Inherits Cyvotor.Libs.JS_Form

    ' 计算库存量：可用量

    Private Sub InvQtyAVM()
        '120827统一不需要自身可用量库存了
        If dgvM.RowCount <= 0 Then
            ' An empty grid has nothing to allocate, so the method leaves before the busy
            ' indicator is shown.
            Exit Sub
        End If

        JS_ActionBar1.Wait(True)
        '增加物料
        Dim r As New AP_ItemList
        With dgvM
            For i As Int32 = 0 To .RowCount - 1
                ' Rows without an item are skipped and keep their old InvQtyBA; every other row is
                ' reset to 0 before allocation.
                If JS_fIsNull(.Item("MItemID", i).Value, "").Equals("") Then
                    Continue For
                End If
                r.InvAcctID = ""
                r.StoreID = ""
                r.LocationID = ""
                r.ItemID = .Item("MItemID", i).Value
                r.ColorID = .Item("MColorID", i).Value
                r.ItemSize = .Item("MItemSize", i).Value
                r.InvQty = .Item("InvQtyDM", i).Value
                r.VolQty = 0
                r.RowAdd()
                .Item("InvQtyBA", i).Value = 0
            Next i
        End With


        'logic计算
        With r
            '批次
            .SessionID = RowID
            ' The batch is saved with the current RowID as its session, so the stored procedure
            ' below reads exactly these items.
            .iData = 1
            .Save()
        End With

        Dim dt As New DataTable
        dt = JS_fReturnDataTable("PM_spProductionMaterialM_BA", {"@SessionID", "@BranchID", "@PBMRowID"}, {RowID, cmbBranchID.Text, lblMRowID.Text}, True)

        '循环所有需求明细
        For Each drRq As DataRow In dt.Rows
            Dim FItemID As String = drRq.Item("ItemID")
            Dim FColorID As String = drRq.Item("ColorID")
            Dim FItemSize As Int32 = drRq.Item("ItemSize")
            Dim InvQtyRQ As Decimal = drRq.Item("InvQtyAV")
            Dim totle As Decimal = InvQtyRQ
            Dim MDetail = From row In _dtM Let RowID = row.Field(Of String)("RowID") Let ItemID = row.Field(Of String)("MItemID") Let ColorID = row.Field(Of String)("MColorID") Let ItemSize = row.Field(Of Int32?)("MItemSize") Let InvQtyDM = row.Field(Of Decimal)("InvQtyDM") Where FItemID.Equals(ItemID) AndAlso FColorID.Equals(ColorID) AndAlso FItemSize.Equals(ItemSize) Select RowID, InvQtyDM
            If MDetail.Count > 0 Then
                For j As Int32 = 0 To MDetail.Count - 1
                    ' Stock is handed out in row order, and each row gets the lesser of what
                    ' remains and its own demand. For example, 100 available over rows needing 60
                    ' and 70 gives 60, then 40; the remainder drops to -30, so any later rows stay
                    ' at 0.
                    If totle > 0 Then
                        Dim MDRowID As String = MDetail(j).RowID
                        Dim InvQtyDM As Decimal = MDetail(j).InvQtyDM
                        Dim index As Int32 = JS_fFindInTable(_dtM, "RowID", MDRowID)
                        If index >= 0 Then
                            _dtM.Rows(index).Item("InvQtyBA") = IIf(totle >= InvQtyDM, InvQtyDM, totle)
                            totle = totle - InvQtyDM
                        End If
                    End If
                Next
            End If
        Next
        '重新计算本量胚量
        For i As Int32 = 0 To dgvM.RowCount - 1
            ' The flag is raised only while a single row is recalculated and relocked.
            _IsCalculating = True
            QtyCalcM("InvQtyDM", i)
            LockCellM(i)
            _IsCalculating = False
        Next
        dgvM.Summary()
        JS_ActionBar1.Wait(False)
    End Sub

    '重新计算胚量
    Private Sub CalcM()
        InvQtyRSP()
        ' If saving fails, the grid keeps its current data and nothing is reloaded.
        If Not SaveP(RowID) Then
            Exit Sub
        End If
        _dtM = JS_fReturnDataTable("PM_spProductionMaterialM_Calc", {"@SessionID", "@MRowID"}, {RowID, lblMRowID.Text}, True)
        '绑定数据
        dgvM.DataSource = _dtM
        JS_GridBarM.Data = _dtM
    End Sub

    '颜色尺码
    Private Sub JS_GridBarM_AftClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_GridBarM.AftAddClick, JS_GridBarM.AftRemoveClick
        ' Adding or removing rows can change which cells should be editable, so every row is
        ' relocked.
        With dgvM
            For i As Int32 = 0 To .RowCount - 1
                LockCellM(i)
            Next
        End With
    End Sub


End Class
