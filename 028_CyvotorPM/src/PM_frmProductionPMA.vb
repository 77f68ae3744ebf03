Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common

''' <summary>
''' Approval of production orders in bulk (PMA): the open orders not yet approved are listed, and the
''' approval level chosen is set on each ticked one the user may approve or release (JS_Entry.Update).
''' </summary>
Public Class PM_frmProductionPMA

    ''' <summary>
    ''' ListID picks the system list that fills cmbValue, and ListWhere is added to the grid's fixed
    ''' filter. Both are protected fields, so a derived form can set them in its constructor, which
    ''' runs before Load.
    ''' </summary>
    Protected ListID As String = "iApp"
    Protected ListWhere As String = "(P.iApp<2)"

    Private _dtList As New DataTable
    Private bds As New BindingSource

    Private Sub Grid()
        Dim _Col As New JS_GridCol("PM", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = False
            .CreatePanel()
            .CreateCheck("Selected")
            ' Only open PM orders that also meet ListWhere are listed.
            .SQLException = "(P.TransID='PM') AND (P.IsClosed=0) AND " & ListWhere
        End With
        JS_Fillter1.DataGrid = dgvList
    End Sub

    ''' <summary>
    ''' Grid must run before Find, because Find reads the grid's filter.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ComboAP.JS_sAPSystemList(cmbValue, ListID, "")
        Grid()
        Status = JS_eStatus.View
        dgvList.Find()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        With New JS_Session
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            ' The find procedure receives RowID as @SessionID. If the session save fails, the list
            ' keeps its old data.
            If Not .Save12 Then Exit Sub
        End With
        _dtList = JS_fReturnDataTable("PM_spProductionOrder_Find", New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}, _
                                      New Object() {RowID, dgvList.SQLWhere, "", JS_OutputName}, True)
        bds.DataSource = _dtList
        dgvList.DataSource = bds
        JS_Fillter1.BindSource = bds
    End Sub

    ''' <summary>
    ''' Sets the chosen value on one order; False when the user may not.
    ''' </summary>
    Protected Overridable Function Apply(ByVal _MRowID As String, ByVal _Value As Byte) As Boolean
        Dim _Entry As New JS_Entry("PM")
        With _Entry
            .ActionStatus = 1
            .MenuAllow = MenuAllow
            .EntryLoad(_MRowID)
            ' A value of 2 or more needs CanAP; lower values need CanRL. For example, value 1
            ' checks CanRL.
            If Not If(_Value >= 2, .CanAP, .CanRL) Then Return False
            Return .Update(1, _Value)
        End With
    End Function

    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRun.Click
        If cmbValue.SelectedIndex < 0 Then Exit Sub
        ' EndEdit commits a checkbox still being edited, so the last tick is counted.
        dgvList.EndEdit()
        Dim _Done As Integer = 0, _Refused As Integer = 0
        For Each _Row As DataRow In _dtList.Rows
            If JS_fC01(_Row("Selected")) = 0 Then Continue For
            ' A refused order is only counted and does not stop the loop. The remaining ticked
            ' rows are still tried.
            If Apply(CStr(_Row("MRowID")), CByte(cmbValue.ColValue(0))) Then _Done += 1 Else _Refused += 1
        Next
        JS_sShowAlert("Đã cập nhật " & _Done & " lệnh sản xuất" & If(_Refused > 0, ", " & _Refused & " lệnh không được phép.", "."), "Thông báo")
        ' The list is found again, so it shows the orders after the updates.
        dgvList.Find()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' This toggles the ticks: if any row is unticked, all rows are ticked; otherwise all rows
        ' are unticked. With no rows, nothing changes.
        Dim _All As Boolean = _dtList.AsEnumerable().Any(Function(r) JS_fC01(r("Selected")) = 0)
        For Each _Row As DataRow In _dtList.Rows
            _Row("Selected") = _All
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
