' Opens screens by menu ID. JS_MenuAP checks the user's right with JS_MenuAllow and picks a form
' for the ID. It passes the form the menu run and the permissions. If JS_FormLoaded returns False,
' it docks the form as a document in AP_MainForm and writes a "Run" audit entry. IDs it does not
' list go to JS_MenuDlg, which shows transfer forms modally and then disposes them. JS_MenuSYS
' docks the report manager the same way, and every path resets the wait cursor on exit.
Imports System.Windows.Forms
Imports Cyvotor.Libs
Imports Cyvotor.FR

Public Module MenuAP

#Region "AP"

    Public Sub JS_MenuAP(ByVal _MenuRun As JS_MenuRun)
        Application.UseWaitCursor = False '设置光标是否是等待形状
        Application.DoEvents()
        Dim Frm As JS_Form = Nothing
        Dim MenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
        ' A denied menu jumps straight to cleanup, so no form is built and no audit entry is
        ' written.
        If MenuAllow.Allow = False Then
            GoTo About
        End If
        Select Case _MenuRun.MenuID
            Case "AB"  '部门 Barnch
                Frm = New AP_frmBranchList
            Case "AD"  '科目 Department
                Frm = New AP_frmDepartmentList
            Case "AN"  '流水号 Automatic
                Frm = New AP_frmAutomatic
            Case "AU"  '用户User
                Frm = New AP_frmUserList
            Case "AF"  '会计日Period Form
                Frm = New AP_frmPeriodList
            Case "ATR" 'Transaction Setup 交易设置
                Frm = New AP_frmTransSetup
            Case "APF" 'TransProfile 交易会计科目定义
                Frm = New AP_frmProfileList
            Case "ASG" '签核设置 Signer
                Frm = New AP_frmSigner
            Case "ALG" '日志查询 Audit Log
                Frm = New AP_frmAuditLog
            Case "AOL" '在线用户查询 Online Users 
                Frm = New AP_frmClient
            Case "AP"
                Frm = New AP_frmMenuAllow
            Case "ALL"
                Frm = New AP_frmExcutingAll
            Case "AUDL"
                Frm = New AP_frmDateLocked
            Case "AS" '参数设置
                Frm = New AP_frmSetup
            Case "ARS" '工资参数设置
                Frm = New HR_frmSetup
            Case "AEM" '电子邮件发送 E-mail
                Frm = New AP_frmEmailCFG
            Case Else
                ' The same permission object is passed on, and the GoTo skips the docking below,
                ' which only applies to forms opened without a dialog.
                Call JS_MenuDlg(_MenuRun, MenuAllow)
                GoTo About
        End Select
        Application.DoEvents()
        If Frm Is Nothing Then GoTo About
        With Frm
            .MenuRun = _MenuRun
            .MenuAllow = MenuAllow
        End With
        ' When JS_FormLoaded returns True, the new instance is dropped without being shown and
        ' nothing is audited.
        If JS_FormLoaded(Frm) Then GoTo About
        With Frm
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            .DockAreas = Dock.DockAreas.Document
            .Show()
        End With
        ' The entry is written only after Show, so it records screens that actually opened.
        Call JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)
About:
        Frm = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

#End Region

#Region "DataTransfer"

    Public Sub JS_MenuSYS(ByVal _MenuRun As JS_MenuRun)
        Application.UseWaitCursor = False '设置光标是否是等待形状
        Application.DoEvents()
        Dim Frm As JS_Form = Nothing
        ' Only "RPT" yields a form; any other ID leaves Frm as Nothing and returns without an
        ' audit entry.
        Select Case _MenuRun.MenuID
            Case "RPT"
                Frm = New AP_frmReportManager

        End Select
        Application.DoEvents()
        If Frm Is Nothing Then GoTo About
        ' No JS_MenuAllow is consulted here; all ten Can flags are set True, so the report manager
        ' opens with full rights for every user.
        With Frm
            .MenuRun = _MenuRun
            .CanAdd = True
            .CanEdit = True
            .CanDel = True
            .CanPrt = True
            .CanAP = True
            .CanCL = True
            .CanLK = True
            .CanOP = True
            .CanRL = True
            .CanUL = True
        End With
        If JS_FormLoaded(Frm) Then GoTo About
        With Frm
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            .DockAreas = Dock.DockAreas.Document
            .Show()
        End With
        Call JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)
About:
        Frm = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        Call JS_sWait(False, "")
        ' Any runtime error jumps to About, which reports it and still disposes the form.
        On Error GoTo About
        Application.UseWaitCursor = False
        Application.DoEvents()
        Dim Frm As JS_Form = Nothing
        Select Case _MenuRun.MenuID

            Case "ADT" '数据转换
                Frm = New AP_frmDataTransfer1
            Case "ADS" '数据转换(版本2)
                Frm = New AP_frmDataTransfer2
        End Select
        Application.DoEvents()
        If Frm Is Nothing Then GoTo About
        With Frm
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            ' ShowDialog blocks until the dialog closes, so the audit entry follows the close. A
            ' modal form is not disposed on close, hence the Dispose below.
            .ShowDialog(AP_MainForm)
        End With
        Call JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)
About:
        If Err.Number <> 0 Then JS_sErrShow(Err.Description, "Thông báo lỗi ...")
        If Frm IsNot Nothing Then Frm.Dispose()
        Frm = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub
#End Region


End Module
