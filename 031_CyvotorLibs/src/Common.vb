Imports Cyvotor.Dock

Public Module Common
    Public JS_IsDesignMode As Boolean = True
    Public JS_IsSVRMode As Boolean = False
    ''' <summary>
    ''' Read once when the module first loads, with hyphens replaced by underscores.
    ''' </summary>
    Public JS_ComputerName As String = Replace(Environ("ComputerName"), "-", "_")
    Public JS_WinUserName As String = Environment.UserName.ToUpper
    ''' <summary>
    ''' Copies the computer name at module load; later changes to JS_ComputerName do not follow.
    ''' </summary>
    Public JS_OutputName As String = JS_ComputerName
    Public JS_PrinterName As String
    Public JS_UserID As String
    Public JS_UserName As String
    ''' <summary>
    ''' Defaults to administrator until login code sets it.
    ''' </summary>
    Public JS_IsAdmin As Boolean = True
    Public JS_IsWelvoTro As Boolean = False
    Public JS_BranchID As String
    Public JS_Lang As String = "VN"
    Public JS_ModuleID As String
    Public JS_PeriodID As String
    Public AP_MainForm As Form
    Public AP_DockPanel As DockPanel
    Public AP_Application As Byte = 2 'xAP_Business 0=AP_Invoice, 1=AP_Payment, 2=Update/Return   3=Create new
    'AP_Application = 2  Form được phép update/return (Delete)
    Public AP_IsERP As Boolean = False
    Public AP_IsSME As Boolean = True
    Public AP_IsHRM As Boolean = False
    Public AP_Err As New System.Windows.Forms.ErrorProvider
    Public AP_Code As New JS_Code
    Public AP_DateLocked As JS_DateLocked
    Public AP_IsCached As Boolean = True       'Dùng cho tối ưu việc xác nhận Master
    Public AP_SystemList As DataTable          'Dùng cho tối ưu việc xác nhận Master
End Module
