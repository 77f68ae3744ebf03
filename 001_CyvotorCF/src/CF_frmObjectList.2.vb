Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient
Imports Cyvotor.Dock
Imports Cyvotor.All

Partial Public Class CF_frmObjectList
    Inherits Libs.JS_Form

End Class
