Imports Microsoft.VisualBasic
''' <summary>
''' Date column edited through CalendarCell. Export gives columns of this type the dd/MM/yyyy format.
''' </summary>
Public Class JS_GridColCalendar
    Inherits System.Windows.Forms.DataGridViewColumn
    Public Sub New()
        MyBase.New(New CalendarCell())
    End Sub
End Class
