' Reads, saves, deletes and checks pregnancy entries, each with an alert step and an alert day
' count, through stored procedures called via the shared JS_ helpers. DataGet builds a WHERE
' fragment from the ID, DataLoad runs the find procedure into DataList and rebinds BindSource, and
' the first row fills the properties. DataSave and DataDel act on whatever the properties
' currently hold.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class HC_clsPregnantList
  ''' <summary>
  ''' 菜单权限信息
  ''' </summary>
  Property MenuAllow As JS_MenuAllow
  ''' <summary>
  ''' 妊娠ID
  ''' </summary>
  Property PregnantID As String
  ''' <summary>
  ''' 妊娠内容
  ''' </summary>
  Property PregnantText As String
  ''' <summary>
  ''' 预警步骤
  ''' </summary>
  Property AlertStep As Integer
  ''' <summary>
  ''' 预警天数
  ''' </summary>
  Property AlertDay As Integer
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
    Dim _Sql As String() = {"@Where"}
    Dim _Values As Object() = {_Where}
    If DataList Is Nothing Then
      DataList = New DataTable
    End If
    DataList = JS_fReturnDataTable("HC_spPregnantList_Find", _Sql, _Values, True)
    BindSource.DataSource = DataList
  End Sub
  ''' <summary>
  ''' 加载数据
  ''' </summary>
  Public Sub DataGet(ByVal _ID As String)
    PregnantID = _ID
    Dim _Where As String = " WHERE (PregnantID='" & Replace(PregnantID, "'", "''") & "')"
    ' After this call DataList and BindSource hold only the rows matching this ID.
    DataLoad(_Where)
    ' If no row matches, the text and alert values from the previous record stay in place.
    If DataList.Rows.Count > 0 Then
      PregnantText = DataList.Rows(0)("PregnantText")
      ' AlertStep and AlertDay take the column values through implicit conversion to Integer.
      AlertStep = DataList.Rows(0)("AlertStep")
      AlertDay = DataList.Rows(0)("AlertDay")
    End If
  End Sub
  ''' <summary>
  ''' 保存数据
  ''' </summary>
  Public Function DataSave() As Boolean
    ' Names and values match by position; keep both arrays in the same order when fields change.
    Dim _Sql As String() = {"PregnantID", _
                            "@PregnantText", _
                            "@AlertStep", _
                            "@AlertDay", _
                            "@CreatorID"}
    Dim _Values As Object = {PregnantID, _
                             PregnantText, _
                             AlertStep, _
                             AlertDay, _
                             JS_UserID}
    Return JS_fExecuteNonQuery("HC_spPregnantList_Save", _Sql, _Values, True)
  End Function
  ''' <summary>
  ''' 删除数据
  ''' </summary>
  Public Function DataDel() As Boolean
    Dim _Del As Boolean = False
    Dim _Sql As String() = {"PregnantID"}
    Dim _Values As Object = {PregnantID}
    Return JS_fExecuteNonQuery("HC_spPregnantList_Del", _Sql, _Values, True)
  End Function
  ''' <summary>
  ''' 是否存在
  ''' </summary>
  Public Function DataExists(ByVal _ID As String) As Boolean
    ' Quotes are doubled as in DataGet, and the lookup uses a local table so the loaded record is
    ' not disturbed.
    Dim _Where As String = " WHERE (PregnantID='" & Replace(_ID, "'", "''") & "')"
    Dim _dt As DataTable = New DataTable
    Dim _Sql As String() = {"@Where"}
    Dim _Values As Object() = {_Where}
    _dt = JS_fReturnDataTable("HC_spPregnantList_Find", _Sql, _Values, True)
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
      ' MenuAllow must be set first; the report prints the full table under the menu's print
      ' permission.
      .ReportID = MenuAllow.MenuID
      .ModuleID = "CF"
      .SQL = "SELECT * FROM HC_tblPregnantList"
      .CanPrt = MenuAllow.CanPrt
    End With
    JS_MenuFR(_MenuRun)
  End Sub
End Class
