Imports System.ComponentModel

''' <summary>
''' Filter row over DataGrid: values typed under its columns filter BindSource on the client
''' (text columns by "contains", numbers and check boxes by equality) once a typed value is
''' committed, when IsFindAuto is on, or by Enter in the Selected mode.
''' </summary>
<ToolboxItem(True)> _
Public Class JS_Fillter
    Inherits JS_SearchBar

    <Browsable(False)> Public Property BindSource As BindingSource
    ''' <summary>
    ''' True while a filter from this row is applied to BindSource.
    ''' </summary>
    Public Property IsFillter As Boolean

    <Browsable(False)> _
    Public Property DataGrid As JS_Grid
        Get
            Return MasterGrid
        End Get
        Set(ByVal value As JS_Grid)
            MasterGrid = value
        End Set
    End Property

    Public Sub FillterAdd(ByVal _ColName As String, ByVal _Value As Object)
        If RowCount > 0 AndAlso Columns.Contains(_ColName) Then Me(_ColName, 0).Value = _Value
        Find()
    End Sub

    Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnCellValueChanged(e)
        If IsFindAuto AndAlso e.RowIndex >= 0 Then Find()
    End Sub

    Private _IsFinding As Boolean

    Public Overrides Sub Find()
        ' ValueGet's EndEdit commits the typed value, which raises OnCellValueChanged again while the
        ' cell is still being edited under Mono; that second Find would start the commit over, for ever.
        If BindSource Is Nothing OrElse _IsFinding Then Exit Sub
        _IsFinding = True
        ValueGet()
        _IsFinding = False
        Dim _Filter As New List(Of String)
        For Each _Value As JS_SearchBarValue In Value
            Dim _Col As DataGridViewColumn = DataGrid.Columns(_Value.ColumnName)
            Dim _Field As String = "[" & Funs.JS_fIsNull(_Col.DataPropertyName, _Col.Name).ToString.Replace("]", "\]") & "]"
            Dim _Text As String = _Value.ColumnValue.ToString.Replace("'", "''")
            If _Value.ColumnFunc = "LIKE" Then
                Dim _Escaped As String = ""
                For Each _Char As Char In _Text
                    If "[]*%".Contains(_Char) Then _Escaped &= "[" & _Char & "]" Else _Escaped &= _Char
                Next
                _Filter.Add("(CONVERT(" & _Field & ", 'System.String') LIKE '%" & _Escaped & "%')")
            Else
                _Filter.Add("(" & _Field & "='" & _Text & "')")
            End If
        Next
        BindSource.Filter = String.Join(" AND ", _Filter)
        IsFillter = _Filter.Count > 0
    End Sub
End Class
