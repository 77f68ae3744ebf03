' Holds one item record in properties and moves it to and from the database through stored
' procedures, and adds a context menu that opens a per-employee detail report. DataLoad fills
' DataList and its BindingSource. DataGet narrows that load to one MRowID and copies the first row
' into the properties, and DataSave and DataDel send those properties back inside a transaction.
' The SessionID created at construction ties the session rows written before each find to the find
' itself and to the save. ItemPrivate runs a report procedure into an output table, then shows a
' query over that table.
#Region ".Imports."
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Convert
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR
Imports System.Data.SqlClient
#End Region

Public Class HT_clsItemManager
#Region ".Properties."
    Public Property MenuAllow As JS_MenuAllow
    ''' <summary>
    ''' Created once per instance by JS_NewID in the constructor, so every load and save of this
    ''' instance uses the same key.
    ''' </summary>
    Public Property SessionID As String
    Public Property MRowID As String
    Public Property WorkDate As Date
    Public Property PeriodID As String
    Public Property BranchID As String
    Public Property DepartmentID As String
    Public Property Memo As String

    Public Property DataList As DataTable
    Public Property BindSource As BindingSource
#End Region

#Region ".Instance()."
    Public Sub New()
        SessionID = JS_NewID()

        BindSource = New BindingSource
    End Sub

#End Region

