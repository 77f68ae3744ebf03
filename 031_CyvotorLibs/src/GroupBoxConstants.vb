''' <summary>
''' Holds shared constants: a sweep angle of 90 and a minimum control size of 96 wide by 32 high.
''' </summary>
Public Class GroupBoxConstants
    Public Const SweepAngle = 90
    Public Const MinControlHeight = 32
    Public Const MinControlWidth = 96
End Class
