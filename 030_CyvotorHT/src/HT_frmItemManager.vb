''' <summary>
''' Item Manager [TPM4]: the documents of HT_frmEntry read, saved and deleted through
''' HT_clsItemManager (HT_spItemManager_Find, _Save, _Del); the rows are employees with the item
''' each one manages.
''' </summary>
Public Class HT_frmItemManager
    Inherits HT_frmEntry
    Private _Item As New HT_clsItemManager

    Public Sub New()
        SPName = "HT_spItemManager"
        DetailFields = {"Remarks"}
        IsItem = True
        Text = "Item Manager"
    End Sub

    Protected Overrides Function DataFind(ByVal _Where As String) As DataTable
        _Item.MenuAllow = MenuAllow
        _Item.DataLoad(_Where)
        Return _Item.DataList
    End Function

    Protected Overrides Function DataSave() As Boolean
        With _Item
            .MRowID = lblMRowID.Text
            .WorkDate = cldWorkDate.Value
            .PeriodID = cmbPeriodID.Text
            .BranchID = cmbBranchID.Text
            .DepartmentID = cmbDepartmentID.Text
            .Memo = txtMemo.Text
            ' The detail rows were staged under RowID.
            .SessionID = RowID
            Return .DataSave()
        End With
    End Function

    Protected Overrides Function DataDel() As Boolean
        _Item.MRowID = lblMRowID.Text
        Return _Item.DataDel()
    End Function
End Class
