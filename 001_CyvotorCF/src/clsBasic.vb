Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Windows.Forms
''' <summary>
''' Holds one combo-list record in its properties and a searchable list in DataList. DataLoad fills
''' the list, DataGet pulls one record into the properties, and DataSave and DataDel act on whatever
''' ComboID currently holds.
''' </summary>
Public Class CF_clsComboList
    ''' <summary>
    ''' Only DataPrint reads this. Its MenuID becomes the report ID and its CanPrt sets printing, so
    ''' it must be assigned before DataPrint is called.
    ''' </summary>
    Public Property MenuAllow As JS_MenuAllow
    Public Property ComboID As String
    Public Property ComboName1 As String
    Public Property ComboName2 As String
    Public Property IsLocked As Boolean
    ''' <summary>
    ''' Each DataLoad replaces this with a new table instead of refilling it, so a reference kept
    ''' from an earlier call still points at the old rows.
    ''' </summary>
    Public Property DataList As DataTable
    ''' <summary>
    ''' Created with the instance and kept. DataLoad points it at the newest DataList, so controls
    ''' bound to it follow every reload.
    ''' </summary>
    Public Property BindSource As New BindingSource
    ''' <summary>
    ''' 資料讀取
    ''' </summary>
    Public Sub DataLoad(ByVal _Where As String)
        ' The whole where text is passed as the single @Where parameter of CF_spComboList_Find.
        ' Keys and values are matched by array position.
        Dim FieldParaKey As String() = {"@Where"}
        Dim FieldParaValue As Object() = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("CF_spComboList_Find", FieldParaKey, FieldParaValue, True)
        ' Rebinding here is what lets bound grids see the replaced table.
        BindSource.DataSource = DataList
    End Sub
    ''' <summary>
    ''' 資料搜尋
    ''' </summary>
    Public Sub DataGet(ByVal _ID As String)
        ComboID = _ID
        ' Single quotes are doubled before the ID is embedded, so an ID of A'B becomes WHERE
        ' (ComboID='A''B').
        Dim _Where As String = " WHERE (ComboID='" & Replace(ComboID, "'", "''") & "')"
        DataLoad(_Where)
        ' With no match, ComboID already holds the new ID, but the name and lock properties keep
        ' their earlier values.
        If DataList.Rows.Count > 0 Then
            ComboName1 = DataList.Rows(0)("ComboName1")
            ' Only ComboName2 goes through JS_fIsNull with an empty-string fallback. ComboName1
            ' and IsLocked are assigned straight from the first row.
            ComboName2 = JS_fIsNull(DataList.Rows(0)("ComboName2"), "")
            IsLocked = DataList.Rows(0)("IsLocked")
        End If
    End Sub
    ''' <summary>
    ''' 資料儲存
    ''' </summary>
    Public Function DataSave() As Boolean
        ' Keys and values pair by index, so a new field needs both entries at the same position.
        ' The creator comes from JS_UserID, not from a property.
        Dim FieldParaKey As String() = {"ComboID", "@ComboName1", "@ComboName2", "@IsLocked", "@CreatorID"}
        Dim FieldParaValue As Object() = {ComboID, ComboName1, ComboName2, IsLocked, JS_UserID}
        Return JS_fExecuteNonQuery("CF_spComboList_Save", FieldParaKey, FieldParaValue, True)
    End Function

    ''' <summary>
    ''' 資料刪除
    ''' </summary>
    Public Function DataDel() As Boolean
        Dim Result As Boolean = False
        Dim FieldParaKey As String() = {"ComboID"}
        ' Deletes by the current ComboID, so DataGet or a direct assignment to ComboID must come
        ' first.
        Dim FieldParaValue As Object() = {ComboID}
        Return JS_fExecuteNonQuery("CF_spComboList_Del", FieldParaKey, FieldParaValue, True)
    End Function
    ''' <summary>
    ''' 資料是否存在
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String = " WHERE (ComboID='" & Replace(_ID, "'", "''") & "')"
        ' Uses a local table, so DataList, BindSource and any bound grid are left untouched by an
        ' existence check.
        Dim _DataExists As New DataTable
        Dim FieldParaKey As String() = {"@Where"}
        Dim FieldParaValue As Object() = {_Where}
        _DataExists = JS_fReturnDataTable("CF_spComboList_Find", FieldParaKey, FieldParaValue, True)
        ' Any matching row counts. Its contents are never read.
        If _DataExists.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' 資料列印
    ''' </summary>
    Public Sub DataPrint()

        Dim _FR As New JS_MenuRun
        With _FR
        .ReportID = MenuAllow.MenuID
        .ModuleID = "CF"
        ' The report always covers the whole table, not the rows currently filtered into DataList.
        .SQL = "SELECT * FROM CF_tblComboList"
        .CanPrt = MenuAllow.CanPrt
        End With
        MenuFR.JS_MenuFR(_FR)
    End Sub
