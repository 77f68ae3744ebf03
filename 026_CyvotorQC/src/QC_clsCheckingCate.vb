' Handles one quality-check category record, keeping its fields in properties and a list of
' matching rows in DataList, which BindSource exposes to the screen. DataLoad fills the list from
' the QC_spCheckingCate_Find procedure using a caller-built WHERE clause. DataGet runs DataLoad
' for one CateID and copies the first row into the properties. DataSave and DataDel send those
' properties to their own procedures, so CateID and the other fields must be set first. DataExists
' runs the same find into a separate table, and DataPrint passes the menu settings to the report
' runner.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Windows.Forms.MessageBoxIcon
Imports System.Windows.Forms.MessageBoxButtons
Imports System.Windows.Forms.DialogResult
Imports System.Windows.Forms.AnchorStyles

Imports Cyvotor.Libs


Public Class QC_clsCheckingCate

#Region " Class Local Menu Properties & Methods "
    'Common properties, methods Menu
    Public Property MenuAllow As Libs.JS_MenuAllow
    'Add more properties 
    Public Property CateID As String
    Public Property CateName1 As String
    Public Property CateName2 As String
    Public Property IsCalcPer As Boolean
    Public Property IsDebt As Boolean
    Public Property IsLocked As Boolean

#End Region

#Region " Class Local Data Properties & Methods "
    Public Property DataList As DataTable
    Public Property BindSource As BindingSource = New BindingSource
#End Region

#Region " Menu DataList Sub Function "
    Public Sub DataLoad(ByVal _Where As String)
        Dim bPara() As String = {"@Where"}
        Dim bData() As Object = {_Where}

        If DataList Is Nothing Then DataList = New DataTable
        DataList = Data.JS_fReturnDataTable("QC_spCheckingCate_Find", bPara, bData, True)
        BindSource.DataSource = DataList
    End Sub

    'This is function get data into screen by ID
    Public Sub DataGet(ByVal _ID As String)
        'if Menu have a tranno ( like INTRF,SATRF ...) use this line 
        Me.CateID = _ID

        'Put a Where condition here
        Dim static_Where As String = " WHERE (CateID='" & Replace(CateID, "'", "''") & "')"
        ' DataGet depends on DataLoad, so calling it also replaces DataList and BindSource with
        ' the single-ID result.
        Me.DataLoad(static_Where)
        ' When no row matches, the name and flag properties keep their earlier values and only
        ' CateID changes.
        If DataList.Rows.Count > 0 Then
            ' add more field
            Me.CateName1 = DataList.Rows(0)("CateName1")
            Me.CateName2 = DataList.Rows(0)("CateName2")
            Me.IsCalcPer = DataList.Rows(0)("IsCalcPer")
            Me.IsDebt = DataList.Rows(0)("IsDebt")
            Me.IsLocked = DataList.Rows(0)("IsLocked")
        End If
    End Sub

    Public Function DataSave() As Boolean
        Dim bReturn As Boolean = False

        Dim bPara() As String = {"@CateID", "@CateName1", "@CateName2", "@IsCalcPer", "@IsDebt", "@IsLocked", "@CreatorID"}
        ' The creator is always the current user from Common.JS_UserID, not a property of this
        ' object.
        Dim bData() As Object = {Me.CateID, Me.CateName1, Me.CateName2, Me.IsCalcPer, Me.IsDebt, Me.IsLocked, Common.JS_UserID}
        bReturn = Data.JS_fExecuteNonQuery("QC_spCheckingCate_Save", bPara, bData, True)
        Return bReturn
    End Function

    Public Function DataDel() As Boolean
        Dim bReturn As Boolean = False

        Dim bPara() As String = {"@CateID"}
        Dim bData() As Object = {Me.CateID}
        bReturn = Data.JS_fExecuteNonQuery("QC_spCheckingCate_Del", bPara, bData, True)
        Return bReturn
    End Function

    Public Function DataExists(ByVal _ID As String) As Boolean

        ' Doubling apostrophes keeps the ID inside the SQL literal, so O'B becomes O''B.
        Dim bWhere As String = " WHERE (CateID='" & Replace(_ID, "'", "''") & "')"

        Dim bDataList As New DataTable
        Dim bPara() As String = {"@Where"}
        Dim bData() As Object = {bWhere}

        ' The result goes into a local table, so DataList and the bound screen are left untouched.
        bDataList = Data.JS_fReturnDataTable("QC_spCheckingCate_Find", bPara, bData, True)

        If bDataList.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region " Menu Action Sub Function "
    Public Sub DataPrint()
        Dim _FR As New JS_MenuRun

        With _FR
            ' MenuAllow must be assigned before printing, because the report ID and print
            ' permission are read from it.
            .ReportID = MenuAllow.MenuID
            .ModuleID = "QC"
            .SQL = "SELECT * FROM QC_tblCheckingCate"
            .CanPrt = MenuAllow.CanPrt
        End With

        MenuFR.JS_MenuFR(_FR)
    End Sub
#End Region

End Class
