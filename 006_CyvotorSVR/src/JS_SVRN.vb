''' <summary>
''' Reads the scheduled job list and runs each job for which AP_spCyvotorSVRNext_Get returns rows.
''' </summary>
Public Class JS_SVRN
    Public Property Data As DataTable
    Public Property iCount As Integer = 0

    Private Sub Load()
        Data = Cyvotor.Libs.Data.JS_fReturnDataTable("AP_spCyvotorSVR_Get", True)
        If Data Is Nothing Then Exit Sub

        ' iCount stays 0 when the load returns Nothing, so Exec then does nothing.
        iCount = Data.Rows.Count
    End Sub

    ''' <summary>
    ''' Runs the job's steps only if AP_spCyvotorSVRNext_Get returns at least one row for this
    ''' MRowID. It returns True whenever the steps were run, whatever their individual outcomes.
    ''' </summary>
    Private Function Exec(_MRowID As String) As Boolean
        Dim oReturn = False

        Dim objData = New DataTable
        objData = Cyvotor.Libs.Data.JS_fReturnDataTable("AP_spCyvotorSVRNext_Get", {"@MRowID"}, {_MRowID}, True)
        If objData IsNot Nothing AndAlso objData.Rows.Count > 0 Then
            Dim objD = New JS_SVRD
            With objD
                .MRowID = _MRowID
                .Exec()
            End With
            objD = Nothing
            oReturn = True
        End If

        Return oReturn
    End Function

    Private Function Save(_MRowID As String) As Boolean
        Dim oReturn As Boolean
        ' Records the run for this MRowID through AP_spCyvotorSVRNext_Save.
        oReturn = Cyvotor.Libs.Data.JS_fExecuteNonQuery("AP_spCyvotorSVRNext_Save", {"@MRowID"}, {_MRowID}, True)
        Return oReturn
    End Function

    Public Sub Exec()
        Load()
        If iCount <= 0 Then Exit Sub

        Dim oReturn As Boolean
        Dim _MRowID As String
        For i = 0 To iCount - 1
            _MRowID = Data.Rows(i)("MRowID")
            oReturn = Exec(_MRowID)
            ' Save is called only for jobs that actually ran, so a skipped job gets no save call.
            If oReturn Then
                Save(_MRowID)
            End If
        Next
    End Sub


End Class
