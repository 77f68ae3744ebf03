' Form event handlers for the menu window. Load fetches the user's schedule and builds the module
' menu tree, menus, message grid and marquee. The first activation cycles tabs, loads today's
' to-do list and charts, then starts the calendar, tile and message background workers. Later
' activations restart the tile and message workers once enough minutes have passed since
' _MetroTime and _MsgTime. _Activated tells the first activation apart from later ones.
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports Cyvotor.UT.ImportExcel
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Schedule
Imports DevComponents.Schedule.Model
Imports DevComponents.DotNetBar.SuperGrid
Imports Cyvotor.UT

Namespace Cyvotor.ERP
Partial Public Class AP_frmMenu
    Inherits Cyvotor.Libs.JS_Form

    Private Sub Me_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If Not _Activated Then
            SuperTabControl3.SelectedTabIndex = 2
            SuperTabControl3.SelectedTabIndex = 1
            SuperTabControl3.SelectedTabIndex = 0
            ' DoEvents lets pending paint and tab messages run before Sleep blocks the UI thread
            ' for a second.
            Application.DoEvents()
            System.Threading.Thread.Sleep(1000)

            TodoList(Today)
            Application.DoEvents()
            System.Threading.Thread.Sleep(1000)

            '读取图表
            ChartGroup()
            Application.DoEvents()

            ' RunWorkerAsync throws InvalidOperationException if that worker is still busy.
            bgwCalendar.RunWorkerAsync()
            Application.DoEvents()

            bgwMetro.RunWorkerAsync()
            Application.DoEvents()

            bgwMsg.RunWorkerAsync()

            LinkSEO("")
        Else
            '重新激活
            ' Tiles refresh only while _IsMetro is False; the message check below runs either
            ' way. DateDiff counts minute boundaries crossed: _MetroTime 10:00:40
            ' and Now 10:10:05 give 10, so tiles refresh after about nine and a half real minutes.
            If Not _IsMetro AndAlso DateDiff(DateInterval.Minute, _MetroTime, Now) >= 10 Then
                bgwMetro.RunWorkerAsync()
            End If

            ' Returning here skips setting _Activated, which is already True on this branch.
            If _IsMsg Then Exit Sub
            If DateDiff(DateInterval.Minute, _MsgTime, Now) >= 5 Then
                bgwMsg.RunWorkerAsync()
            End If
        End If

        ' Once this is True, every later activation takes the Else branch.
        _Activated = True
    End Sub

    Private Sub Me_Deactivate(sender As Object, e As System.EventArgs) Handles Me.Deactivate
        ' None of these handlers re-enables Timer1.
        Me.Timer1.Enabled = False
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        _Schedule.UserID = JS_UserID
        _Schedule.DataGet()

        DisableClickSound()

        Me.CalendarView1.Cursor = Cursors.Default
        Me.btnMenu.Enabled = JS_IsAdmin '功能菜单

        ModuleLoad()

        TreeCreate()
        MenuSpcCreate()
        MsgGrid()
        MarqueeText()
    End Sub

    Private Sub btnMenu_Click(sender As System.Object, e As EventArgs) Handles btnMenu.Click
        Dim xfrm As New AP_frmMenuDesign With {.ModuleID = CStr(Me.lblModule.Tag)}
        xfrm.ShowDialog()
        ' Menus reload for JS_ModuleID, not for the lblModule.Tag value handed to the dialog.
        MenuPLoad(JS_ModuleID)
    End Sub

    Private Sub SuperTabControl4_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl4.SelectedTabChanged
        Me.btnMsg.Visible = IIf(Me.SuperTabControl4.SelectedTabIndex = 1, True, False)

        '读取消息
        If SuperTabControl4.SelectedTabIndex = 1 AndAlso Not Me.bgwMsg.IsBusy Then Me.bgwMsg.RunWorkerAsync()
    End Sub
End Class
End Namespace
