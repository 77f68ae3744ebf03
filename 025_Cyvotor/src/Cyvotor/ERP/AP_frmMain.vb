' Runs the ERP client's main MDI window. On load it checks the server connection, whether an
' update is required and the login, and exits the application if any of these fails. On success it
' builds the menu bar from module and menu tables, docks the menu form and fills the status
' buttons. During loading, a wait form runs on its own thread while a threading timer animates the
' progress bar. Menu building runs ModuleLoad, then MenuPLoad, then the recursive MenuCLoad, all
' sharing _MenuList. Leaf items send their clicks to MenuERP.JS_MenuERP.
Imports Cyvotor.Libs

Namespace Cyvotor.ERP

Public Class AP_frmMain
    ''' <summary>
    ''' Delegate type used only to run Splash asynchronously through BeginInvoke, so the wait form's
    ''' modal loop runs off the UI thread.
    ''' </summary>
    Delegate Sub SplashLoad()
    Private WithEvents bgw As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Wait form shared across threads: Splash replaces this instance on its own thread, and Load
    ''' reads it only after _SplashMade is signalled.
    ''' </summary>
    Private frm As New AP_frmWait
    ''' <summary>
    ''' Starts unsignalled; Splash sets it once frm holds the new wait form, and Load blocks on it
    ''' before clearing IsWaiting.
    ''' </summary>
    Private _SplashMade As New System.Threading.ManualResetEvent(False)
    ''' <summary>
    ''' Holds state across calls: MenuPLoad sets ModuleID and IsHide on it, and MenuCLoad's later
    ''' lookups depend on that setting.
    ''' </summary>
    Private _MenuList As New AP_clsMenuList
    Private Timer1 As System.Threading.Timer
    ''' <summary>
    ''' Counts how many times the progress bar has wrapped and picks its colour; Timer1_Tick resets
    ''' it once it passes 10.
    ''' </summary>
    Private _Index As Byte = 0

