' Wraps one result-ratio record and a lookup list around stored procedures. DataLoad fills
' DataList from a filter clause and rebinds BindSource. DataGet loads by MRowID and copies the
' first row into the field properties. DataSave, DataDel and DataExists act on whatever MRowID and
' the field properties hold when they are called, so callers set them first. DataPrint reads
' MenuAllow, which must be assigned before it runs.
Imports System.Windows.Forms
Imports Cyvotor.Libs

Public Class BS_clsResultRatio
    Public Property MenuAllow As Libs.JS_MenuAllow
    Public Property SessionID As String = ""
    '
    Public Property MRowID As String = ""
    Public Property MemoVN As String = ""
    Public Property MemoEG As String = ""
    Public Property PeriodID As String = ""
    Public Property DepartmentID As String = ""
    Public Property BranchID As String = ""
    '
    Public Property DataList As DataTable
    Public Property BindSource As BindingSource = New BindingSource()
    '
    Public Sub DataLoad(ByVal _Where As String)
        ' Names and values pair up by position; the whole filter clause goes to the find procedure
        ' as a single parameter.
        Dim _fName() As String = {"@Where"}
        Dim _fValue() As Object = {_Where}
        '
        If Me.DataList Is Nothing Then Me.DataList = New DataTable
        '
        Me.DataList = Data.JS_fReturnDataTable("BS_spResultRatio_Find", _fName, _fValue, True)
        Me.BindSource.DataSource = Me.DataList
    End Sub
    Public Sub DataGet(ByVal _ID As String)
        Me.MRowID = _ID
        ' Doubling single quotes keeps the ID inside the literal, e.g. an ID AB'1 yields WHERE
        ' (MRowID='AB''1').
        Dim _Where As String = " WHERE (MRowID='" & Replace(Me.MRowID, "'", "''") & "')"
        Me.DataLoad(_Where)
        '
        If Me.DataList.Rows.Count > 0 Then
            Me.PeriodID = Me.DataList.Rows(0).Item("PeriodID")
            Me.DepartmentID = Me.DataList.Rows(0).Item("DepartmentID")
            Me.BranchID = Me.DataList.Rows(0).Item("BranchID")
            ' JS_fIsNull turns a null memo into an empty string before it is assigned.
            Me.MemoVN = Funs.JS_fIsNull(Me.DataList.Rows(0).Item("MemoVN"), "")
            Me.MemoEG = Funs.JS_fIsNull(Me.DataList.Rows(0).Item("MemoEG"), "")
        End If
    End Sub
    Public Function DataSave() As Boolean
        Dim _fName() As String = {"MRowID",
                                  "@PeriodID",
                                  "@DepartmentID",
                                  "@BranchID",
                                  "@MemoVN",
                                  "@MemoEG",
                                  "@CreatorID",
                                  "@SessionID"
                                  }
        ' Each value must stay at the same index as its name above, so both arrays are edited
        ' together. The user ID comes from Common rather than from a property.
        Dim _fValue() As Object = {Me.MRowID,
                                   Me.PeriodID,
                                   Me.DepartmentID,
                                   Me.BranchID,
                                   Me.MemoVN,
                                   Me.MemoEG,
                                   Common.JS_UserID,
                                   Me.SessionID
                                   }
        Return Data.JS_fExecuteNonQuery("BS_spResultRatio_Save", _fName, _fValue, True)
    End Function
    Public Function DataDel() As Boolean
        Dim _Status As Boolean = False
        Dim _fName() As String = {"MRowID"}
        Dim _fValue() As Object = {Me.MRowID}
        Return Data.JS_fExecuteNonQuery("BS_spResultRatio_Del", _fName, _fValue, True)
    End Function
    ''' <summary>
    ''' Runs the same find procedure as DataGet but into a local table, so DataList, BindSource and
    ''' the fields stay untouched.
    ''' </summary>
    Public Function DataExists() As Boolean
        Dim _Where As String = " WHERE (MRowID='" & Replace(Me.MRowID, "'", "''") & "')"
        Dim dt As New DataTable
        Dim _fName() As String = {"@Where"}
        Dim _fValue() As Object = {_Where}
        dt = Data.JS_fReturnDataTable("BS_spResultRatio_Find", _fName, _fValue, True)
        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub DataPrint()
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            ' The report ID and print right both come from MenuAllow. The SQL selects the whole
            ' table, not only the loaded record.
            .ReportID = Me.MenuAllow.MenuID
            .ModuleID = "BS"
            .SQL = "SELECT * FROM BS_tblResultRatio"
            .CanPrt = Me.MenuAllow.CanPrt
        End With
        FR.MenuFR.JS_MenuFR(_FR)
    End Sub

End Class
