Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

''' <summary>
''' One item's names and codes by customer (btnCus of the item list), kept by CF_clsItemCus: the
''' grid is edited in place, and Save stages every row under the screen's RowID and then replaces the
''' item's rows with them; Delete drops all of them.
''' </summary>
Public Class CF_frmItemCus
    Public Property ItemID As String = ""
    Private _Cus As New CF_clsItemCus

    Private Sub DataLoad()
        _Cus.ItemID = ItemID
        _Cus.Data_Get()
        JS_ActionBar1.BindingBar = _Cus.BindSource
        dgvList.DataSource = Nothing
        dgvList.DataSource = _Cus.BindSource
        JS_ActionBar1.Status = IIf(_Cus.BindSource.Count > 0, 1, 0)
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _Cus.MenuAllow = MenuAllow
        txtItemID.Text = ItemID
        With dgvList
            .AutoGenerateColumns = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
        End With
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        JS_ActionBar1.Status = 2
        dgvList.AllowUserToAddRows = True
        dgvList.Focus()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        dgvList.AllowUserToAddRows = True
        dgvList.Focus()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        dgvList.EndEdit() : _Cus.BindSource.EndEdit()
        _Cus.SessionID = RowID
        If _Cus.TmpSave() = False OrElse _Cus.DataSave() = False Then Exit Sub
        JS_sAuditLog(MenuID, "Edit", ItemID, 0D)
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        If _Cus.DataDel() = False Then Exit Sub
        JS_sAuditLog(MenuID, "Delete", ItemID, 0D)
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub
End Class
