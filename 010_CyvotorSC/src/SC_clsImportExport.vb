''' <summary>
''' Loads the master row for a GJID and the IsImport flag through a stored procedure and binds it to
''' BindSource. SC_clsImportExportDetail then uses this object's MRowID to fetch the detail rows, so
''' this DataLoad must run first.
''' </summary>
Public Class SC_clsImportExport

    Public Property MenuAllow As Libs.JS_MenuAllow
    Public Property MRowID As String = ""

    Public Property IsInSpected As Integer
    Public Property IsImport As Boolean
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource

    Public Sub DataLoad(_GJID As String)
        Dim _Fields() As String = {"@GJID", "@IsImport"}
        Dim _Values() As Object = {_GJID, IsImport}

        If DataList Is Nothing Then DataList = New DataTable

        DataList = Libs.Data.JS_fReturnDataTable("SC_spImportExport_Get", _Fields, _Values, True)
        BindSource.DataSource = DataList
        ' MRowID and IsInSpected come from the first row only; IsInSpected becomes 1 for a true
        ' flag, otherwise 0.
        If DataList.Rows.Count > 0 Then
            MRowID = DataList.Rows(0)("MRowID")
            IsInSpected = IIf(DataList.Rows(0)("IsInSpected"), 1, 0)
        Else
            MRowID = ""
            ' -1 marks that no row was found, which keeps it apart from the 0 and 1 of a loaded
            ' row.
            IsInSpected = -1
        End If
    End Sub

End Class

Public Class SC_clsImportExportDetail
    Public Property DataList As DataTable
    Public Property Master As SC_clsImportExport

    Public Sub DataLoad()
        Dim _Fields() As String = {"@MRowID"}
        ' Master must be set and already loaded; after a load that found no row, this passes an
        ' empty MRowID.
        Dim _Values() As Object = {Master.MRowID}

        If DataList Is Nothing Then DataList = New DataTable
        DataList = Libs.Data.JS_fReturnDataTable("SC_spImportExportDetail_Load", _Fields, _Values, True)
    End Sub
End Class
