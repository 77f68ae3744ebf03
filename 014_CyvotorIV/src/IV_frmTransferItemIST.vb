Imports Cyvotor.Libs
''' <summary>
''' Picks the stock-taking documents of the branch up to DateBal. The ticked ones are saved under
''' RowID, which the caller passes to the procedure that turns their differences into lines.
''' </summary>
Public Class IV_frmTransferItemIST
    Public Property BranchID As String = ""
    Public Property DateBal As Date = Today
    Public Property iData As Byte = 1

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _Col As New JS_GridCol("ISTL", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .CreatePanel()
            .CreateCheck("Selected")
        End With
        dgvList.DataSource = Data.JS_fReturnDataTable("IV_spStockTaking_IST", {"@BranchID", "@DateBal", "@iData"}, {BranchID, DateBal, iData}, True)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        dgvList.EndEdit()
        Dim _DL As New ALL.AP_DocumentList
        _DL.SessionID = RowID
        For i As Integer = 0 To dgvList.RowCount - 1
            If CBool(Funs.JS_fIsNull(dgvList.Item("Selected", i).Value, False)) Then _DL.RowAdd(CStr(dgvList.Item("MRowID", i).Value))
        Next
        If _DL.Save() Then DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
