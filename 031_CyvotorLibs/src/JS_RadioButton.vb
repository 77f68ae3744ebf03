Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.ComponentModel
''' <summary>
''' Các đối tượng element trong Cyvotor Project lấy từ RadioButton. Thêm vào:
''' <list type="bullet">
''' <item>Value</item>
''' </list>
''' </summary>
''' <remarks></remarks>
Public Class JS_RadioButton
    Inherits RadioButton


    <Category("Welvotro"), Description("Cho phép Lock/Unlock khi chuyển Status")> _
    Public Property LockedEdit() As Boolean = False

    <Category("Welvotro"), Description("Lưu trữ giá trị của RadioButton")> _
    Public Property Value() As Byte = 0


End Class
