''' <summary>
''' Bảng giá bán (SPM): selling prices by item, colour, size and quantity tier (InvUnit, or VolUnit for a volume
''' price) for a period and the customers listed. SellPrice reads them back (SI_spSellingPrice_Get1/_Get2). The
''' screen of the discount policy, with the price procedures of SI_frmSellingPriceCZ and the menu's TransID.
''' </summary>
Public Class SI_frmSellingPrice
    Inherits SI_frmSellingDisc

    Public Sub New()
        MyBase.New()
        _SP = "SI_spSellingPrice"
        _DetailParams = New String() {"SRowID=RowID", "PItemID", "ItemID", "ColorID", "ItemSize", "InvQty", "VolQty", "InvUnit", "VolUnit", "IsVolPrice", "Remarks", "iRow"}
        _ObjParams = New String() {"SRowID=RowID", "ObjectID"}
        SuperTabItem6.Visible = False
        btnCFG.Visible = False
        Text = "Bảng giá bán"
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' The price procedures serve every price list; each screen lists its own TransID.
        _Where = "(S.TransID='" & Replace(TransID, "'", "''") & "')"
        MyBase.OnLoad(e)
    End Sub

    Protected Overrides Function SaveHeader(ByVal _Status As Byte) As Boolean
        Return Libs.Data.JS_fExecuteNonQuery(_SP & "_Save", _
            New String() {"@MRowID", "@DocumentID", "@DocumentDate", "@Date1", "@Date2", "@MemoVN", "@MemoEG", "@OrglID", "@SPMID", "@BranchID", "@TransID", "@iApp", "@IsLocked", "@CreatorID", "@SessionID"}, _
            New Object() {lblMRowID.Text, txtDocumentID.Text, cldDocumentDate.Value, cldDate1.Value, cldDate2.Value, txtMemoVN.Text, txtMemoEG.Text, New Libs.JS_APSetup().BaseID, _
                          cmbSPMID.Text, cmbBranchID.Text, TransID, CByte(lbliApp.Text), chkIsLocked.Checked, Libs.Common.JS_UserID, RowID}, True)
    End Function
End Class
