' Checks the current user's rights on one menu entry. Administrators get every right and iPri 0.
' Other users get their rights from the AP_spMenuAllow_Check procedure, called with the user and
' menu IDs, where each flag is True when its column is above 0. Allow returns CanRun and, unless
' IsShowMsg is False, warns the user when running the entry is denied.
Imports System.ComponentModel

''' <summary>
''' ToolboxItem(False) keeps the class out of the Windows Forms designer toolbox.
''' </summary>
<ToolboxItem(False)> Public Class JS_MenuAllow
    Public Property MenuID() As String
    Public Property CanRun() As Boolean
    Public Property CanAdd() As Boolean
    Public Property CanEdit() As Boolean
    Public Property CanDel() As Boolean
    Public Property CanPrt() As Boolean
    Public Property CanAP() As Boolean
    Public Property CanRL() As Boolean
    Public Property CanCL() As Boolean
    Public Property CanOP() As Boolean
    Public Property CanLK() As Boolean
    Public Property CanUL() As Boolean
    Public Property iPri() As Byte
    ''' <summary>
    ''' Set to False to check rights without showing the access-denied message.
    ''' </summary>
    Public Property IsShowMsg() As Boolean = True

    Public Sub New(ByVal sMenuID As String)
        MenuID = sMenuID
    End Sub

    Public Function Allow() As Boolean
        Dim sSPName As String
        Dim sPas() As String = {"@UserID", "@MenuID"}
        Dim sVas() As Object
        Dim dt As DataTable

        If JS_IsAdmin Then
            CanAdd = True
            CanDel = True
            CanEdit = True
            CanPrt = True
            CanRun = True
            CanAP = True
            CanRL = True
            CanCL = True
            CanOP = True
            CanLK = True
            CanUL = True

            iPri = 0
        Else
            sVas = {JS_UserID, Me.MenuID}

            dt = New DataTable
            sSPName = "AP_spMenuAllow_Check"
            dt = JS_fReturnDataTable(sSPName, sPas, sVas, True)
            ' With no row, every flag keeps its earlier value, which is False on a fresh instance,
            ' so Allow returns False.
            If dt.Rows.Count > 0 Then
                ' Any positive value counts as granted, for example IsRun 2 gives True and 0 gives
                ' False.
                CanRun = IIf(dt.Rows(0)("IsRun") > 0, True, False)
                CanAdd = IIf(dt.Rows(0)("IsAdd") > 0, True, False)
                CanDel = IIf(dt.Rows(0)("IsDel") > 0, True, False)
                CanEdit = IIf(dt.Rows(0)("IsEdit") > 0, True, False)
                CanPrt = IIf(dt.Rows(0)("IsPrt") > 0, True, False)

                CanAP = IIf(dt.Rows(0)("IsAP") > 0, True, False)
                CanRL = IIf(dt.Rows(0)("IsRL") > 0, True, False)
                CanCL = IIf(dt.Rows(0)("IsCL") > 0, True, False)
                CanOP = IIf(dt.Rows(0)("IsOP") > 0, True, False)
                CanLK = IIf(dt.Rows(0)("IsLK") > 0, True, False)
                CanUL = IIf(dt.Rows(0)("IsUL") > 0, True, False)
                iPri = dt.Rows(0)("iPri")
            End If
        End If
        ' The message tells the user they have no permission to access this function.
        If CanRun = False And IsShowMsg = True Then JS_sErrShow("Anh/Chị không có quyền truy cập chức năng này.", "Thông báo lỗi ...")
        Return CanRun
    End Function
End Class
