Imports Cyvotor.Libs

''' <summary>
''' Codes (document MRowIDs) a screen hands to its print and load procedures: RowAdd collects them and
''' Save writes them under SessionID to the session list (CFID "MRowID"), where the procedures read them.
''' </summary>
Public Class AP_DocumentList
    Private _List As New DataTable
    Private _JS_Session As New JS_Session
    Property SessionID As String = ""

    Public Sub New()
        _List.Columns.Add("Selected", GetType(Boolean))
        _List.Columns.Add("CodeID", GetType(String))
    End Sub

    Public Sub RowAdd(ByVal _CodeID As String)
        _List.Rows.Add(True, _CodeID)
    End Sub

    ''' <summary>
    ''' Replaces the codes stored for the session with the rows added so far.
    ''' </summary>
    Public Function Save() As Boolean
        With _JS_Session
            .SessionID = SessionID
            .CFID = "MRowID"
            .ColumnID = "CodeID"
            .DataList = _List
            Return .Save3()
        End With
    End Function

    Public Sub Del()
        With _JS_Session
            .SessionID = SessionID
            .CFID = "MRowID"
            .Del()
        End With
    End Sub
End Class
