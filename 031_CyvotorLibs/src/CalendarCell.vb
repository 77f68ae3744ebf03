Imports System
Imports System.Globalization
Imports System.ComponentModel

''' <summary>
''' Text box cell that holds Date values and is edited through CalendarEditingControl.
''' </summary>
Public Class CalendarCell
    Inherits DataGridViewTextBoxCell

    ' Override inherited functions & properties.
    Public Sub New()
        ' Set default format style for table
        Me.Style.Format = "d"
    End Sub

    ''' <summary>
    ''' An empty DBNull cell is set to today as soon as editing starts. A Nothing value is not
    ''' matched here, and CDate turns it into the minimum Date.
    ''' </summary>
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, _
        ByVal initialFormattedValue As Object, _
        ByVal dataGridViewCellStyle As DataGridViewCellStyle)

        ' Mono's text cell would put its own text box in the grid in place of this editor, so its setup is left out.

        ' Cast existing control to specific type.
        Dim CalendarController As CalendarEditingControl = CType(Me.DataGridView.EditingControl, _
            CalendarEditingControl)

        ' Reference dataGridView to create DataGridView delegate.
        CalendarController.EditingControlDataGridView = Me.DataGridView

        ' Initialize Calendar control value.
        CalendarController.Value = CDate(IIf(Me.Value Is DBNull.Value, Today, Me.Value))

        ' Display opaque version of Calendar control.
        If Me.Value Is DBNull.Value Then Me.Value = CalendarController.Value
        CalendarController.Show()
        CalendarController.SelectAll()

    End Sub

    Public Overrides ReadOnly Property EditType() As Type
        Get
            ' Cell contains a CalendarEditingControl.
            Return GetType(CalendarEditingControl)
        End Get
    End Property

    Public Overrides ReadOnly Property ValueType() As Type
        Get
            ' Cell value must stored as a Date.
            Return GetType(Date)
        End Get
    End Property

    ''' <summary>
    ''' Today as short-date text in the current culture, not a Date value.
    ''' </summary>
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' Default new row's cell value is "Today" (modify if you desire)
            Return Today.ToShortDateString
        End Get
    End Property

End Class
