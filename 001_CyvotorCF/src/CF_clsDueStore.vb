' Holds one due-store record (ID, import date, due date, remark) and moves it to and from the
' database through stored procedures. A find procedure is given a WHERE text and fills a table
' bound to BindSource, while the save and delete procedures take the current field values. DataGet
' sets DueStoreID and copies the dates and remark from the first matching row, so it runs before
' DataSave or DataDel on an existing record. DataExists looks for any row with the same import and
' due dates, and DataPrint needs MenuAllow set first.
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs

Public Class CF_clsDueStore
    Public Property MenuAllow As Cyvotor.Libs.JS_MenuAllow
    Public Property ItemID As String = ""
    Public Property DueStoreID As String
    Public Property ImpDate As Date
    Public Property DueDate As Date
    Public Property Remark As String
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource  'BindingSource帮定到窗口，窗口一改，数据就跟着变化

    ''' <summary>
    ''' Sends the ItemID filter and the given WHERE text to the find procedure, then rebinds
    ''' BindSource to the new table so bound controls show the latest results.
    ''' </summary>
    Public Sub DataLoad(ByVal _Where As String)
        Dim ParName() As String = {"@ItemID", "@Where"}
        Dim ParValue() As Object = {ItemID, _Where}
        If DataList Is Nothing Then DataList = New System.Data.DataTable
        DataList = JS_fReturnDataTable("CF_spDueStore_Find", ParName, ParValue, True)
        BindSource.DataSource = DataList
    End Sub
    Public Sub DataGet(ByVal _ID As String)
        Dim _Where As String
        DueStoreID = _ID
        ' Single quotes in the ID are doubled so it fits inside a SQL string literal, e.g. ab'c
        ' becomes 'ab''c'.
        _Where = " WHERE (DueStoreID='" & Replace(DueStoreID, "'", "''") & "')"
        DataLoad(_Where)
        ' With no matching row, the dates and remark keep their previous values.
        If DataList.Rows.Count > 0 Then
            ImpDate = DataList.Rows(0).Item("ImpDate")
            DueDate = DataList.Rows(0).Item("DueDate")
            ' A null remark becomes an empty string.
            Remark = JS_fIsNull(DataList.Rows(0).Item("Remark"), "")
        End If
    End Sub
   '保存用
    ''' <summary>
    ''' 执行保存
    ''' </summary>
    ''' <returns></returns>
    Public Function DataSave() As Boolean
        Dim ParName() As String = {"DueStoreID", "@ImpDate", "@DueDate", "@Remark"}
        Dim ParValue() As Object = {DueStoreID, ImpDate, DueDate, Remark}
        DataSave = Cyvotor.Libs.Data.JS_fExecuteNonQuery("CF_spDueStore_Save", ParName, ParValue, True)
    End Function
    ''' <summary>
    ''' 删除数据
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DataDel() As Boolean
        Dim _Return As Boolean = False
        Dim ParName() As String = {"DueStoreID"}
        Dim ParValue() As Object = {DueStoreID}
        _Return = Cyvotor.Libs.Data.JS_fExecuteNonQuery("CF_spDueStore_Del", ParName, ParValue, True)
        Return _Return
    End Function
    ''' <summary>
    ''' 是否已经存在记录
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DataExists() As Boolean
        Dim _Where As String
        Dim DT As New System.Data.DataTable
        _Where = " WHERE (ImpDate=" & JS_fCDate(ImpDate) & ") AND (DueDate=" & JS_fCDate(DueDate) & ")"
        Dim ParName() As String = {"@ItemID", "@Where"}
        ' An empty item ID is passed here instead of the ItemID property.
        Dim ParValue() As Object = {"", _Where}
        DT = JS_fReturnDataTable("CF_spDueStore_Find", ParName, ParValue, True)
        If DT.Rows.Count > 0 Then
            DataExists = True
        Else
            DataExists = False
        End If
    End Function
    Public Sub DataPrint()
        Dim _clsMenu As New Cyvotor.Libs.JS_MenuRun
        With _clsMenu
            .ReportID = MenuAllow.MenuID
            .ModuleID = "CF"
            ' The report is given the whole table, not only the rows loaded into DataList.
            .SQL = "SELECT * FROM CF_tblDueStore"
            .CanPrt = MenuAllow.CanPrt
        End With
        Cyvotor.FR.MenuFR.JS_MenuFR(_clsMenu)
    End Sub
End Class
