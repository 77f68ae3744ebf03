Imports Cyvotor.Libs.Data

''' <summary>
''' Status of production orders in bulk (PMST): the chosen production status (iPMStatus) is set on each
''' ticked open order (PM_spProductionOrder_Status).
''' </summary>
Public Class PM_frmProductionPMST
    Inherits PM_frmProductionPMA

    Public Sub New()
        MyBase.New()
        ListID = "iPMStatus"
        ListWhere = "(P.iApp>1)"
        JS_Label1.Text = "Tình trạng:"
        Text = "Production PMST"
    End Sub

    Protected Overrides Function Apply(ByVal _MRowID As String, ByVal _Value As Byte) As Boolean
        Return JS_fExecuteNonQuery("PM_spProductionOrder_Status", New String() {"@MRowID", "@iStatus"}, New Object() {_MRowID, _Value}, True)
    End Function
End Class
