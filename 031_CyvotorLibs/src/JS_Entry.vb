' Loads one entry's approval, status, lock and close state through a stored procedure, then
' combines that state with the menu rights in MenuAllow to set the per-entry Can flags. TransID
' and MenuAllow must be assigned before EntryLoad runs, because both are read there. Update sends
' a menu and value pair to a second procedure and, on success, writes an audit record using the
' action code that ActionID builds. EntryLoaded is raised at the end of each load.
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports Cyvotor.Libs.AppData
Public Class JS_Entry

#Region " Members "
#Region "---- Properties "
    Public Property TransID As String
    Public Property EntryID As String = "" 'MRowID in DB
    Public Property MenuAllow As JS_MenuAllow
    Public Property iApp() As Byte = 2
    Public Property iStatus() As Byte = 0
    Public Property iMEStatus() As Byte = 0
    Public Property ActionStatus As Byte = 3
    Public Property IsLocked As Boolean = False
    Public Property IsClosed As Boolean = False
    Public Property CreatorID As String
    Public Property CanPri As Boolean = False
    Public Property CanEdit As Boolean = False
    Public Property CanDel As Boolean = False
    Public Property CanCL As Boolean = False
    Public Property CanOP As Boolean = False
    Public Property CanLK As Boolean = False
    Public Property CanUL As Boolean = False
    Public Property CanAP As Boolean = False
    Public Property CanRL As Boolean = False
#End Region

#End Region

    Public Sub New()

    End Sub
    Public Sub New(ByVal _Trans As String)
        TransID = _Trans
    End Sub

#Region " Methods "

    Public Sub EntryLoad(ByVal _MRowID As String)
        EntryID = _MRowID
        Dim Dt As New DataTable

        ' Only the first returned row is read; the trailing True is passed through to the helper
        ' unchanged.
        Dt = JS_fReturnDataTable("AP_spEntryInfo", {"@TransID", "@MRowID"}, {TransID, EntryID}, True)

        If Dt.Rows.Count > 0 Then
            Dim dr As DataRow
            dr = Dt.Rows(0)

            iApp = CByte(dr("iApp"))
            iStatus = CByte(dr("iStatus"))
            IsLocked = CBool(dr("IsLocked"))
            IsClosed = CBool(dr("IsClosed"))
            CreatorID = CStr(dr("CreatorID"))

            dr = Nothing
        Else
            ' When no row comes back, the entry is treated as new: iApp 1 (below 2), status 0, and
            ' the current user as creator, so CanPri always ends up True.
            iApp = 1
            iStatus = 0
            IsLocked = False
            IsClosed = False
            CreatorID = JS_UserID
        End If

        ' When iPri is above zero, only the creator keeps rights. String.Compare here is
        ' case-sensitive, so IDs that differ only in case count as different users.
        If MenuAllow.iPri > 0 AndAlso
           String.Compare(CreatorID, JS_UserID) <> 0 Then
            CanPri = False
        Else
            CanPri = True
        End If
        ' AP and RL exclude each other. AP needs iApp below 2, while RL needs iApp = 2 with
        ' iStatus 0. For example, iApp 2 with iStatus 1 leaves both False.
        CanAP = CBool(MenuAllow.CanAP AndAlso
                      CanPri AndAlso
                      iApp < 2 AndAlso Not IsClosed)
        CanRL = CBool(MenuAllow.CanRL AndAlso
                      CanPri AndAlso
                      iApp = 2 AndAlso iStatus = 0 AndAlso Not IsClosed)
        CanCL = CBool(MenuAllow.CanCL AndAlso
                      CanPri AndAlso
                      Not IsClosed)
        CanOP = CBool(MenuAllow.CanOP AndAlso
                      CanPri AndAlso
                      IsClosed)
        CanLK = CBool(MenuAllow.CanLK AndAlso
                      CanPri AndAlso
                      Not IsLocked)
        CanUL = CBool(MenuAllow.CanUL AndAlso
                      CanPri AndAlso
                      IsLocked)
        ' An entry with iApp 2 or above also needs MenuAllow.CanRL to be edited or deleted. IIf
        ' returns Object, so the outer CBool converts the combined result back to Boolean.
        CanEdit = CBool(CBool(MenuAllow.CanEdit AndAlso
                              CanPri AndAlso
                              Not IsClosed AndAlso Not IsLocked) AndAlso IIf(iApp < 2, True, MenuAllow.CanRL))
        CanDel = CBool(CBool(MenuAllow.CanDel AndAlso
                             CanPri AndAlso
                             Not IsClosed AndAlso Not IsLocked AndAlso iStatus = 0) AndAlso IIf(iApp < 2, True, MenuAllow.CanRL))

        ' For these transaction codes, iStatus above 1 also blocks editing. CanDel already
        ' requires iStatus 0.
        If {"IC", "II", "IE", "IT",
            "TI", "TE", "MI", "ME",
            "OI", "OE", "PF", "OF", "OT",
            "SI", "ST", "PI", "PT"}.Contains(TransID) Then
            If iStatus > 1 Then CanEdit = False
        End If

        RaiseEvent EntryLoaded(Me, New EventArgs)
    End Sub
    Public Function Update(ByVal _iMenu As Byte, ByVal _iValue As Byte) As Boolean
        Update = JS_fExecuteNonQuery("AP_spEntryUpdate",
                                     {"@TransID", "@MRowID", "@iMenu", "@iValue"},
                                     {TransID, EntryID, _iMenu, _iValue}, True)

        ' The audit log is written only when the update succeeds, with the amount fixed at 0D.
        If Update Then JS_sAuditLog(TransID, ActionID(_iMenu, _iValue), EntryID, 0D)
    End Function
    Public Event EntryLoaded As OnEntryLoaded
    ''' <summary>
    ''' Menu 1 maps to RL for value 1 and AP for any other value, menu 2 to CL or OP, and menu 3 to
    ''' LK or UL. For example, (2, 0) gives "OP", and any other menu gives an empty string.
    ''' </summary>
    Private Function ActionID(ByVal _iMenu As Byte, ByVal _iValue As Byte) As String
        Select Case _iMenu
            Case 1
                Select Case _iValue
                    Case 1 : Return "RL"
                    Case Else : Return "AP"
                End Select
            Case 2
                Select Case _iValue
                    Case 1 : Return "CL"
                    Case Else : Return "OP"
                End Select
            Case 3
                Select Case _iValue
                    Case 1 : Return "LK"
                    Case Else : Return "UL"
                End Select
            Case Else
                Return ""
        End Select
    End Function

    Public Delegate Sub OnEntryLoaded(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

End Class
