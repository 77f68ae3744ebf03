' A context menu builds its items from the AP_spMenuContext rows for MenuRun's module and menu in
' the current language. When an item is clicked, it raises MenuClick and then writes an audit log
' entry. MenuRun must be assigned before EntryID or MenuLoad is used, since both read through it.
Imports System.ComponentModel

''' <summary>
''' Keeps the control out of the designer toolbox.
''' </summary>
<ToolboxItem(False)> _
Public Class JS_ContextMenu
    Inherits ContextMenuStrip
    Public Delegate Sub OnMenuClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event MenuClick As OnMenuClick
    Private _CanPrt As Boolean
    Private _MenuRun As JS_MenuRun
    Public Sub New()
        MyBase.New()
    End Sub
    Public Property EntryID() As String
        Get
            Return MenuRun.EntryID
        End Get
        Set(ByVal value As String)
            MenuRun.EntryID = value
        End Set
    End Property
    Public Property CanPrt() As Boolean
        Get
            Return _CanPrt
        End Get
        Set(ByVal value As Boolean)
            _CanPrt = value
        End Set
    End Property
    Public Property MenuRun() As JS_MenuRun
        Get
            Return _MenuRun
        End Get
        Set(ByVal value As JS_MenuRun)
            _MenuRun = value
        End Set
    End Property
    ''' <summary>
    ''' Items are appended without clearing, so calling this twice adds every row again.
    ''' </summary>
    Public Sub MenuLoad()
        Dim dt As New DataTable
        Dim sSQL As String = "AP_spMenuContext"
        dt = JS_fReturnDataTable(sSQL, New String() {"@ModuleID", "@MenuID", "@LangID"}, New Object() {MenuRun.ModuleID, MenuRun.MenuID, Common.JS_Lang}, True)
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1 Step +1
            ' An iType of 0 gives a clickable item; any other value gives a separator.
            If dt.Rows(i)("iType") = 0 Then
                Dim mnu As New ToolStripMenuItem
                mnu.Image = My.Resources.Notes2
                mnu.Name = "mnu" & dt.Rows(i)("RunID")
                ' RunID is kept in Tag so that mnu_Click can pass it to the audit log.
                mnu.Tag = dt.Rows(i)("RunID")
                mnu.Text = dt.Rows(i)("RunName")
                Items.Add(mnu)
                AddHandler mnu.Click, AddressOf mnu_Click
            Else
                Dim mnu As New ToolStripSeparator
                Items.Add(mnu)
            End If
        Next
    End Sub
    Private Sub mnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent MenuClick(sender, e)
        ' Runs only after all MenuClick handlers have returned.
        JS_sAuditLog(sender.Tag, "Print", "", 0)
    End Sub

End Class