#Region " Form "

    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Application.Exit and Application.Restart raise this close reason, so those paths skip
        ' the open-form check, the history save and the temp-table clear below (the Quit and
        ' Restart buttons save and clear before they call them).
        If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub

        ' Declared as Object so Name and CloseButton resolve by late binding on each open form,
        ' whatever its type.
        Dim _frm As Object
        For Each _frm In Application.OpenForms
            ' The main form, the menu form and any form whose CloseButton is True never block
            ' closing; any other open form takes focus and cancels the close.
            If (String.Compare(_frm.Name, Me.Name) = 0 _
                    OrElse String.Compare(_frm.Name, "AP_frmMenu") = 0) OrElse _frm.CloseButton Then Continue For

            _frm.Focus() : e.Cancel = True
        Next

        ' A close that the loop above cancelled leaves the session and its temp tables to the forms
        ' still open.
        If e.Cancel Then Exit Sub
        App.SaveHistory(Common.JS_ModuleID)
        Data.JS_fTempTableClear("%")
    End Sub
    ''' <summary>
    ''' Load sets KeyPreview, so these function keys reach the form even when a child control has
    ''' focus.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyValue
            Case 117 'F6
                ' F6 opens the same cache form as btnData.
                Dim _frm As New AP_frmCache : _frm.ShowDialog(Me)
            Case 118 'F7
                ShowCalc()
            Case 119 'F8
                Dim _frm As New AP_frmSearch
                _frm.ShowDialog(Me)
            Case 120 'F9
                Dim _frm As New AP_frmShortcut
                _frm.ShowDialog(Me)
        End Select
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the connection check, so it does not depend on a server session.
        Dim Test As New JS_Client : Test.InfoFixed()

        ' set form size
        Me.Top = 0
        Me.Left = 0
        Me.Width = My.Computer.Screen.WorkingArea.Width
        Me.Height = My.Computer.Screen.WorkingArea.Height
        Me.WindowState = FormWindowState.Maximized
        ' Fixing the minimum to the working-area size stops the window from being shrunk below the
        ' full screen.
        Me.MinimumSize = Me.Size
        ' end

        Common.JS_IsDesignMode = False
        ' Publishes this form and its dock panel so child forms, such as the menu and help forms,
        ' can attach to them.
        Common.AP_MainForm = Me
        Common.AP_DockPanel = DockPanel1
        ' MenuERPRun and MenuERPId both point at the same JS_MenuERP handler.
        Cyvotor.ALL.MenuAll.MenuERPRun = AddressOf MenuERP.JS_MenuERP
        Cyvotor.ALL.MenuAll.MenuERPId = AddressOf MenuERP.JS_MenuERP
        Cyvotor.ALL.MenuAll.MenuFRRun = AddressOf MenuERP.JS_MenuFR

        ' ---------------------------------------------------------------------
        Dim Cases As Byte

LoopData:
        ' Case 2 offers the data-source dialog and retries from LoopData on OK. Case 1 and a
        ' cancelled dialog fall through to Cancel and exit. Any other value proceeds.
        Cases = Data.JS_sConnectString("")
        Select Case Cases
            Case 2
                JS_fMsgBox("Welvotro.ERP Không thể kết nối được với Server." & vbNewLine & _
                                         "Hệ thống không thể tiếp tục.", MsgBoxStyle.OkOnly, CType(9, JS_Enum.JS_MsgImage), CType(1, JS_Enum.JS_MsgButton))
                Dim _frmXML As New AP_frmDataList
                If _frmXML.ShowDialog() = Windows.Forms.DialogResult.OK Then GoTo LoopData
            Case 1
                JS_fMsgBox("Anh/Chị chưa khai báo thông số kế nối với Server." & vbNewLine & _
                         "Hệ thống không thể tiếp tục.", MsgBoxStyle.OkOnly, CType(9, JS_Enum.JS_MsgImage), CType(1, JS_Enum.JS_MsgButton))
            Case Else

                Dim oLive As New JS_Live
                If oLive.IsRequired Then
                    JS_fMsgBox("Hệ thống có bản cập nhật mới nhất." & vbNewLine & _
                                "Vui lòng cập nhật trước khi sử dụng chương trình," & vbNewLine & _
                                "Anh/Chị sẽ không thể tiếp tục nếu không cập nhật.", MsgBoxStyle.OkCancel, CType(1, JS_Enum.JS_MsgImage), CType(1, JS_Enum.JS_MsgButton))

                    ' Launches the updater next to the executable; start errors are swallowed, and
                    ' the flow then reaches Cancel, so the application exits either way.
                    Dim p As New System.Diagnostics.Process
                    p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                    p.StartInfo.FileName = Application.StartupPath & "\Cyvotor.Live.exe"
                    Try : p.Start() : Catch : End Try
                    p = Nothing
                Else
                    ' Applies the form's BackColor to the MDI client area before any child form
                    ' appears.
                    Me.MdiBackColor()

                    If AP_frmLogin.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then GoTo Cancel

                    '---------------------------------------------------------------------------
                    Me.Wait(True, "Hệ thống đang tải dữ liệu từ Server. Vui lòng đợi...")

                    ' The local delegate, not the BackgroundWorker field, starts Splash on a
                    ' thread-pool thread. Load continues building the menu while the wait form
                    ' shows.
                    Dim bgw As New SplashLoad(AddressOf Me.Splash) : bgw.BeginInvoke(Nothing, Nothing)
                    ' Pumps pending messages so the wait cursor, progress bar and status text
                    ' paint before the long menu load.
                    Application.DoEvents()

                    ' ---------------------------------------------

                    DockPanel1.Dock = DockStyle.Fill

                    ' menu frmMenu
                    Call ModuleLoad()

                    Dim _frmMenu As New AP_frmMenu
                    With _frmMenu
                        ' The fixed name "AP_frmMenu" is what the closing handler compares against
                        ' to let this form stay open on exit.
                        .Name = "AP_frmMenu" : .DockPanel = Common.AP_DockPanel : .DockAreas = Cyvotor.Dock.DockAreas.Document
                        .MdiParent = Common.AP_MainForm : .Show()
                    End With

                    btnUserID.Text = Common.JS_UserID
                    btnBranchID.Text = Common.JS_BranchID
                    btnData.Text = CNN.JS_SQLData
                    btnClient.Text = Common.JS_ComputerName


                    ' The report button appears only when Common.JS_IsWelvoTro is set.
                    btnRPT.Visible = Common.JS_IsWelvoTro
                    '---------------------------------------------------------------------------
                    ' Waits until the splash thread has made its form, which then closes itself on its
                    ' own thread at its next tick, even when this runs before it is shown.
                    _SplashMade.WaitOne() : frm.IsWaiting = False
                    App._IsWaiting = False : Wait(False)

                    Me.TopLevel = True
                    Me.KeyPreview = True

                    ' Sets the window title by application type; anything other than SME or HRM
                    ' gets the general ERP title.
                    Select Case Common.AP_Application
                        Case ERP_Application.JS_SME : Text = "Welvotro.SME - Phần mềm Kế toán doanh nghiệp"
                        Case ERP_Application.JS_HRM : Text = "Welvotro.HRM - Phần mềm Quản lý nhân sự"
                        Case Else : Text = "Welvotro.ERP - Hệ thống Phần mềm Quản lý doanh nghiệp"
                    End Select

                    ' Thong bao doi password
                    If App._IsChangePass Then
                        JS_fMsgBox("Anh/Chị cần phải cài đặt mẫu khẩu bảo vệ tài khoản sử dụng phần mềm", MsgBoxStyle.OkOnly, CType(1, JS_Enum.JS_MsgImage), CType(1, JS_Enum.JS_MsgButton))
                        Dim _frmLogin As New AP_frmPassword
                        _frmLogin.ShowDialog(Me)
                    End If

                    '----------------------------------------------
                    Exit Sub
                End If
        End Select

' Reached from a refused connection, a required update or a cancelled login; it stops the progress
' animation and ends the application.
Cancel:
        frm.DialogResult = Windows.Forms.DialogResult.Cancel
        App._IsWaiting = False : Wait(False)

        System.Windows.Forms.Application.Exit()

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread; ShowDialog blocks that thread until the wait form closes.
    ''' Setting the event before showing lets Load proceed without waiting for the form to appear.
    ''' </summary>
    Private Sub Splash()
        App._IsWaiting = True
        frm = New AP_frmWait
        _SplashMade.Set()
        frm.TopMost = True
        frm.ShowDialog()
    End Sub

#End Region

    ''' <summary>
    ''' For a Decimal, comparing with Nothing means comparing with zero, so 0 clears the label. For
    ''' example, 1234.5 shows as "1,234.50" under an en-US culture.
    ''' </summary>
    Public Sub Sum(ByVal _Number As Decimal)
        If _Number = Nothing Then
            lblSum.Text = ""
        Else
            lblSum.Text = FormatNumber(_Number, 2)
        End If
    End Sub

#Region " Modules "

    ''' <summary>
    ''' Only the MdiClient child casts without error; every other control throws
    ''' InvalidCastException and is skipped.
    ''' </summary>
    Private Sub MdiBackColor()
        For Each _Control As Control In Me.Controls
            Try
                Dim _MdiClient As MdiClient = CType(_Control, MdiClient)
                _MdiClient.BackColor = Me.BackColor
            Catch ex As InvalidCastException
                Continue For
            End Try
        Next
    End Sub

    Private Sub ModuleLoad()
        Dim _Table As New DataTable
        _Table = _MenuList.ModuleList()

        For I As Integer = 0 To _Table.Rows.Count - 1
            Dim _btnP As New JS_ButtonItem
            With _btnP
                ' Each module row becomes a top-level button whose Name is its ModuleID, which
                ' later keys its image in ImageList1.
                .Name = _Table.Rows(I)("ModuleID") : .Text = _Table.Rows(I)("ModuleName") : .BeginGroup = True
                .ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
                .AutoExpandOnClick = True
            End With

            barMenu.Items.Add(_btnP)
            Call MenuPLoad(_btnP.Name, _btnP)
            ' Set after MenuPLoad, so this ImageList1 image replaces the Add or OK image MenuPLoad
            ' chose.
            _btnP.Image = ImageList1.Images(_btnP.Name)
        Next
    End Sub

    Private Sub MenuPLoad(ByVal _ModuleID As String, ByVal _btnP As JS_ButtonItem)
        Dim _List As List(Of DataRow)
        With _MenuList
            ' Sets the module and IsHide on the shared list and calls MenuList() before the
            ' top-level rows are read with an empty parent ID.
            .ModuleID = _ModuleID : .IsHide = True : .MenuList()
        End With

        _List = New List(Of DataRow)() : _List = _MenuList.MenuList("")
        For I As Integer = 0 To _List.Count - 1
            Dim _btnC As New JS_ButtonItem
            With _btnC
                ' Tag carries the module ID, which MenuID_Click passes to JS_MenuERP together with
                ' the item's Name.
                .Name = _List.Item(I)("MenuID") : .Text = _List.Item(I)("MenuName") : .Tag = _ModuleID : .BeginGroup = True
                .ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
                .AutoExpandOnClick = True : .AutoCollapseOnClick = True
            End With

            _btnP.SubItems.Add(_btnC)
            Call MenuCLoad(_ModuleID, _btnC)
        Next

        ' A module with no menus becomes clickable itself, with the OK image; one with menus shows
        ' the Add image and only expands.
        If CType(_btnP, DevComponents.DotNetBar.ButtonItem).SubItems.Count > 0 Then
            CType(_btnP, DevComponents.DotNetBar.ButtonItem).Image = My.Resources.Add
        Else
            CType(_btnP, DevComponents.DotNetBar.ButtonItem).Image = My.Resources.OK
            AddHandler _btnP.Click, AddressOf Me.MenuID_Click
        End If
    End Sub

    ''' <summary>
    ''' Recursively adds the items whose parent is _btnP.Name. Rows with IsParent recurse to build
    ''' deeper levels; other rows become clickable leaves.
    ''' </summary>
    Private Sub MenuCLoad(ByVal _ModuleID As String, ByVal _btnP As JS_ButtonItem)
        Dim _List As New List(Of DataRow)
        _List = _MenuList.MenuList(_btnP.Name)
        For I As Integer = 0 To _List.Count - 1
            Dim _btnC As New JS_ButtonItem
            With _btnC
                .Name = _List.Item(I)("MenuID") : .Text = _List.Item(I)("MenuName") : .Tag = _ModuleID
                ' IsAllow first sets visibility, but every item ends up visible: parents are
                ' forced visible, and disallowed leaves are shown in dark gray.
                .Visible = CBool(_List.Item(I)("IsAllow"))
                .Image = My.Resources.Notes2 : .BeginGroup = True
                .ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
                .AutoExpandOnClick = True : .AutoCollapseOnClick = True
            End With

            _btnP.SubItems.Add(_btnC)
            If CBool(_List.Item(I)("IsParent")) Then
                Call MenuCLoad(_ModuleID, _btnC)
                ' Parent items are shown even when IsAllow is false, so their children stay
                ' reachable.
                _btnC.Visible = True : _btnC.Image = My.Resources.Add
            Else
                If Not _btnC.Visible Then _btnC.Visible = True : _btnC.ForeColor = System.Drawing.Color.DarkGray
                _btnC.Image = My.Resources.OK
                ' Disallowed leaves, shown in gray, still get the click handler.
                AddHandler _btnC.Click, AddressOf Me.MenuID_Click
            End If
        Next
    End Sub

    ''' <summary>
    ''' Wraps the menu dispatch in JS_sWait so the busy state shows while JS_MenuERP runs, then
    ''' clears it.
    ''' </summary>
    Private Sub MenuID_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call Subs.JS_sWait(True, "Đang thực hiện...")
        MenuERP.JS_MenuERP(sender.Name, sender.Tag) : Call Subs.JS_sWait(False, "")
    End Sub

#End Region

    ''' <summary>
    ''' Showing starts a new 500 ms timer that ticks at once. Hiding stops it with Infinite. Each
    ''' call also replaces the status text, so Wait(False) clears it.
    ''' </summary>
    Public Sub Wait(ByVal _IsShow As Boolean, Optional ByVal _StatusText As String = "")
        If _IsShow Then
            Me.Cursor = Cursors.WaitCursor : prgWait.Visible = True
            Me.UseWaitCursor = True
            Timer1 = New System.Threading.Timer(AddressOf Timer1_Tick, Nothing, 0, 500)
        Else
            Me.Cursor = Cursors.Default : prgWait.Visible = False
            Me.UseWaitCursor = False
            If Not Timer1 Is Nothing Then Timer1.Change(System.Threading.Timeout.Infinite, System.Threading.Timeout.Infinite)
        End If

        StatusText(_StatusText)
    End Sub

    Public Sub StatusText(ByVal _StatusText As String)
        lblStatus.Text = _StatusText
    End Sub

    ''' <summary>
    ''' Runs on a timer thread every 500 ms. Each tick steps the bar by one; at Maximum it resets to
    ''' 0 and moves on to the next colour.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal state As Object)
        If _Index > 10 Then _Index = 0
        If prgWait.Value < prgWait.Maximum Then
            prgWait.Value += 1
        Else
            ' For example, with _Index at 3 a wrap sets it to 4 and the bar turns green; after 10
            ' it goes to 11, and the next tick resets it to 0.
            prgWait.Value = 0 : _Index += 1 : prgWait.ProgressColor = Color(_Index)
        End If

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Indexes 1 to 5 and 7 to 9 map to fixed colours; 0, 6, 10 and 11 fall through to red.
    ''' </summary>
    Private Function Color(ByVal _Index As Byte) As System.Drawing.Color
        Select Case _Index
            Case 1 : Return System.Drawing.Color.Blue
            Case 2 : Return System.Drawing.Color.Orange
            Case 3 : Return System.Drawing.Color.Yellow
            Case 4 : Return System.Drawing.Color.Green
            Case 5 : Return System.Drawing.Color.White
            Case 7 : Return System.Drawing.Color.Navy
            Case 8 : Return System.Drawing.Color.SeaGreen
            Case 9 : Return System.Drawing.Color.SkyBlue
        End Select

        Return System.Drawing.Color.Red
    End Function

    Private Sub btnPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPass.Click
        Dim _frm As New AP_frmPassword : _frm.ShowDialog(Me)
    End Sub

    Private Sub btnRestart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestart.Click
        ' Restart closes the forms the same way Application.Exit does, which skips the closing
        ' handler's history save and temp-table clear, so they run here first.
        App.SaveHistory(Common.JS_ModuleID) : Data.JS_fTempTableClear("%")
        Application.Restart()
    End Sub

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        ' The history save and temp-table clear run only when the user confirms with OK; Cancel
        ' leaves everything open.
        If JS_fMsgBox("Có phải Anh/Chị muốn thoát chương trình ?", MsgBoxStyle.OkCancel, CType(1, JS_Enum.JS_MsgImage), CType(0, JS_Enum.JS_MsgButton)) = DialogResult.OK Then
            App.SaveHistory(Common.JS_ModuleID) : Data.JS_fTempTableClear("%")
            Application.Exit()
        End If
    End Sub

    Private Sub btnMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataMaint.Click
        Dim _frm As New AP_frmDataMaint : _frm.ShowDialog(Me)
    End Sub

    Private Sub btnData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnData.Click
        Dim _frm As New AP_frmCache : _frm.ShowDialog(Me)
    End Sub

    Private Sub btnRPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRPT.Click
        MenuERP.JS_MenuERP("RPT", "SYS")

    End Sub
    Private Sub btnUserID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserID.Click
        Dim _frm As New Form1 : _frm.ShowDialog(Me)
    End Sub

    Private Sub btnClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClient.Click
        ' Reports the connection type from CNN.JS_IsLAN.
        If CNN.JS_IsLAN Then
            MsgBox("LAN Connected")
        Else
            MsgBox("WAN Connected")
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Finds the first open form that is not an MDI container and reports IsActivated, then
        ' opens one help form for it and stops.
        For Each _Form In Application.OpenForms
            If _Form.IsMdiContainer Then Continue For

            If _Form.IsActivated Then
                Dim _frm As New AP_frmHelps
                With _frm
                    .DockPanel = Common.AP_DockPanel : .DockAreas = Cyvotor.Dock.DockAreas.Document
                    .MdiParent = Common.AP_MainForm

                    If TypeOf _Form Is JS_Form Then
                        ' A JS_Form's MenuID goes through JS_fIsNull with "HELP001" as the default
                        ' value; any other form type uses "HELP001" directly.
                        .MenuID = JS_fIsNull(_Form.MenuID, "HELP001")
                    Else
                        .MenuID = "HELP001"
                    End If

                    .Show()
                End With

                Exit For
            End If
        Next
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        ShowCalc()
    End Sub
    Private Sub ShowCalc()
        Dim P As New System.Diagnostics.Process
        P.StartInfo.WindowStyle = ProcessWindowStyle.Normal
        P.StartInfo.FileName = "Calc.exe"

        ' Start failures are swallowed, so a missing calculator program leaves the key or button
        ' doing nothing.
        Try : P.Start() : Catch : End Try
        P = Nothing
    End Sub


End Class
End Namespace
