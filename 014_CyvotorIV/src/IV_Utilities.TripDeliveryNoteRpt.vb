Imports Cyvotor.Libs


Public Module MenuIV
#Region " Menu System "
    ''' <summary>
    ''' Hệ thống menu của ứng dụng.
    ''' Gọi các form chạy của các menu chức năng
    ''' </summary>
    ''' <param name="_MenuRun">Menu xử lý</param>
    Public Sub JS_MenuIV(ByVal _MenuRun As JS_MenuRun)
        ' The cursor is reset before the permission check so a denied or unknown code never leaves
        ' the wait cursor showing.
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim _ItemID As JS_Form = Nothing
        ' This permission object is also handed to the opened form, so the form gets the same
        ' check result as this gate.
        Dim _MenuAllow As JS_MenuAllow = New JS_MenuAllow(_MenuRun.MenuID)

        ' When access is denied nothing is opened and no audit entry is written.
        If _MenuAllow.Allow = False Then
            GoTo ExitSub
        End If

        Select Case _MenuRun.MenuID
            ' CÁC MENU CHUC NANG
            Case "IT"
                _ItemID = New IV_frmTransferItem
            ' II and IE share one form class; the Name and Text set here are the only thing
            ' telling the two entries apart.
            Case "II"
                _ItemID = New IV_frmIEInventory
                _ItemID.Name = "IV_frmIIInventory"
                _ItemID.Text = "Phiếu nhập nội bộ"
            Case "IE"
                _ItemID = New IV_frmIEInventory
                _ItemID.Name = "IV_frmIEInventory"
                _ItemID.Text = "Phiếu xuất nội bộ"
            Case "IC"
                _ItemID = New IV_frmCombine

            Case "TE"
                '-- Xuat kho chuyen kho
                _ItemID = New IV_frmTransferExport
            Case "TI"
                '-- Nhap kho chuyen kho
                _ItemID = New IV_frmTransferImport


            ' IR and IS share one form class in the same way, told apart only by Name and Text.
            Case "IR"
                '-- Nhap kho
                _ItemID = New IV_frmIERequired
                _ItemID.Name = "IV_frmIRRequired"
                _ItemID.Text = "Yêu cầu nhập kho"
            Case "IS"
                '-- Xuat kho
                _ItemID = New IV_frmIERequired
                _ItemID.Name = "IV_frmISRequired"
                _ItemID.Text = "Yêu cầu xuất kho"
            Case "IRST"
                ' Thong tin van chuyen
                _ItemID = New IV_frmIERequiredTruck_View
            Case "IRSP"
                ' bang ke van chuyen
                _ItemID = New IV_rptIERequiredTruck
            Case "IRSV"
                ' giay xuat tru kho
                _ItemID = New IV_rptIERequired

            Case "IST"
                '-- Kiem ke/dieu chinh
                _ItemID = New IV_frmStockTaking
            Case "ISS"
                _ItemID = New IV_frmSafetyStock

            Case "IME"
                '-- Xac nhan nhap xuat
                _ItemID = New IM_frmExportConfirm
            Case "IMI"
                _ItemID = New IM_frmImportConfirm
            Case "IML"
                _ItemID = New IM_frmItemLotList
            Case "IVX11"
                '-- Ton kho hàng 
                _ItemID = New IV_rptItemStoreTrial
            Case "IVX12"
                '-- Ton kho hàng 
                _ItemID = New IV_rptItemStoreEnd
            Case "IVX13"
                '-- Chi tiet nhapl xuat ton
                _ItemID = New IV_rptItemStoreDetail
            Case "IVX14"
                '-- The kho
                _ItemID = New IV_rptItemStoreCard
            Case "IVX17"
                '-- Tuoi Hàng 
                _ItemID = New IV_rptItemStoreAged
            Case "IVX15"
                '-- Ton an toan
                _ItemID = New IV_rptSafetyStock
            Case "IVX16"
                '-- Ton kho ao
                _ItemID = New IV_rptVirtualBalance
            Case "IVX18"
                '-- Ton kho hang ton lien tiep 
                _ItemID = New IV_rptItemStoreCircled
            Case "IVX19"
                '-- Thong bao PO nhap kho
                _ItemID = New IV_rptItemImportExport
            Case "IVX20"
                '-- PO đa chuyen kho
                _ItemID = New IV_rptTransferCheck
            Case "IVX21"
                '-- Bình quân gia quyen
                _ItemID = New IV_rptInventoryAVG
            Case "IVX22"
                '-- So du dau ky
                _ItemID = New IV_rptItemBalHistory
            Case "IVX23"
                '-- Bang kê gop hàng
                _ItemID = New IV_rptCombineReport
            Case "IVX24"
                '-- Bien ban kiem ke
                _ItemID = New IV_rptStockTaking
            Case "IVX25"
                _ItemID = New IV_rptTransporter
            Case "IVX31"
                '-- Ton kho hang trong qua trinh chuyen kho
                _ItemID = New IV_rptItemStoreTrialTrans
            Case "IVX49"
                '-- Hang ton Top
                _ItemID = New IV_rptItemStoreTop
            Case "IVX51"
                '-- Ham muc ton dau ky
                _ItemID = New IV_rptIMItemTrial
            Case "IVX52"
                '-- Hang muc ton cuoi ky
                _ItemID = New IV_rptIMItemEnd
            Case "IVX53"
                '-- Hang muc nhap xuat
                _ItemID = New IV_rptIMItemImpExp
            Case "IVX54"
                '-- Hang muc ton kiem ke
                _ItemID = New IV_rptIMItemCheck
            Case "IVX55"
                '-- The hang muc
                _ItemID = New IV_rptIMItemCard
            Case "IVX56"
                '-- Du toán nhap kho
                _ItemID = New IV_frmLocationBal
            Case "IVX81"
                '-- Ton hang theo size
                _ItemID = New IV_rptColorSizeTrial
            Case "IVX82"
                '-- Bao cáo nhap xuat ton size, mau
                _ItemID = New IV_rptColorSizeEnd
            Case "IVX83"
                '-- Theo doi nhap xuat ton
                _ItemID = New IV_rptColorSizeCard
            Case "IZS"
                '-- Cai dat
                _ItemID = New IV_frmSetup
            ' Codes not listed here go to the dialog dispatcher, which writes its own audit entry,
            ' so the jump skips the log below to avoid a second entry.
            Case Else
                JS_MenuDlg(_MenuRun, _MenuAllow)
                GoTo ExitSub
        End Select

        Application.DoEvents()

        If IsNothing(_ItemID) = True Then GoTo ExitSub
        ' MenuRun and MenuAllow are set before the loaded check. If that check returns True, this
        ' new instance is dropped unshown and no audit entry is written.
        With CType(_ItemID, JS_Form)
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
        End With
        If JS_FormLoaded(_ItemID) Then GoTo ExitSub

        With CType(_ItemID, JS_Form)
            ' The tab caption comes from Text, so the titles set for II/IE and IR/IS show on the
            ' tab.
            .TabText = .Text
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            ' The form may dock only as a document tab in the main dock panel.
            .DockAreas = Dock.DockAreas.Document
            .Show()

        End With

        ' Audittrail
        JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
' Every path ends here, so the wait cursor is always cleared on the way out.
ExitSub:
        _ItemID = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub
    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        ' cursor
        JS_sWait(False, "")
        ' Any error jumps straight to cleanup, skipping the audit entry, and no message is shown.
        On Error GoTo ErrExit
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim _Dlg As JS_Form = Nothing
        Select Case _MenuRun.MenuID
            'MenuDialog
            Case "IVZ01"
                _Dlg = New IV_frmInventoryAVG
            Case "IVZ03"
                _Dlg = New IV_frmInventoryLOT
            Case "IVZ04"
                _Dlg = New IV_frmInventorySeri
            ' An unmatched code leaves _Dlg as Nothing and exits quietly without an audit entry.
            Case Else
        End Select
        Application.DoEvents()

        If IsNothing(_Dlg) = True Then GoTo ErrExit

        With CType(_Dlg, JS_Form)
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            ' The dialog is modal, so the audit entry is written only after the user closes it.
            .ShowDialog(AP_MainForm)
        End With

        ' Audittrail
        JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)


ErrExit:
        If Err.Number <> 0 Then JS_sErrShow(Err.Description, "Thông báo lỗi ...")
        If _Dlg IsNot Nothing Then _Dlg.Dispose()
        _Dlg = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub
#End Region
    ''' <summary>
    ''' Opens the entry context menu at the given position for the entry in _FR.EntryID.
    ''' </summary>
    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)

        Dim _FRForm As New IV_ContextMenu

        With _FRForm
            .MenuRun = _FR
            .EntryID = _FR.EntryID
            .MenuLoad()
            .Show(_FR.Position)
        End With
    End Sub

End Module
