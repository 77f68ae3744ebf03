Imports System.Windows.Forms
Imports System.Data.SqlClient
''' <summary>
''' Tạo một Button gồm kích thước, màu chữ và khuôn mặt bình thường với Style là Metro
''' </summary>
''' <remarks></remarks>
Public Class JS_ButtonItem
    Inherits DevComponents.DotNetBar.ButtonItem

    Public Sub New()
        MyBase.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        ' Image and text are both shown by default.
        MyBase.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
    End Sub

    Public Property Tag2() As String

    Protected Overrides Sub OnClick()
        ' The wait cursor covers the base click handling, then it is set to Default, not to the
        ' cursor in use before.
        MyBase.Cursor = Cursors.WaitCursor
        MyBase.OnClick()
        MyBase.Cursor = Cursors.Default
    End Sub
End Class
