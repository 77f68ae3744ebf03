''' <summary>
''' Groups the settings of one search column, including its data type and defaults.
''' </summary>
Class JS_SeachColumn
    Property ColumnName As String
    Property DataColumn As String
    Property DataFunc As String
    Property DataType As JS_DataType
    Property DefaultValue As Object
    Property DefaultFunc As Object
End Class
