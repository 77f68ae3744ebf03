Imports Cyvotor.Libs
Imports System.Data.SqlClient
''' <summary>
''' The alert steps of one pregnancy record. DataSave stages the rows under SessionID; HR_spPregnant_Save
''' then moves them to the record.
''' </summary>
Public Class HR_clsPregnantDetail
#Region "Proberties"
    Public Property SessionID As String
    Public Property MRowID As String
    Public Property EmpRowID As String

    Public Property DataList As DataTable
#End Region
#Region "Method"
    Public Sub DataLoad()
        DataList = JS_fReturnDataTable("HR_spPregnantDetail_Load", New String() {"@MRowID"}, New Object() {MRowID}, True)
    End Sub
    ''' <summary>
    ''' Stages each non-deleted DataList row that has a PregnantID under SessionID through
    ''' HR_spPregnantDetailTmp_Save. Nothing is deleted first. Returns True only when all rows were
    ''' sent without an exception.
    ''' </summary>
    Public Function DataSave() As Boolean
        Dim rt As Boolean = False
        For i As Integer = 0 To DataList.Rows.Count - 1
            If DataList.Rows(i).RowState = DataRowState.Deleted Then Continue For
            ' Unchanged rows become Added, so the whole list is staged and not just the edits.
            If DataList.Rows(i).RowState = DataRowState.Unchanged Then DataList.Rows(i).SetAdded()
            DataList.Rows(i).EndEdit()
        Next
        Dim ConnUn As New SqlConnection(Common.AP_Code.CNN()), CmdUn As New SqlCommand, DA As New SqlDataAdapter
        Try
            ConnUn.Open()
            With CmdUn
                ' SessionID, MRowID and EmpRowID are the same for every row sent.
                .Connection = ConnUn : .CommandTimeout = 0 : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "HR_spPregnantDetailTmp_Save"
                .Parameters.AddWithValue("@SessionID", SessionID)
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@EmpRowID", EmpRowID)
                ' The last four parameters are bound to the columns of the same names, so each row
                ' fills them with its own values.
                .Parameters.Add("@PregnantID", SqlDbType.NVarChar, 50, "PregnantID")
                .Parameters.Add("@PregnantText", SqlDbType.NVarChar, 250, "PregnantText")
                .Parameters.Add("@AlertStep", SqlDbType.Int, 4, "AlertStep")
                .Parameters.Add("@AlertDate", SqlDbType.DateTime, 8, "AlertDate")
            End With
            DA.InsertCommand = CmdUn
            ' Insert and update share the staging procedure, so Added and Modified rows are staged
            ' alike.
            DA.UpdateCommand = CmdUn
            ' The blank entry row at the end has no PregnantID and is not staged.
            Dim dtC As DataTable = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dtC IsNot Nothing Then
                ' dtC is a copy, so dropping rows with an empty PregnantID here leaves DataList as
                ' it is.
                For Each r As DataRow In dtC.Select("ISNULL(PregnantID,'')=''")
                    dtC.Rows.Remove(r)
                Next
                DA.Update(dtC)
            End If
            rt = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released on both success and failure.
            ConnUn.Close() : ConnUn.Dispose() : CmdUn.Dispose()
        End Try
        Return rt
    End Function
#End Region

End Class
