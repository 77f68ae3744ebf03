Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL

''' <summary>
''' A schedule of the sales documents (SI_frmScheduleSI/SO/MP): the lines the screen's procedure (_SP, with the
''' grid's filter) lists for the user's branches. A double click opens the line's document (_DocMenuID by its
''' MRowID); the list is read again when the line was changed.
''' </summary>
Public Class SI_frmSchedule
    Protected _SP As String = ""
    Protected _DocMenuID As String = ""
    Private _dtList As New DataTable

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
        End With
        dgvList.Find()
        Status = 1
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        _dtList = JS_fReturnDataTable(_SP, New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}, _
                                      New Object() {RowID, dgvList.SQLWhere, "", JS_OutputName}, True)
        dgvList.DataSource = _dtList
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        If dgvList.CurrentRow Is Nothing Then Exit Sub
        If RowOpen(dgvList.CurrentRow.Index) Then dgvList.Find()
    End Sub

    ''' <summary>
    ''' Opens the document of the line; True when the line was changed and the list must be read again.
    ''' </summary>
    Protected Overridable Function RowOpen(ByVal _iRow As Integer) As Boolean
        Dim _Run As New JS_MenuRun
        With _Run
            .MenuID = _DocMenuID
            .RowID = CStr(dgvList("MRowID", _iRow).Value)
            .EntryID = .RowID
            .IsThrilldown = True
        End With
        MenuAll.JS_TransOpen(_Run)
        Return False
    End Function
End Class
