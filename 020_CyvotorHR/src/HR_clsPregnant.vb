' Holds one employee pregnancy record and a grid of such records, and moves them between the form
' and SQL Server stored procedures. DataLoad first saves two JS_Session entries, for BranchID and
' DepartmentID with CodeID "%", under this instance's SessionID. It then runs the find procedure
' and binds the resulting table to BindSource. DataGet loads one row by MRowID and copies it into
' the properties. DataSave and DataDel each run one procedure in their own transaction, and
' DataPrint fills an output table and opens it as a report.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Public Class HR_clsPregnant
#Region "Proberties"
    Public Property MenuAllow As JS_MenuAllow
    Public Property SessionID As String
    Public Property MRowID As String
    Public Property EmpRowID As String
    Public Property FetusDate As Date
    Public Property Memo As String
    Public Property IsLocked As Boolean

    Public Property DataList As DataTable
    Public Property BindSource As BindingSource
#End Region
    Public Sub New()
        ' Created once per instance, so every load and save from this object uses the same session
        ' entries.
        SessionID = JS_NewID()
        BindSource = New BindingSource
    End Sub
#Region "Method"
    Public Sub DataLoad(ByVal _Where As String)
        Dim KeyFields() As String, KeyValues() As Object
        Dim SS As New JS_Session
        With SS
            .CFID = "BranchID"
            .SessionID = SessionID
            .CodeID = "%"
            .iAllow = 1
            ' If either session entry fails to save, DataLoad returns early and DataList and
            ' BindSource keep their earlier contents.
            If Not .Save12() Then Exit Sub
        End With
        SS = New JS_Session
        With SS
            .CFID = "DepartmentID"
            .SessionID = SessionID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With


        ' An upper bound of 2 gives three slots, paired by index with the three parameter values
        ' below.
        ReDim KeyFields(2), KeyValues(2)
        KeyFields(0) = "@SessionID"
        KeyFields(1) = "@Where"
        KeyFields(2) = "@OutputName"

        KeyValues(0) = SessionID
        KeyValues(1) = _Where
        KeyValues(2) = JS_OutputName
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("HR_spPregnant_Find", KeyFields, KeyValues, True)
        BindSource.DataSource = DataList
    End Sub
    Public Sub DataGet(ByVal _ID As String)
        MRowID = _ID
        ' Single quotes are doubled, so an ID such as O'1 becomes O''1 and stays inside the
        ' filter's string literal.
        Dim _Where As String = " WHERE (MRowID='" & Replace(MRowID, "'", "''") & "')"
        ' The old reference is kept so that an early exit from DataLoad, which leaves DataList
        ' unchanged, is not taken as a fresh result.
        Dim _OldList As DataTable = DataList
        DataLoad(_Where)
        ' Properties are overwritten only when a new table with at least one row comes back;
        ' otherwise they keep their prior values, except MRowID, which already holds _ID.
        If DataList IsNot Nothing AndAlso DataList IsNot _OldList AndAlso DataList.Rows.Count > 0 Then
            MRowID = DataList.Rows(0)("MRowID")
            EmpRowID = DataList.Rows(0)("EmpRowID")
            FetusDate = DataList.Rows(0)("FetusDate")
            ' Memo may be DBNull and becomes an empty string; the other columns are assigned
            ' without a null check.
            Memo = JS_fIsNull(DataList.Rows(0)("Memo"), "")
            IsLocked = DataList.Rows(0)("IsLocked")
        End If
    End Sub
    Public Function DataSave() As Boolean
        Dim rt As Boolean = False
        Dim ConnUn As New SqlConnection(Common.AP_Code.CNN()), Tran As SqlTransaction, CmdUn As New SqlCommand
        Try
            ConnUn.Open()
            ' On any failure the catch block rolls back, shows the message and returns False, and
            ' Finally still closes the connection.
            Tran = ConnUn.BeginTransaction("A")
            With CmdUn
                .Connection = ConnUn : .CommandTimeout = 0 : .Transaction = Tran : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "HR_spPregnant_Save"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@EmpRowID", EmpRowID)
                .Parameters.AddWithValue("@FetusDate", FetusDate)
                .Parameters.AddWithValue("@Memo", Memo)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .ExecuteNonQuery()
            End With
            Tran.Commit() : rt = True
        Catch ex As Exception
            Try
                Tran.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            ' Exit Function returns the default False after the Finally block runs.
            Exit Function
        Finally
            ConnUn.Close() : ConnUn.Dispose() : CmdUn.Dispose()
        End Try
        Return rt
    End Function
    Public Function DataDel() As Boolean
        Dim rt As Boolean = False
        Dim ConnUn As New SqlConnection(Common.AP_Code.CNN()), Tran As SqlTransaction, CmdUn As New SqlCommand
        Try
            ConnUn.Open()
            Tran = ConnUn.BeginTransaction("A")
            With CmdUn
                .Connection = ConnUn : .CommandTimeout = 0 : .Transaction = Tran : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "HR_spPregnant_Del"
                ' The row to delete is identified only by MRowID, so it must be set before this
                ' call.
                .Parameters.AddWithValue("@MRowID", MRowID)
                .ExecuteNonQuery()
            End With
            Tran.Commit() : rt = True
        Catch ex As Exception
            Try
                Tran.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Function
        Finally
            ConnUn.Close() : ConnUn.Dispose() : CmdUn.Dispose()
        End Try
        Return rt
    End Function
    Public Sub DataPrint()
        ' The pregnancy MRowID with its check-ups, in the layout of the menu's ReportID.
        If Not JS_fExecuteNonQuery("HR_spPregnant_Prt", New String() {"@MRowID", "@OutputName"}, New Object() {MRowID, JS_OutputName}, True) Then Exit Sub
        ' The report reads the table that the print procedure filled, named from JS_OutputName, so
        ' both steps use the same output name.
        Dim r As New JS_MenuRun
        With r
            ' Report layout and print permission come from MenuAllow, which must be set before
            ' printing.
            .ReportID = MenuAllow.MenuID
            .ModuleID = "HR"
            .CanPrt = MenuAllow.CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HR_tmpPregnant]"
        End With
        FR.MenuFR.JS_MenuFR(r)
    End Sub
#End Region

End Class
