''' <summary>
''' Context menu of a production plan (PP): its reports are the production ones (PM_ContextMenu).
''' </summary>
<System.ComponentModel.ToolboxItem(False)>
Public Class PP_ContextMenu
    Inherits PM_ContextMenu
End Class
