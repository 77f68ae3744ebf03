' Builds a toolbar button with a fixed drop-down menu of document actions, enabled according to
' the state of an attached JS_Entry. The host sets Entry, then calls SubItem, which creates eight
' menu items, routes all their clicks into the single ItemClick event, and subscribes to the
' entry's EntryLoaded event. Each EntryLoaded switches the items on or off from the entry's
' ActionStatus and Can flags.
Imports DevComponents.DotNetBar
Public Class JS_StatusButton
    Inherits JS_ButtonItem
    Private _Entry As JS_Entry
    ''' <summary>
    ''' Setting this after SubItem leaves the EntryLoaded subscription on the earlier entry, while
    ''' EntryLoaded reads whichever entry is current.
    ''' </summary>
    Public Property Entry As JS_Entry
        Get
            Return _Entry
        End Get
        Set(value As JS_Entry)
            _Entry = value
        End Set
    End Property
    Public Sub New()
        Me.Name = "btnStatus"
        Me.Text = "Tình trạng"
        Me.ItemAlignment = eItemAlignment.Far
        Me.BeginGroup = True
        Me.ButtonStyle = eButtonStyle.ImageAndText
        Me.Image = My.Resources.Notes2
        ' Clicking the button opens its menu instead of acting itself; the items come only from
        ' SubItem.
        Me.AutoExpandOnClick = True

    End Sub
    ''' <summary>
    ''' Entry must be set before this runs, since the last step subscribes to its EntryLoaded event.
    ''' Item Names are the keys EntryLoaded looks up, so they must stay in step with that method.
    ''' </summary>
    Public Sub SubItem()
        '====Xét duyệt chứng từ
        Dim btnAP As New JS_ButtonItem
        With btnAP
            .Text = "Xét duyệt chứng từ"
            .Name = "mnuAP"
            .ButtonStyle = eButtonStyle.ImageAndText
            .Symbol = ChrW(&HF019)
            .SymbolSize = 14
            ' The Tag is the action code an ItemClick subscriber reads from the sender.
            .Tag = "AP"
        End With
        Me.SubItems.Add(btnAP)
        AddHandler btnAP.Click, AddressOf Menu_Click
        '====Mở duyệt chứng từ
        Dim btnRL As New JS_ButtonItem
        With btnRL
            .Text = "Mở duyệt chứng từ"
            .Name = "mnuRL"
            .ButtonStyle = eButtonStyle.ImageAndText
            .Symbol = ChrW(&HF093)
            .SymbolSize = 14
            .Tag = "RL"
        End With
        Me.SubItems.Add(btnRL)
        AddHandler btnRL.Click, AddressOf Menu_Click
        '====Đóng chứng từ
        Dim btnCL As New JS_ButtonItem
        With btnCL
            .Text = "Đóng chứng từ"
            .Name = "mnuCL"
            .ButtonStyle = eButtonStyle.ImageAndText
            .Symbol = ChrW(&HF090)
            .SymbolSize = 14
            .Tag = "CL"
            ' Separators split the menu into AP/RL, CL/OP and LK/UL/AT/MSG groups.
            .BeginGroup = True
        End With
        Me.SubItems.Add(btnCL)
        AddHandler btnCL.Click, AddressOf Menu_Click
        '======Mở chứng từ
        Dim btnOP As New JS_ButtonItem
        With btnOP
            .Text = "Mở chứng từ"
            .Name = "mnuOP"
            .ButtonStyle = eButtonStyle.ImageAndText
            .Symbol = ChrW(&HF08B)
            .SymbolSize = 14
            .Tag = "OP"
        End With
        Me.SubItems.Add(btnOP)
        AddHandler btnOP.Click, AddressOf Menu_Click
        '======Khóa chứng
        Dim btnLK As New JS_ButtonItem
        With btnLK
            .Text = "Khóa chứng từ"
            .Name = "mnuLK"
            .ButtonStyle = eButtonStyle.ImageAndText
            .Symbol = ChrW(&HF023)
            .SymbolSize = 14
            .Tag = "LK"
            .BeginGroup = True
        End With
        Me.SubItems.Add(btnLK)
        AddHandler btnLK.Click, AddressOf Menu_Click
        '======Mở khóa chứng
        Dim btnUL As New JS_ButtonItem
        With btnUL
            .Text = "Mở khóa chứng từ"
            .Name = "mnuUL"
            .ButtonStyle = eButtonStyle.ImageAndText
            .Symbol = ChrW(&HF084)
            .SymbolSize = 14
            .Tag = "UL"
        End With
        Me.SubItems.Add(btnUL)
        AddHandler btnUL.Click, AddressOf Menu_Click
        '====Tập tin đính kèm
        Dim btnAT As New JS_ButtonItem
        With btnAT
            .Text = "Tập tin đính kèm"
            .Name = "mnuAT"
            .ButtonStyle = eButtonStyle.ImageAndText
            .Symbol = ChrW(&HF0C6)
            .SymbolSize = 14
            .Tag = "AT"
        End With
        Me.SubItems.Add(btnAT)
        AddHandler btnAT.Click, AddressOf Menu_Click
        '=====Gửi thông báo
        Dim btnMsg As New JS_ButtonItem
        With btnMsg
            .Text = "Gửi thông báo"
            .Name = "mnuMsg"
            .ButtonStyle = eButtonStyle.ImageAndText
            .Symbol = ChrW(&HF003)
            .SymbolSize = 14
            .Tag = "MSG"
        End With
        Me.SubItems.Add(btnMsg)
        AddHandler btnMsg.Click, AddressOf Menu_Click
        AddHandler _Entry.EntryLoaded, AddressOf EntryLoaded

    End Sub
    Public Delegate Sub OnItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event ItemClick As OnItemClick
    ''' <summary>
    ''' Every item shares this handler, so ItemClick carries all actions and its sender is the
    ''' clicked item, not this button.
    ''' </summary>
    Private Sub Menu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ItemClick(sender, e)
    End Sub
    ''' <summary>
    ''' A status other than 1 disables all eight items; at status 1 the six workflow items follow
    ''' their Can flag, and AT and MSG are on.
    ''' </summary>
    Public Sub EntryLoaded(ByVal sender As Object, ByVal e As EventArgs)
            With Me
                ' Skips the name lookups when SubItem has not built the menu.
                If .SubItems.Count <= 0 Then Return
                ' IIf evaluates both branches, so CanAP is read whatever the status. With
                ' ActionStatus = 1 and CanAP = False, mnuAP is disabled; with ActionStatus = 2 it
                ' is disabled regardless of CanAP.
                .SubItems("mnuAP").Enabled = IIf(_Entry.ActionStatus = 1, _Entry.CanAP, False)
                .SubItems("mnuRL").Enabled = IIf(_Entry.ActionStatus = 1, _Entry.CanRL, False)
                .SubItems("mnuCL").Enabled = IIf(_Entry.ActionStatus = 1, _Entry.CanCL, False)
                .SubItems("mnuOP").Enabled = IIf(_Entry.ActionStatus = 1, _Entry.CanOP, False)
                .SubItems("mnuLK").Enabled = IIf(_Entry.ActionStatus = 1, _Entry.CanLK, False)
                .SubItems("mnuUL").Enabled = IIf(_Entry.ActionStatus = 1, _Entry.CanUL, False)
                .SubItems("mnuAT").Enabled = IIf(_Entry.ActionStatus = 1, True, False)
                .SubItems("mnuMsg").Enabled = IIf(_Entry.ActionStatus = 1, True, False)
            End With

    End Sub
End Class
