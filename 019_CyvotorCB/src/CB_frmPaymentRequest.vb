' Declares the form's per-instance state, namely helper objects built from MenuID, two DataTables,
' a BindingSource whose events can be handled, and status flags; the constructor only builds the
' designer controls.
Imports Cyvotor.Libs
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class CB_frmPaymentRequest

#Region "一、定义私有字段及属性"

    Private _apSetup As New JS_APSetup          '生成账的设置
    ''' <summary>
    ''' MenuID is read while the field initializers run, which happens before InitializeComponent is
    ''' called in New.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)    '表头、表体双表保存设置
    Private _Entry As New JS_Entry(MenuID)    '分录历史记录
    Private _Stamp As New JS_Stamp(MenuID)   '多人签字

    Private _dataTable As New DataTable
    Private _detailTable As New DataTable

    Private WithEvents DataBindings As New BindingSource
    Private _ControlCreated As Boolean = False '初始标志值
    Private _IsCalculating As Boolean = False   '正在进行各个单价、金额换算标志（默认为否）
    Private btnStatus As JS_StatusButton
    Private _FormLoading As Boolean = False

#End Region

#Region "三、窗体设计"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "四、窗体事件"

#End Region

End Class
