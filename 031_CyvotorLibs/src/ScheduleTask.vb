' Builds a Gantt ProjectManager from schedule data. CreateProject must run first, because it
' replaces Project and sets the start date from which CreateTask measures each task's start and
' duration in days. A task can optionally be grouped under a parent task.
Imports Braincase.GanttChart
Public Class ScheduleTask
    Public Property Project As ProjectManager
    Public Sub New()
        ColDate = "Date1"
    End Sub
    Public Property ColDate As String

    Public Sub CreateTask(_Task As Task, _Date1 As Date, _Date2 As Date, _Completed As Decimal, _TaskP As Task)
        ' A positive difference means _Date1 is before today, e.g. yesterday gives 1.
        If DateDiff(DateInterval.Day, _Date1, Today) > 0 Then
            _Task.ColorTask = Brushes.Crimson
        End If
        With _Task
            .Date1 = _Date1
            .Date2 = _Date2
            If (Funs.JS_fIsNull(.Text, "")).Equals("") Then
                .Text = .Name
            End If
        End With
        With Project
            .Add(_Task)
            ' Start is a day offset from the project start, e.g. start March 1 and _Date1 March 10
            ' give 9.
            .SetStart(_Task, DateDiff(DateInterval.Day, .Start, _Date1))
            .SetDuration(_Task, DateDiff(DateInterval.Day, _Date1, _Date2))
            .SetComplete(_Task, _Completed)
            If Not _TaskP Is Nothing Then
                .Group(_TaskP, _Task)
            End If
        End With
    End Sub
    Public Sub CreateProject(_Data As DataTable)
        Project = New ProjectManager
        If _Data.Rows.Count > 0 Then
            Dim dateMinProject = (From row In _Data Select row.Field(Of Date)(ColDate)).Min()
            With Project
                ' Rounds the earliest ColDate value down to the first of its month.
                .Start = New Date(dateMinProject.Year, dateMinProject.Month, 1)
                .TimeScale = TimeScale.Day
                ' The now marker is set only when that start lies in the past.
                If DateDiff(DateInterval.Day, .Start, Today) > 0 Then
                    .Now = DateDiff(DateInterval.Day, .Start, Today)
                End If
            End With

        End If
    End Sub
End Class
