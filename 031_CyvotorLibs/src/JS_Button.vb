Imports System.Windows.Forms
Imports System.Data.SqlClient
''' <summary>
''' Tạo một Button gồm kích thước, màu chữ và khuôn mặt bình thường với Style là Metro
''' </summary>
''' <remarks></remarks>
Public Class JS_Button
    Inherits DevComponents.DotNetBar.ButtonX


    Public Sub New()
        MyBase.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    End Sub

    Public Property LockedEdit() As Boolean = False

    Public Property Tag2() As String

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        ' The wait cursor lasts only while the base OnClick runs the Click handlers, then it
        ' becomes Default rather than the earlier cursor.
        Cursor = Cursors.WaitCursor
        MyBase.OnClick(e)
        Cursor = Cursors.Default
    End Sub
End Class
