' An empty class body that imports the DotNetBar component namespace.
Imports DevComponents.DotNetBar

Public Class JS_frmPivot

End Class
