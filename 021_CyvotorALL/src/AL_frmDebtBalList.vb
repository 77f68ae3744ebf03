Imports Cyvotor.Libs

''' <summary>
''' Open debts of an object: its documents with their balances on CBDate for the branch, the debt
''' account pattern and the data book (DM_spDebtBalList_Load). With Is1Row, Chọn returns the current
''' row in RowSelected; otherwise the ticked rows are written under RowID with the memo
''' (DM_spDebtBalList_Save) for the caller's load procedure. With IsView the list is only shown.
''' </summary>
Public Class AL_frmDebtBalList
    Property BranchID As String = ""
    Property ObjectID As String = ""
    Property ObjectName As String = ""
    Property DebtAcctID As String = "%"
    Property CBDate As Date = Today
    Property iData As Byte = 1
    Property Memo As String = ""
    Property Is1Row As Boolean = False
    Property IsView As Boolean = False
    Private _dtList As New DataTable
    Private _RowSelected As DataRow

    Public ReadOnly Property RowSelected() As DataRow
        Get
            Return _RowSelected
        End Get
    End Property

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = Me.Text & ": " & ObjectID & " - " & ObjectName
        _dtList = Libs.Data.JS_fReturnDataTable("DM_spDebtBalList_Load", New String() {"@TransID", "@BranchID", "@ObjectID", "@DebtAcctID", "@CBDate", "@iData"}, New Object() {TransID, BranchID, ObjectID, DebtAcctID, CBDate, iData}, True)
        If Not (Is1Row OrElse IsView) Then
            _dtList.Columns.Add("Selected", GetType(Boolean)).SetOrdinal(0)
            For Each _Row As DataRow In _dtList.Rows
                _Row("Selected") = False
            Next
        End If
        dgvList.DataSource = _dtList
        dgvList.ReadOnly = False
        For Each _Col As DataGridViewColumn In dgvList.Columns
            _Col.ReadOnly = Not _Col.Name.Equals("Selected")
        Next
        JS_ActionBar1.Status = 1
        JS_ActionBar1.EditEnable = Not IsView
        JS_ActionBar1.CloseEnable = True
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        If IsView Then Exit Sub
        dgvList.EndEdit()
        ' Under Mono a tick on the row the list opens on stays in that row's edit until another row is entered, where
        ' Select does not see it; the list's edit is ended too.
        Me.BindingContext(_dtList).EndCurrentEdit()
        If Is1Row Then
            If dgvList.CurrentRow Is Nothing Then Exit Sub
            _RowSelected = CType(dgvList.CurrentRow.DataBoundItem, DataRowView).Row
        Else
            For Each _Row As DataRow In _dtList.Select("Selected=True")
                If Not Libs.Data.JS_fExecuteNonQuery("DM_spDebtBalList_Save", New String() {"@SessionID", "@DebtID", "@Memo"}, New Object() {RowID, _Row("DebtID"), Memo}, True) Then Exit Sub
            Next
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
