Imports Microsoft.VisualBasic
''' <summary>
''' Marker type only. Export gives columns of this type the dd/MM/yyyy format.
''' </summary>
Public Class JS_GridColCalendar
    Inherits System.Windows.Forms.DataGridViewColumn
End Class
