Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
''' <summary>
''' Các đối tượng element trong Cyvotor Project lấy từ GroupPanel. Thêm vào:
''' <list type="bullet">
''' <item>CornerType = Rounded</item>
''' </list>
''' </summary>
''' <remarks></remarks>
Public Class JS_GroupPanel
    Inherits GroupPanel

    Private _Value As Byte = 0

    Public Sub New()
        ' Rounded corners are set on the inherited style when the panel is created.
        MyBase.Style.CornerType = eCornerType.Rounded
    End Sub

    Public Property Value() As Byte
        Get
            Return _Value
        End Get
        Set(ByVal value As Byte)
            _Value = value
            ' ValueChanged is raised on every assignment, even when the new value equals the old
            ' one.
            RaiseEvent ValueChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Delegate Sub OnValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs)

    Public Event ValueChanged As OnValueChanged

End Class
