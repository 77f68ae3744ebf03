' Form that sets up its designer controls when built and starts with a new ScheduleTask and an
' empty DataTable.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Util

Partial Public Class PM_frmSchedulePMM : Inherits JS_Form
    Private _ScheduleTask As ScheduleTask = New ScheduleTask()
    Private _Data As DataTable = New DataTable()

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
