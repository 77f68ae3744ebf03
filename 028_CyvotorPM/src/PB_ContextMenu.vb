''' <summary>
''' Context menu of a material plan (PB): its reports are the production ones (PM_ContextMenu).
''' </summary>
<System.ComponentModel.ToolboxItem(False)>
Public Class PB_ContextMenu
    Inherits PM_ContextMenu
End Class
