Public Class JS_GridColNumber
    Inherits DataGridViewColumn
    Private AP As JS_APSetup
    Private _Maximum As Decimal
    Private _Minimum As Decimal
    Private _DecimalPlaces As Integer
    Private _Increment As Decimal
    ''' <summary>
    ''' Cells are TVNumberCell; with no limits set a cell takes any value, stepping by 1.
    ''' </summary>
    Public Sub New()
        MyBase.New(New TVNumberCell())
        _Maximum = Decimal.MaxValue
        _Minimum = Decimal.MinValue
        _Increment = 1
    End Sub
    Public Property Increment() As Decimal
        Get
            Return _Increment
        End Get
        Set(ByVal value As Decimal)
            _Increment = value
        End Set
    End Property
    Public Property Maximum() As Decimal
        Get
            Return _Maximum
        End Get
        Set(ByVal value As Decimal)
            _Maximum = value
        End Set
    End Property
    Public Property Minimum() As Decimal
        Get
            Return _Minimum
        End Get
        Set(ByVal value As Decimal)
            _Minimum = value
        End Set
    End Property
    Public Property DecimalPlaces() As Decimal
        Get
            Return _DecimalPlaces
        End Get
        Set(ByVal value As Decimal)
            _DecimalPlaces = value
            ' "N" plus the places gives grouped thousands. For example, 2 places turns 1234.5 into
            ' "1,234.50" where the culture groups with commas.
            Dim Format As String = "N" + CStr(_DecimalPlaces)
            Me.DefaultCellStyle.Format = Format
        End Set
    End Property
End Class
Public Class TVNumberCell
    Inherits DataGridViewTextBoxCell
    Public Sub New()
        MyBase.New()
        ' New cells hold 0 instead of DBNull.
        MyBase.Value = 0
    End Sub
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        ' Mono's text cell would put its own text box in the grid in place of this editor, so its setup is left out. Mono's grid
        ' leaves it to the cell to hand itself to the editor.
        ' The cell must sit in a JS_GridColNumber column, or this cast fails.
        Dim Column As JS_GridColNumber = CType(Me.OwningColumn, JS_GridColNumber)
        Dim Eidt As TVNumberEditing = CType(Me.DataGridView.EditingControl, TVNumberEditing)
        Eidt.EditingControlDataGridView = Me.DataGridView

        ' An empty cell is edited as 0.
        Dim NewValue As Decimal = CDec(IIf(Me.Value Is DBNull.Value, 0, Me.Value))

        ' The limits are set before Value because NumericUpDown throws ArgumentOutOfRangeException
        ' when Value falls outside Minimum and Maximum. A stored value outside the column's limits
        ' still throws here.
        With Eidt
            .Increment = Column.Increment
            .Maximum = Column.Maximum
            .Minimum = Column.Minimum
            ' Convert.ToInt32 rounds to even. For example, 2.5 gives 2.
            .DecimalPlaces = Convert.ToInt32(Column.DecimalPlaces)
            .Value = NewValue
            .ThousandsSeparator = True

        End With
    End Sub
    ' 返回编辑控件的类型
    Public Overrides ReadOnly Property EditType() As Type
        Get
            ' Return the type of the editing contol that TVNumberCell uses.
            Return GetType(TVNumberEditing)
        End Get
    End Property
    ''设置值类型
    Public Overrides ReadOnly Property ValueType() As System.Type
        Get
            Return GetType(System.Decimal)
        End Get
    End Property
    ''' <summary>
    ''' Mono's grid commits a cell that is not being edited by reading back its shown text, thousands separators
    ''' included, which its plain conversion refuses.
    ''' </summary>
    Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, _
            ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
        If TypeOf formattedValue Is String AndAlso formattedValue <> "" Then
            Return Decimal.Parse(formattedValue, Globalization.NumberStyles.Number, If(cellStyle.FormatProvider, Globalization.CultureInfo.CurrentCulture))
        End If
        Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
    End Function
    '设置初值
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            Return 0
        End Get
    End Property
End Class
