Imports Cyvotor.Libs

Namespace Cyvotor.ERP
Partial Public Class AP_frmMenu
    Private _Activated As Boolean = False
    Private _Schedule As New AP_clsScheduleAllow
    Private _MenuList As New AP_clsMenuList

    Friend stParent As New DevComponents.DotNetBar.ElementStyle


    Friend stChild As New DevComponents.DotNetBar.ElementStyle
    Dim _Font1 As New Font("Arial", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Dim _Font2 As New Font("Arial", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))


#Region "未读信息和留言"
    Private bdsMsg As New BindingSource
    Private _dtMsg As New DataTable
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this worker, and assigning a new worker to the
    ''' field moves those handlers over.
    ''' </summary>
    Private WithEvents bgwMsg As New System.ComponentModel.BackgroundWorker
    Private _MsgTime As DateTime
    Private _IsMsg As Boolean
#End Region

#Region "Metro"
    Private WithEvents bgwMetro As New System.ComponentModel.BackgroundWorker
    Private _MetroTime As DateTime
    Private _IsMetro As Boolean
#End Region

#Region "Chart"
    Private _MarqueeText As JS_MarqueeText
    Private Timer1 As System.Windows.Forms.Timer
#End Region

#Region "公告"
    Private _IsWeb As Boolean = True
#End Region


#Region "界面显示事件"

    Private WithEvents bgwCalendar As New System.ComponentModel.BackgroundWorker
    Private mnuEventMenu As New System.Windows.Forms.ContextMenuStrip
#End Region

    Private _FR As New JS_MenuRun

    ''' <summary>
    ''' InitializeComponent must run first, because every designer control stays Nothing until it
    ''' does, so any setup added here goes after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
