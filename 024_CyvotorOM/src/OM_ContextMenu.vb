' Subclasses JS_ContextMenu and handles its MenuClick event with an empty handler.
Imports System.Windows.Forms
Imports Cyvotor.Libs
<System.ComponentModel.ToolboxItem(False)> _
Public Class OM_ContextMenu
    Inherits JS_ContextMenu

    Private Sub Me_MenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MenuClick
    End Sub
End Class
