Imports Cyvotor.Libs
''' <summary>
''' Lets the user enter values for the search columns stored under SearchID and turns them into a
''' SQL WHERE clause. On load, Grid prepares the grid and then DataLoad binds one row per configured
''' column. The Add button runs Where, which stores the clause in SQLWhere, and then closes the
''' dialog with OK.
''' </summary>
Public Class JS_frmAdvFind
    Public Property SearchID() As String
    Public Property SQLWhere() As String

    Private Sub Grid()
        ' Automatic columns are turned off, so only the grid's own columns show. The GridColFunc
        ' combo is filled from the "AdvFind" list.
        Dim clsGrid As New JS_GridCol("AdvFind", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
            Dim col As JS_GridColComboEx
            col = CType(.Columns("GridColFunc"), JS_GridColComboEx)
            JS_sAPSystemList(col, "AdvFind")
        End With
    End Sub
    Private Sub DataLoad()
        Dim dtb As New DataTable
        ' Returns one row per search column in GridColOrder. GridColValue is an empty NVARCHAR(50)
        ' column that gives the user a cell to type into.
        dtb = Data.JS_fReturnDataTable("SELECT GridColSearch, GridColName, GridColFunc, DataType, CONVERT(NVARCHAR(50),'') AS GridColValue FROM AP_tblGridAdv WHERE (SearchID=@SearchID) ORDER BY GridColOrder", New String() {"@SearchID"}, New Object() {SearchID}, False)
        ' Clearing DataSource first forces a full rebind.
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = dtb
        CanAdd = True
        CanEdit = True
        CanDel = True
        Status = 1
        JS_ActionBar1.AddEnable = True
        JS_ActionBar1.EditEnable = True
        JS_ActionBar1.UndoEnable = True
    End Sub

    Private Sub JS_frmAdvFind_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Grid runs before DataLoad so automatic columns are already off when the data is bound.
        Grid()
        DataLoad()

    End Sub
    Private Sub Where()
        Dim jlstr1 As String = ""
        Dim jlstrNew As String = ""
        Dim key1, key2, key4 As String
        Dim key3 As Byte
        Dim key5 As String
        ' Reset so that a search with no values filled in leaves SQLWhere empty.
        SQLWhere = ""
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                ' Rows with a null or empty value are skipped.
                If .Item("GridColValue", i).Value Is DBNull.Value OrElse .Item("GridColValue", i).Value = "" Then
                Else
                    key1 = CStr(.Item("GridColSearch", i).Value)
                    ' A null operator defaults to LIKE, and * becomes the SQL wildcard %.
                    key2 = CStr(JS_fIsNull(.Item("GridColFunc", i).Value, "LIKE"))
                    key5 = Replace(.Item("GridColValue", i).Value, "*", "%")
                    key4 = key5
                    key3 = .Item("DataType", i).Value
                    Select Case key3
                        Case 2
                            ' A value that is not a date is skipped through nextLoop, so that
                            ' condition is silently dropped.
                            If Not IsDate(key4) Then GoTo nextLoop
                            key4 = JS_fCDate(key4)
                            jlstrNew = "(" & key1 & " " & key2 & " " & key4 & ")"
                        Case 3
                            If Not IsNumeric(key4) Then GoTo nextLoop
                            ' Uses round-trip format with a dot decimal. For example, 1,5 typed in
                            ' a comma locale becomes 1.5.
                            key4 = CDbl(key4).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
                            jlstrNew = "(" & key1 & " " & key2 & " " & key4 & ")"
                        Case 4
                            ' Quotes are doubled, so O'Brien becomes N'O''Brien'.
                            jlstrNew = "(" & key1 & " " & key2 & " N'" & Replace(key4, "'", "''") & "')"
                        Case Else
                            ' For example, column Name, LIKE and ab* give (ISNULL(Name,'') LIKE
                            ' N'ab%').
                            jlstrNew = "(ISNULL(" & key1 & ",'') " & key2 & " N'" & Replace(key4, "'", "''") & "')"
                    End Select
                    ' Conditions are joined with AND.
                    If jlstr1 = "" Then
                        jlstr1 = jlstrNew
                    Else
                        jlstr1 = jlstr1 & " AND " & jlstrNew
                    End If
                End If
nextLoop:
            Next
            If jlstr1 <> "" Then SQLWhere = " WHERE " & jlstr1
        End With
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Where()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
