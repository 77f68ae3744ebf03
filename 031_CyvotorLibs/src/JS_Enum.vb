''' <summary>
''' Shared enumerations. The module is imported with the namespace, so its enums are also reached
''' unqualified (JS_MsgButton.OK) and as Cyvotor.Libs.JS_eStatus.
''' </summary>
Public Module JS_Enum
    ''' <summary>
    ''' Buttons of JS_frmMsgShow: OK shows only OK, Cancel only Cancel, every other value both.
    ''' </summary>
    Public Enum JS_MsgButton
        Both
        OK
        Cancel
        OKOnly = OK
        CancelOnly = Cancel
    End Enum
    ''' <summary>
    ''' Icon of JS_frmMsgShow: Warning, Question and Critical have their own, the rest show Info.
    ''' </summary>
    Public Enum JS_MsgImage
        Information
        Warning
        Question
        Critical
        Info = Information
        StopOrQuit = Critical
    End Enum
    ''' <summary>
    ''' JS_ActionBar.Status: 0 no data, 1 viewing, 2 adding, 3 editing.
    ''' </summary>
    Public Enum JS_eStatus As Byte
        NoData = 0
        View = 1
        AddNew = 2
        Edit = 3
        Performing = NoData
        Normal = View
    End Enum
    Public Enum JSStatus As Byte
        View = JS_eStatus.View
        Edit = JS_eStatus.Edit
    End Enum
    Public Enum JS_System As Byte
        DataFind = JS_eStatus.NoData
        DataView = JS_eStatus.View
        DataNew = JS_eStatus.AddNew
        DataEdit = JS_eStatus.Edit
    End Enum
End Module

''' <summary>
''' Alignment of the JS_ActionBar button groups, passed on to the bar items' eItemAlignment.
''' </summary>
Public Enum JS_eItemAlignment
    Near = DevComponents.DotNetBar.eItemAlignment.Near
    Center = DevComponents.DotNetBar.eItemAlignment.Center
    Far = DevComponents.DotNetBar.eItemAlignment.Far
    Left = Near
    Right = Far
End Enum

''' <summary>
''' DataType of a grid column in AP_tblGridBar (AP_spGridBar_Get); any other value is a text column.
''' </summary>
Public Enum JS_DataType As Byte
    IsNumber = 1
    IsDate = 2
    IsDateTime = 3
    IsBool = 4
    IsComboEx = 5
    IsButton = 6
    IsImage = 7
End Enum

Public Enum JS_SummaryFunc
    SUM
    COUNT
    AVRG
End Enum

''' <summary>
''' AP_Application: 0 ERP, 1 HRM, anything else SME.
''' </summary>
Public Enum eApplicationID As Byte
    ERP = 0
    HRM = 1
End Enum

''' <summary>
''' ColumnShow of a list box: how many of the list's first columns the drop-down shows.
''' </summary>
Public Enum cbxColShow As Byte
    Name = 2
End Enum