End Class
''' <summary>
''' Same load, get, save, delete, exists and print sequence as CF_clsComboList, applied to bag
''' records through the CF_spItemBagList procedures, with two extra Decimal fields.
''' </summary>
Public Class CF_clsItemBagList
    Public Property MenuAllow As JS_MenuAllow
    Public Property BagID As String
    Public Property BagText1 As String
    Public Property BagText2 As String
    Public Property BagStd As Decimal
    Public Property BinQty As Decimal
    Public Property IsLocked As Boolean
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource
    ''' <summary>
    ''' 資料讀取
    ''' </summary>
    Public Sub DataLoad(ByVal _Where As String)
        Dim FieldParaKey As String() = {"@Where"}
        Dim FieldParaValue As Object() = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("CF_spItemBagList_Find", FieldParaKey, FieldParaValue, True)
        ' As in the other classes, this rebinding keeps bound controls on the latest rows.
        BindSource.DataSource = DataList
    End Sub
    ''' <summary>
    ''' 資料搜尋
    ''' </summary>
    Public Sub DataGet(ByVal _ID As String)
        BagID = _ID
        ' An ID such as X'1 is sent as WHERE (BagID='X''1').
        Dim _Where As String = " WHERE (BagID='" & Replace(BagID, "'", "''") & "')"
        DataLoad(_Where)
        If DataList.Rows.Count > 0 Then
            BagText1 = DataList.Rows(0)("BagText1")
            BagText2 = JS_fIsNull(DataList.Rows(0)("BagText2"), "")
            ' BagStd and BinQty are converted directly from the row, so a DBNull in either column
            ' raises a cast error instead of defaulting.
            BagStd = DataList.Rows(0)("BagStd")
            BinQty = DataList.Rows(0)("BinQty")
            IsLocked = DataList.Rows(0)("IsLocked")
        End If
    End Sub
    ''' <summary>
    ''' 資料儲存
    ''' </summary>
    Public Function DataSave() As Boolean
        ' Seven keys for seven values. BagStd and BinQty sit at indexes 3 and 4 in both arrays.
        Dim FieldParaKey As String() = {"BagID", "@BagText1", "@BagText2", "@BagStd", "@BinQty", "@IsLocked", "@CreatorID"}
        Dim FieldParaValue As Object() = {BagID, BagText1, BagText2, BagStd, BinQty, IsLocked, JS_UserID}
        Return JS_fExecuteNonQuery("CF_spItemBagList_Save", FieldParaKey, FieldParaValue, True)
    End Function

    ''' <summary>
    ''' 資料刪除
    ''' </summary>
    Public Function DataDel() As Boolean
        Dim Result As Boolean = False
        Dim FieldParaKey As String() = {"BagID"}
        Dim FieldParaValue As Object() = {BagID}
        ' Removes the row named by BagID as it stands at the time of the call.
        Return JS_fExecuteNonQuery("CF_spItemBagList_Del", FieldParaKey, FieldParaValue, True)
    End Function
    ''' <summary>
    ''' 資料是否存在
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String = " WHERE (BagID='" & Replace(_ID, "'", "''") & "')"
        Dim _DataExists As New DataTable
        Dim FieldParaKey As String() = {"@Where"}
        Dim FieldParaValue As Object() = {_Where}
        ' Runs the same find procedure as DataLoad but keeps the result local.
        _DataExists = JS_fReturnDataTable("CF_spItemBagList_Find", FieldParaKey, FieldParaValue, True)
        If _DataExists.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' 資料列印
    ''' </summary>
    Public Sub DataPrint()

        Dim _FR As New JS_MenuRun
        With _FR
        .ReportID = MenuAllow.MenuID
        .ModuleID = "CF"
        ' Prints every bag row regardless of any filter applied through DataLoad.
        .SQL = "SELECT * FROM CF_tblItemBagList"
        .CanPrt = MenuAllow.CanPrt
        End With
        MenuFR.JS_MenuFR(_FR)
    End Sub
End Class
''' <summary>
''' Bin-record version of the same pattern. It carries one Decimal, BinStd, and uses the
''' CF_spItemBinList procedures.
''' </summary>
Public Class CF_clsItemBinList
    Public Property MenuAllow As JS_MenuAllow
    Public Property BinID As String
    Public Property BinText1 As String
    Public Property BinText2 As String
    Public Property BinStd As Decimal
    Public Property IsLocked As Boolean
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource
    ''' <summary>
    ''' 資料讀取
    ''' </summary>
    Public Sub DataLoad(ByVal _Where As String)
        Dim FieldParaKey As String() = {"@Where"}
        Dim FieldParaValue As Object() = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("CF_spItemBinList_Find", FieldParaKey, FieldParaValue, True)
        BindSource.DataSource = DataList
    End Sub
    ''' <summary>
    ''' 資料搜尋
    ''' </summary>
    Public Sub DataGet(ByVal _ID As String)
        BinID = _ID
        ' An ID of 5'B gives WHERE (BinID='5''B').
        Dim _Where As String = " WHERE (BinID='" & Replace(BinID, "'", "''") & "')"
        DataLoad(_Where)
        If DataList.Rows.Count > 0 Then
            BinText1 = DataList.Rows(0)("BinText1")
            BinText2 = JS_fIsNull(DataList.Rows(0)("BinText2"), "")
            ' BinStd and IsLocked are cast without a null fallback. Only BinText2 defaults to an
            ' empty string.
            BinStd = DataList.Rows(0)("BinStd")
            IsLocked = DataList.Rows(0)("IsLocked")
        End If
    End Sub
    ''' <summary>
    ''' 資料儲存
    ''' </summary>
    Public Function DataSave() As Boolean
        ' Six keys for six values in matching order, with JS_UserID last as the creator.
        Dim FieldParaKey As String() = {"BinID", "@BinText1", "@BinText2", "@BinStd", "@IsLocked", "@CreatorID"}
        Dim FieldParaValue As Object() = {BinID, BinText1, BinText2, BinStd, IsLocked, JS_UserID}
        Return JS_fExecuteNonQuery("CF_spItemBinList_Save", FieldParaKey, FieldParaValue, True)
    End Function

    ''' <summary>
    ''' 資料刪除
    ''' </summary>
    Public Function DataDel() As Boolean
        Dim Result As Boolean = False
        Dim FieldParaKey As String() = {"BinID"}
        Dim FieldParaValue As Object() = {BinID}
        ' BinID must already name the target row, usually after DataGet.
        Return JS_fExecuteNonQuery("CF_spItemBinList_Del", FieldParaKey, FieldParaValue, True)
    End Function
    ''' <summary>
    ''' 資料是否存在
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String = " WHERE (BinID='" & Replace(_ID, "'", "''") & "')"
        Dim _DataExists As New DataTable
        Dim FieldParaKey As String() = {"@Where"}
        Dim FieldParaValue As Object() = {_Where}
        ' Returns True when at least one bin row matches. DataList is not changed.
        _DataExists = JS_fReturnDataTable("CF_spItemBinList_Find", FieldParaKey, FieldParaValue, True)
        If _DataExists.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' 資料列印
    ''' </summary>
    Public Sub DataPrint()

        Dim _FR As New JS_MenuRun
        With _FR
        .ReportID = MenuAllow.MenuID
        .ModuleID = "CF"
        ' The full bin table is the report source, and MenuAllow supplies the report ID and print
        ' flag.
        .SQL = "SELECT * FROM CF_tblItemBinList"
        .CanPrt = MenuAllow.CanPrt
        End With
        MenuFR.JS_MenuFR(_FR)
    End Sub
End Class
