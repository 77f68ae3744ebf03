' Reads, saves, deletes and checks transporter records through stored procedures called via the
' shared JS_ helpers. DataGet turns an ID into a WHERE fragment, DataLoad runs the find procedure
' into DataList and rebinds BindSource, and the first row fills the properties. DataSave and
' DataDel send the current property values, so these must be filled first. DataPrint needs
' MenuAllow set by the caller.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class CF_clsTransporterList
  ''' <summary>
  ''' 菜单权限信息
  ''' </summary>
  Property MenuAllow As JS_MenuAllow
  ''' <summary>
  ''' 运输工具ID
  ''' </summary>
  Property TransporterID As String
  ''' <summary>
  ''' 运输工具名称
  ''' </summary>
  Property TransporterName As String
  ''' <summary>
  ''' 注册号
  ''' </summary>
  Property RegisterNo As String
  ''' <summary>
  ''' 司机
  ''' </summary>
  Property Driver As String
  ''' <summary>
  ''' 执照号
  ''' </summary>
  Property LicenseNo As String
  ''' <summary>
  ''' 对象ID
  ''' </summary>
  Property ObjectID As String
  ''' <summary>
  ''' 是否锁定
  ''' </summary>
  Property IsLocked As Boolean = False
  ''' <summary>
  ''' 数据集
  ''' </summary>
  Property DataList As DataTable
  ''' <summary>
  ''' 绑定
  ''' </summary>
  Property BindSource As New BindingSource
  ''' <summary>
  ''' 数据加载
  ''' </summary>
  Public Sub DataLoad(ByVal _Where As String)
    ' Names and values pair up by position, and the whole WHERE text travels as the one argument.
    Dim _Sql As String() = {"@Where"}
    Dim _Values As Object() = {_Where}
    If DataList Is Nothing Then
      DataList = New DataTable
    End If
    ' The table is replaced on each call and BindSource is pointed at it, so bound controls show
    ' the new result set.
    DataList = JS_fReturnDataTable("CF_spTransporterList_Find", _Sql, _Values, True)
    BindSource.DataSource = DataList
  End Sub
  ''' <summary>
  ''' 加载数据
  ''' </summary>
  Public Sub DataGet(ByVal _ID As String)
    TransporterID = _ID
    ' Single quotes in the ID are doubled so it stays inside the quoted literal; for O'Brien the
    ' fragment becomes " WHERE (TransporterID='O''Brien')".
    Dim _Where As String = " WHERE (TransporterID='" & Replace(TransporterID, "'", "''") & "')"
    DataLoad(_Where)
    ' When no row matches, the other properties keep their earlier values while TransporterID
    ' already holds the new ID.
    If DataList.Rows.Count > 0 Then
      TransporterName = DataList.Rows(0)("TransporterName")
      RegisterNo = CType(JS_fIsNull(DataList.Rows(0)("RegisterNo"), ""), String)
      Driver = CType(JS_fIsNull(DataList.Rows(0)("Driver"), ""), String)
      LicenseNo = CType(JS_fIsNull(DataList.Rows(0)("LicenseNo"), ""), String)
      ObjectID = CType(JS_fIsNull(DataList.Rows(0)("ObjectID"), ""), String)
      IsLocked = CType(DataList.Rows(0)("IsLocked"), Boolean)
    End If
  End Sub
  ''' <summary>
  ''' 保存数据
  ''' </summary>
  Public Function DataSave() As Boolean
    ' Each name matches the value at the same index in _Values, so both arrays change together;
    ' CreatorID is taken from JS_UserID.
    Dim _Sql As String() = {"TransporterID", _
                            "@TransporterName", _
                            "@RegisterNo", _
                            "@Driver", _
                            "@LicenseNo", _
                            "ObjectID", _
                            "@IsLocked", _
                            "@CreatorID"}
    Dim _Values As Object = {TransporterID, _
                             TransporterName, _
                             RegisterNo, _
                             Driver, _
                             LicenseNo, _
                             ObjectID, _
                             IsLocked, _
                             JS_UserID}
    Return JS_fExecuteNonQuery("CF_spTransporterList_Save", _Sql, _Values, True)
  End Function
  ''' <summary>
  ''' 删除数据
  ''' </summary>
  Public Function DataDel() As Boolean
    Dim _Del As Boolean = False
    Dim _Sql As String() = {"TransporterID"}
    Dim _Values As Object = {TransporterID}
    Return JS_fExecuteNonQuery("CF_spTransporterList_Del", _Sql, _Values, True)
  End Function
  ''' <summary>
  ''' 是否存在
  ''' </summary>
  Public Function DataExists(ByVal _ID As String) As Boolean
    ' Uses the same filter as DataGet but a local table, so DataList, BindSource and the
    ' properties stay unchanged.
    Dim _Where As String = " WHERE (TransporterID='" & Replace(_ID, "'", "''") & "')"
    Dim _dt As DataTable = New DataTable
    Dim _Sql As String() = {"@Where"}
    Dim _Values As Object() = {_Where}
    _dt = JS_fReturnDataTable("CF_spTransporterList_Find", _Sql, _Values, True)
    If _dt.Rows.Count > 0 Then
      Return True
    Else
      Return False
    End If
  End Function
  ''' <summary>
  ''' 打印数据
  ''' </summary>
  Public Sub DataPrint()
    Dim _MenuRun As New JS_MenuRun
    With _MenuRun
      ' MenuID picks the report and CanPrt carries the print permission; the query covers the
      ' whole table, not the current DataList filter.
      .ReportID = MenuAllow.MenuID
      .ModuleID = "BS"
      .SQL = "SELECT * FROM CF_tblTransporterList"
      .CanPrt = MenuAllow.CanPrt
    End With
    JS_MenuFR(_MenuRun)
  End Sub
End Class
