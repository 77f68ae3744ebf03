' Loads, saves, deletes and imports item property records (names, top and bottom dimensions,
' weight, capacity, style, size and color) through stored procedures. Data_Get uses ItemID to fill
' DataList, binds it to BindSource, and copies the first row into the properties. DataSave,
' DataDel and Data_Get all key on ItemID, so it must be set first. DataSave writes the current
' property values back. DataImp1 and DataImp2 take no item key and pass JS_OutputName instead.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Class

Public Class CF_clsItemPro

    Public Property MenuAllow() As JS_MenuAllow
    Public Property ItemID() As String
    Public Property ItemName() As String
    Public Property HQItemID() As String
    Public Property HQItemName1() As String
    Public Property HQItemName2() As String
    Public Property TLenght() As Decimal
    Public Property TWidth() As Decimal
    Public Property BLenght() As Decimal
    Public Property BWidth() As Decimal
    Public Property Height() As Decimal
    Public Property Weight() As Decimal
    Public Property Capacity() As Decimal
    Public Property Acreage() As Decimal
    Public Property Style() As String
    Public Property SizeID() As String
    Public Property ColorID() As String
    Public Property DataList() As DataTable
    Public Property BindSource() As BindingSource

    Public Sub New()
        TLenght = 0
        TWidth = 0
        BLenght = 0
        BWidth = 0
        Height = 0
        Weight = 0
        Capacity = 0
        Acreage = 0

        ' Data_Get assigns BindSource.DataSource without checking it, so the binding source is
        ' created here.
        BindSource = New BindingSource
    End Sub
    ''' <summary>
    ''' 取得資料。
    ''' </summary>
    Public Sub Data_Get()

        ' Parameter names and values are parallel arrays that are matched by position.
        Dim psSql As String() = {"@ItemID"}
        Dim poPar As Object() = {ItemID}

        If DataList Is Nothing Then
            DataList = New DataTable
        End If
        DataList = JS_fReturnDataTable("CF_spItemPro_Get", psSql, poPar, True)

        ' Binding happens before the row check, so bound controls also show an empty result.
        BindSource.DataSource = DataList

        ' With no rows, the properties keep whatever values they held before the call.
        If DataList.Rows.Count > 0 Then
            ' Only the HQ, SizeID and ColorID columns go through JS_fIsNull with an empty-string
            ' fallback; these other columns are read directly, so they are expected to be
            ' non-null.
            ItemName = DataList.Rows(0).Item("ItemName")
            HQItemID = JS_fIsNull(DataList.Rows(0).Item("HQItemID"), "")
            HQItemName1 = JS_fIsNull(DataList.Rows(0).Item("HQItemName1"), "")
            HQItemName2 = JS_fIsNull(DataList.Rows(0).Item("HQItemName2"), "")
            TLenght = DataList.Rows(0).Item("TLenght")
            TWidth = DataList.Rows(0).Item("TWidth")
            BLenght = DataList.Rows(0).Item("BLenght")
            BWidth = DataList.Rows(0).Item("BWidth")
            Height = DataList.Rows(0).Item("Height")
            Weight = DataList.Rows(0).Item("Weight")
            Capacity = DataList.Rows(0).Item("Capacity")
            Acreage = DataList.Rows(0).Item("Acreage")
            Style = DataList.Rows(0).Item("Style")
            SizeID = JS_fIsNull(DataList.Rows(0).Item("SizeID"), "")
            ColorID = JS_fIsNull(DataList.Rows(0).Item("ColorID"), "")
        End If
    End Sub
    ''' <summary>
    ''' 存檔。
    ''' </summary>
    Public Function DataSave() As Boolean

        ' Fifteen names pair with fifteen values in the same order, so adding or reordering a
        ' column means changing both arrays.
        Dim psSql As String() = {"@ItemID", "@HQItemID", "@HQItemName1", "@HQItemName2", _
                                 "@TLenght", "@TWidth", "@BLenght", "@BWidth", "@Height", _
                                 "@Weight", "@Capacity", "@Acreage", "@Style", "@SizeID", "@ColorID"}
        Dim poPar = {ItemID, HQItemID, HQItemName1, HQItemName2, _
                     TLenght, TWidth, BLenght, BWidth, Height, _
                     Weight, Capacity, Acreage, Style, SizeID, ColorID}

        Return JS_fExecuteNonQuery("CF_spItemPro_Save", psSql, poPar, True)
    End Function
    ''' <summary>
    ''' 刪除。
    ''' </summary>
    Public Function DataDel() As Boolean
        Dim bolRst As Boolean = False
        Dim psSql As String() = {"@ItemID"}
        Dim poPar = {ItemID}

        Return JS_fExecuteNonQuery("CF_spItemPro_Del", psSql, poPar, True)
    End Function
    ''' <summary>
    ''' 匯入。
    ''' </summary>
    Public Function DataImp1() As Boolean
        Dim bolRst As Boolean = False
        Dim psSql As String() = {"@OutputName"}
        ' JS_OutputName is the only argument the first import procedure receives.
        Dim poPar = {JS_OutputName}

        Return JS_fExecuteNonQuery("CF_spItemPro_Imp1", psSql, poPar, True)
    End Function
    ''' <summary>
    ''' 匯入。
    ''' </summary>
    Public Function DataImp2() As Boolean
        Dim bolRst As Boolean = False
        ' Like DataImp1, but JS_UserID is also sent, as @CreatorID.
        Dim psSql As String() = {"@CreatorID", "@OutputName"}
        Dim poPar = {JS_UserID, JS_OutputName}

        Return JS_fExecuteNonQuery("CF_spItemPro_Imp2", psSql, poPar, True)
    End Function

End Class