#Region ".Methods()."
    ''' <summary>
    ''' First writes two session rows under SessionID, one for BranchID and one for DepartmentID,
    ''' each with CodeID "%" and view rights. If either Save12 reports failure the method returns
    ''' early, leaving DataList and BindSource.DataSource untouched. Otherwise HT_spItemManager_Find
    ''' receives the session key, the caller's WHERE text and the output name, and its table
    ''' replaces DataList and becomes the binding source.
    ''' </summary>
    Public Sub DataLoad(_Where As String)
        Dim As1 As JS_Session
        As1 = New JS_Session With {.CFID = "BranchID", _
                                   .SessionID = SessionID, _
                                   .CodeID = "%", _
                                   .iAllow = EnumRights.rView}
        If Not As1.Save12 Then Exit Sub

        As1 = New JS_Session With {.CFID = "DepartmentID", _
                                   .SessionID = SessionID, _
                                   .CodeID = "%", _
                                   .iAllow = EnumRights.rView}
        If Not As1.Save12 Then Exit Sub

        '=================================================================
        Dim _Param() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim _Value() As Object = {SessionID, _Where, JS_OutputName}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("HT_spItemManager_Find", _Param, _Value, True)

        BindSource.DataSource = DataList
    End Sub

    Public Sub DataGet(_ID As String)
        MRowID = _ID
        ' Single quotes are doubled inside the literal, so an ID of A'1 yields WHERE
        ' (MRowID='A''1').
        Dim _Where As String = " WHERE (MRowID='" & Replace(MRowID, "'", "''") & "')"
        ' Keeping the old reference lets the check below tell a fresh result from an early exit of
        ' DataLoad, which keeps the previous table.
        Dim _OldList As DataTable = DataList
        DataLoad(_Where)

        ' Fields are copied only from a new, non-empty table; when no row matches, they keep their
        ' earlier values while MRowID holds the requested ID. A null Memo becomes an empty string.
        If DataList IsNot Nothing AndAlso DataList IsNot _OldList AndAlso DataList.Rows.Count > 0 Then
            MRowID = DataList.Rows(0)("MRowID")
            WorkDate = DataList.Rows(0)("WorkDate")
            PeriodID = DataList.Rows(0)("PeriodID")
            BranchID = DataList.Rows(0)("BranchID")
            DepartmentID = DataList.Rows(0)("DepartmentID")
            Memo = JS_fIsNull(DataList.Rows(0)("Memo"), "")
        End If
    End Sub

    ''' <summary>
    ''' Sends the current properties, plus the user ID and SessionID, to HT_spItemManager_Save in
    ''' one transaction; PeriodID is not passed. Returns True only after the commit.
    ''' </summary>
    Public Function DataSave() As Boolean
        DataSave = False
        Dim SQLConnect = New SqlConnection(Common.AP_Code.CNN)
        Dim SQLComm = New SqlCommand

        Dim objTrans As SqlTransaction = Nothing
        Try
            SQLConnect.Open()
            objTrans = SQLConnect.BeginTransaction("A")
            With SQLComm
                .Connection = SQLConnect
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Transaction = objTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HT_spItemManager_Save"

                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@WorkDate", WorkDate)
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@DepartmentID", DepartmentID)
                .Parameters.AddWithValue("@Memo", Memo)
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .Parameters.AddWithValue("@SessionID", SessionID)

                .ExecuteNonQuery()
            End With

            objTrans.Commit()

            DataSave = True
        Catch ex As Exception
            ' Any rollback error is swallowed, including when the connection failed before a
            ' transaction existed, so the original message is the one shown.
            Try : objTrans.Rollback()
            Catch ex1 As Exception

            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection and command are released on
            ' either path.
            SQLConnect.Close()
            SQLConnect.Dispose()
            SQLComm.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes the row keyed by the current MRowID through HT_spItemManager_Del, with the same
    ''' transaction, error display and cleanup pattern as DataSave.
    ''' </summary>
    Public Function DataDel() As Boolean
        DataDel = False
        Dim SQLConnect = New SqlConnection(Common.AP_Code.CNN)
        Dim SQLComm = New SqlCommand

        Dim objTrans As SqlTransaction = Nothing
        Try
            SQLConnect.Open()
            objTrans = SQLConnect.BeginTransaction("A")
            With SQLComm
                .Connection = SQLConnect
                .CommandTimeout = 0
                .Transaction = objTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HT_spItemManager_Del"

                .Parameters.AddWithValue("@MRowID", MRowID)

                .ExecuteNonQuery()
            End With
            objTrans.Commit()

            DataDel = True
        Catch ex As Exception
            Try : objTrans.Rollback()
            Catch ex1 As Exception

            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConnect.Close()
            SQLConnect.Dispose()
            SQLComm.Dispose()
        End Try
    End Function

    Public Sub DataPrint()
    End Sub

#End Region

End Class


''' <summary>
''' Context menu with one item that opens the detail report for EmployeeID, hidden from the designer
''' toolbox. MenuRun must be set before the item is clicked, because its ReportID seeds the settings
''' loaded for the new report.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
Public Class ItemPrivate
    Inherits ContextMenuStrip
    Private WithEvents mnuHT As ToolStripMenuItem

    Public Property EmployeeID As String
    Public Property MenuRun As JS_MenuRun
    Public Sub New()
        MyBase.New()
        mnuHT = New ToolStripMenuItem With {.Text = "Xem chi tiết"}
        MyBase.Items.Add(mnuHT)
    End Sub

    Private Sub mnuHT_Click(sender As Object, e As EventArgs) Handles mnuHT.Click
        TimeSheetDetail()
    End Sub
    Private Sub TimeSheetDetail()
        Dim _FR As JS_MenuRun = New JS_MenuRun
        With _FR
            ' Settings are loaded from the host menu's report first; ReportID, employee and option
            ' 2 then override them.
            .Load(_MenuRun.ReportID)
            .ReportID = "TY05.2"
            .EmployeeID = EmployeeID
            .iOption = 2
            .OptionText = "Nhân viên: " & EmployeeID
        End With

        Print(_FR)
    End Sub


    ''' <summary>
    ''' Points the query at the output table named from JS_OutputName and iOption: output name ABC
    ''' with option 2 gives SELECT * FROM [zABC_HT_tmpItemPrivate2]. The report form opens only when
    ''' RunSP succeeds, since that procedure fills the table the query reads.
    ''' </summary>
    Public Sub Print(_FR As JS_MenuRun)
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HT_tmpItemPrivate" & _FR.iOption.ToString & "]"
        End With

        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Runs HT_rptItemPrivate with the report's session, first period, employee and option plus the
    ''' output name, without a transaction; on error it shows the message and returns False.
    ''' </summary>
    Private Function RunSP(_FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim SQLConnect = New SqlConnection(Common.AP_Code.CNN)
        Dim SQLComm = New SqlCommand

        Try
            SQLConnect.Open()
            With SQLComm
                .Connection = SQLConnect
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HT_rptItemPrivate"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With

            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConnect.Close()
            SQLConnect.Dispose()
            SQLComm.Dispose()
        End Try
    End Function
End Class

''' <summary>
''' The @iAllow values JS_Session.Save12 passes to AP_spSessionList_2Save: rView keeps the codes the
''' user may read.
''' </summary>
Public Enum EnumRights As Byte
    ''' <summary>
    ''' The Byte base type limits any added right to 0 through 255.
    ''' </summary>
    rView = 1
End Enum
